' Shows an XML file two ways: as the compact single string from the loaded document, and as an
' indented copy in a syntax-highlighting editor. The editor's configuration is read at
' construction from a file under the startup folder. OpenSiteMap loads the file, keeps its path
' and shows that path in the main form's current-file caption; closing the form clears that
' caption and the error caption. Both save commands write the editor text to the DocName path, so
' DocName must be set before saving. Failures go to the main form's status bar.
Imports System.Xml
Imports System.IO
Imports Bootstrap
Namespace SMCreator
Public Class frmXMLView
    Dim _SiteMap As String = ""
    ''' <summary>
    ''' Field initializers run before the constructor body, so this path is set when New opens it.
    ''' </summary>
    Dim configFile As String = Application.StartupPath & "\Files\frmXMLView.enc"
    Dim _DocName As String
    Dim _DocTitle As String

    Public Sub New()
        InitializeComponent()
        Editor.Configurator.Open(configFile)
        Editor.ApplyConfiguration("Language")
    End Sub

    Public Property DocName() As String
        Get
            Return _DocName
        End Get
        Set(ByVal value As String)
            _DocName = value
            ' Setting DocName or DocTitle replaces the window caption, as OpenXMLFile also does,
            ' so whichever runs last wins.
            Me.Text = DocName
        End Set
    End Property
    Public Property DocTitle() As String
        Get
            Return _DocTitle
        End Get
        Set(ByVal value As String)
            _DocTitle = value
            Me.Text = DocTitle
        End Set
    End Property

    ''' <summary>
    ''' Clears both main-window captions.
    ''' </summary>
    Private Sub frmXMLView_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Forms.frmSMC.ErrorStatusItem.Caption = ""
        My.Forms.frmSMC.CurrentFileItem.Caption = ""
    End Sub
    Private Sub frmXMLView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Editor.ShowLineNumbers = My.Settings.ShowLineNumbers
    End Sub
    Private Sub LanguageChange()
        Dim selectedLanguage As Syncfusion.Windows.Forms.Edit.Interfaces.IConfigLanguage = Editor.Configurator.GetLanguage("CSharp")
        Try
            Editor.ApplyConfiguration(CType(5, Syncfusion.Windows.Forms.Edit.Enums.KnownLanguages))
            Editor.ApplyConfiguration(Editor.Configurator.GetLanguage("CSharp"))
            Editor.ApplyConfiguration(selectedLanguage.Language)
            Application.DoEvents()
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "LanguageChange")
        End Try
    End Sub
    ''' <summary>
    ''' The file is loaded first, so if loading throws, _SiteMap and the caption keep their old
    ''' values and the exception reaches the caller.
    ''' </summary>
    Sub OpenSiteMap(File As String)
        OpenXMLFile(File)
        _SiteMap = File
        My.Forms.frmSMC.CurrentFileItem.Caption = _SiteMap
    End Sub
    Private Sub tsItemSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveMenuItem.Click
        Try
            ' Saves to the file this view opened, whatever the bottom bar shows now.
            Editor.FileName = DocName
            ' Save reports failure as False; turning it into an exception sends it through the
            ' same error-bar path as other errors.
            Dim result As Boolean = Editor.Save()
            If Not result Then Throw New IOException("The file was not saved.")
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "tsItemSave_Click")
        End Try
    End Sub

    Private Sub OpenXMLFile(ByVal strFilename As String)

        Dim dom As New XmlDocument()
        ' With no resolver, Load does not fetch external DTDs or entities.
        dom.XmlResolver = Nothing
        dom.Load(strFilename)
        OuterXmlBox.Text = dom.OuterXml
        ' Puts the caret at the start with nothing selected.
        OuterXmlBox.[Select](0, 0)

        Using sw As New StringWriter()
            Using xtw As New XmlTextWriter(sw)
                xtw.Formatting = Formatting.Indented
                dom.WriteTo(xtw)
                ' Flushing before reading the StringWriter makes sure all buffered output is in
                ' the string.
                xtw.Flush()
                Editor.Text = sw.ToString
                Editor.MoveToBeginning()
                xtw.Close()
            End Using
            sw.Close()
        End Using
        Me.Text = strFilename
    End Sub
    Private Sub Editor_ContextChoiceOpen(ByVal data As Syncfusion.Windows.Forms.Edit.Interfaces.IContextChoiceController) Handles Editor.ContextChoiceOpen
        data.Items.Add("Save")
    End Sub
#Region "Menu"

    Private Sub bbiSave_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles SaveButton.ItemClick
        Try
            ' tsItemSave_Click already reports its own save errors in the bar.
            tsItemSave_Click(sender, System.EventArgs.Empty)
        Catch ex As Exception
            My.Forms.frmSMC.doError(ex, "frmXMLView.bbiSave_ItemClick")
        End Try
    End Sub

#End Region
End Class
End Namespace
