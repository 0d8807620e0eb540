' Stand-in for the Syncfusion edit control and its configuration (Syncfusion.Windows.Forms.Edit,
' Syncfusion.IO), which no package registry serves. EditControl is a multi-line text box with a
' gutter of line numbers; its Configurator reads language configuration files. Only the members
' this program calls or its designers set are here; no highlighting is done.
Imports System.ComponentModel
Imports System.IO
Imports Syncfusion.Windows.Forms.Edit.Enums
Imports Syncfusion.Windows.Forms.Edit.Implementation.Config
Imports Syncfusion.Windows.Forms.Edit.Interfaces

Namespace Syncfusion.IO

    Public Enum NewLineStyle
        Windows
        Unix
        Macintosh
    End Enum
End Namespace

Namespace Syncfusion.Windows.Forms.Edit.Enums

    Public Enum KnownLanguages
        Text
    End Enum
End Namespace

Namespace Syncfusion.Windows.Forms.Edit.Interfaces

    Public Interface IConfigLanguage
        ReadOnly Property Language() As String
    End Interface

    Public Interface IContextChoiceController
        ReadOnly Property Items() As List(Of String)
    End Interface
End Namespace

Namespace Syncfusion.Windows.Forms.Edit.Implementation.Config

    Public Class ConfigLanguage
        Implements IConfigLanguage

        Friend Sub New(ByVal name As String)
            Language = name
        End Sub

        Public ReadOnly Property Language() As String Implements IConfigLanguage.Language
    End Class

    ''' <summary>
    ''' The languages of a configuration file: one language name a line.
    ''' </summary>
    Public Class Config
        Private ReadOnly _languages As New Dictionary(Of String, ConfigLanguage)

        ''' <summary>
        ''' Takes each non-blank, trimmed line as a language name, and a repeated name adds nothing
        ''' new; Syncfusion's Configurator.Open instead loads an XML configuration file of language
        ''' definitions.
        ''' </summary>
        Public Sub Open(ByVal path As String)
            For Each line As String In File.ReadAllLines(path)
                If line.Trim() <> "" Then GetLanguage(line.Trim())
            Next
        End Sub

        ''' <summary>
        ''' The language of that name, created empty when the configuration doesn't hold it yet.
        ''' </summary>
        Public Function GetLanguage(ByVal name As String) As IConfigLanguage
            If Not _languages.ContainsKey(name) Then _languages(name) = New ConfigLanguage(name)
            Return _languages(name)
        End Function
    End Class
End Namespace

Namespace Syncfusion.Windows.Forms.Edit

    Public Delegate Sub ContextChoiceEventHandler(ByVal controller As IContextChoiceController)

    Public Class StatusBarPanelSettings
        Public Property MinWidth() As Integer
        Public Property AutoSize() As StatusBarPanelAutoSize
    End Class

    Public Class StatusBarSettings
        Public ReadOnly Property StatusPanel() As New StatusBarPanelSettings
        Public ReadOnly Property TextPanel() As New StatusBarPanelSettings
    End Class

    Friend Class ContextChoiceController
        Implements IContextChoiceController

        Public ReadOnly Property Items() As New List(Of String) Implements IContextChoiceController.Items
    End Class

    ''' <summary>
    ''' An editable multi-line text box with a gutter of line numbers shown while ShowLineNumbers
    ''' is True. Ctrl+Space offers the context-choice list that ContextChoiceOpen fills.
    ''' </summary>
    Public Class EditControl
        Inherits UserControl
        Implements ISupportInitialize

        Private WithEvents _box As New RichTextBox With {.Dock = DockStyle.Fill, .WordWrap = False, .AcceptsTab = True, .HideSelection = False}
        Private WithEvents _gutter As New Panel With {.Dock = DockStyle.Left, .Width = 40, .Visible = False, .BackColor = SystemColors.Control}
        Private _language As IConfigLanguage

        Public Event ContextChoiceOpen As ContextChoiceEventHandler

        Public Sub New()
            Controls.Add(_box)
            Controls.Add(_gutter)
        End Sub

        Public Property Configurator() As Config = New Config()
        Public Property FileName() As String
        Public Property LineNumbersFont() As Font = SystemFonts.DefaultFont
        Public Property ContextMenuEnabled() As Boolean
        Public Property FileExtensions() As String()
        Public Shadows Property RenderRightToLeft() As Boolean
        Public Property SaveOnClose() As Boolean
        Public Property ScrollPosition() As Point
        Public Property ShowContextTooltip() As Boolean
        Public Property ShowHorizontalSplitters() As Boolean
        Public Property ShowIndicatorMargin() As Boolean
        Public Property ShowOutliningCollapsers() As Boolean
        Public Property ShowVerticalSplitters() As Boolean
        Public Property VisualColumn() As Integer
        Public ReadOnly Property StatusBarSettings() As New StatusBarSettings

        <Browsable(True)> _
        Public Overrides Property Text() As String
            Get
                Return _box.Text
            End Get
            Set(ByVal value As String)
                _box.Text = value
            End Set
        End Property

        Public Property ShowLineNumbers() As Boolean
            Get
                Return _gutter.Visible
            End Get
            Set(ByVal value As Boolean)
                _gutter.Visible = value
            End Set
        End Property

        Public Sub ApplyConfiguration(ByVal language As KnownLanguages)
            ApplyConfiguration(language.ToString())
        End Sub

        Public Sub ApplyConfiguration(ByVal language As String)
            ApplyConfiguration(Configurator.GetLanguage(language))
        End Sub

        ''' <summary>
        ''' ApplyConfiguration only stores the language and colours nothing, whereas Syncfusion's
        ''' EditControl applies that language's syntax highlighting to the text.
        ''' </summary>
        Public Sub ApplyConfiguration(ByVal language As IConfigLanguage)
            _language = language
        End Sub

        Public Sub MoveToBeginning()
            _box.Select(0, 0)
            _box.ScrollToCaret()
        End Sub

        ''' <summary>
        ''' Writes the text to FileName.
        ''' </summary>
        Public Function Save() As Boolean
            File.WriteAllText(FileName, Text)
            Return True
        End Function

        Public Sub SaveFile(ByVal path As String, ByVal style As Syncfusion.IO.NewLineStyle)
            Dim lineEnd As String = New String() {vbCrLf, vbLf, vbCr}(style)
            File.WriteAllText(path, String.Join(lineEnd, Text.Replace(vbCrLf, vbLf).Split(ChrW(10), ChrW(13))))
        End Sub

        Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
            MyBase.OnContextMenuStripChanged(e)
            _box.ContextMenuStrip = ContextMenuStrip
        End Sub

        Private Sub Box_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _box.KeyDown
            If e.KeyData <> (Keys.Control Or Keys.Space) Then Return
            e.SuppressKeyPress = True
            Dim controller As New ContextChoiceController()
            RaiseEvent ContextChoiceOpen(controller)
            If controller.Items.Count = 0 Then Return
            Dim list As New ContextMenuStrip()
            For Each choice As String In controller.Items
                list.Items.Add(choice)
            Next
            AddHandler list.ItemClicked, Sub(s, a) _box.SelectedText = a.ClickedItem.Text
            list.Show(_box, _box.GetPositionFromCharIndex(_box.SelectionStart))
        End Sub

        Private Sub Box_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _box.TextChanged, _box.VScroll, _box.Resize
            _gutter.Invalidate()
        End Sub

        Private Sub Gutter_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles _gutter.Paint
            Dim first As Integer = _box.GetLineFromCharIndex(_box.GetCharIndexFromPosition(New Point(1, 1)))
            Dim lineCount As Integer = Math.Max(_box.Lines.Length, 1)
            Dim lineHeight As Integer = Math.Max(_box.Font.Height, 1)
            Dim top As Integer = _box.GetPositionFromCharIndex(_box.GetFirstCharIndexFromLine(first)).Y
            For line As Integer = first To Math.Min(lineCount - 1, first + _box.Height \ lineHeight + 1)
                e.Graphics.DrawString((line + 1).ToString(), LineNumbersFont, SystemBrushes.GrayText, 2, top + (line - first) * lineHeight)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
