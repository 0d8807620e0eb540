' Runs the main MDI window of a sitemap editor. A folder tree and a file list on the left pick
' files, and handlers open them as tabbed child forms. Sitemap files go through OpenSitemapfile
' into an smEdit child, plain XML goes through OpenXmlItem_Click into an indented frmXMLView, and
' new structures open in a SiteStructureForm seeded with the selected folder path. CurrentForm,
' sEditor_frm and sXMLViewer_frm all cast ActiveMdiChild, so each yields Nothing unless the active
' child is that form type. Layout and the last folder are restored from My.Settings on Load and
' written back on FormClosing, together with the recent-files list, while handler errors go to the
' status bar through doError.
#Region "Imports"
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.IO
Imports SkySoftware.FileViewControl
Imports DevExpress.XtraEditors
Imports Syncfusion.Windows.Forms.Edit
Imports DevExpress.Utils.Menu
#End Region

Namespace SMCreator
Public Class frmSMC
#Region "class level variables"
    ''' <summary>
    ''' Returns the active MDI child only when it is an frmXMLView; TryCast gives Nothing for any
    ''' other child type, so callers must test for Nothing.
    ''' </summary>
    Private ReadOnly Property sXMLViewer_frm As frmXMLView
        Get
            If ActiveMdiChild Is Nothing Then Return Nothing
            Return TryCast(ActiveMdiChild, frmXMLView)
        End Get
    End Property
#End Region

#Region "Structures"
    ''' <summary>
    ''' Sequential layout matches the shell's file-info record so SHGetFileInfo can fill it by
    ''' reference; the two string fields are marshalled inline as fixed buffers of MAX_PATH and 80
    ''' characters.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
      Private Structure ShellFileInfo
        Public IconHandle As IntPtr
        Public IconIndex As Integer
        Public Attributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)> _
        Public DisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> _
        Public TypeName As String
    End Structure 'ShellFileInfo
#End Region

#Region "Property Routines"
    ''' <summary>
    ''' Active child as an smEdit, or Nothing when no child is active or the active child is another
    ''' form type.
    ''' </summary>
    Public ReadOnly Property CurrentForm() As smEdit
        Get
            If Me.ActiveMdiChild Is Nothing Then Return Nothing
            Return TryCast(Me.ActiveMdiChild, smEdit)
        End Get
    End Property

    ''' <summary>
    ''' Editor control of the active XML viewer; Nothing whenever the active child is not an
    ''' frmXMLView.
    ''' </summary>
    Public ReadOnly Property CurrentRichTextBox() As EditControl
        Get
            If sXMLViewer_frm Is Nothing Then Return Nothing
            Return sXMLViewer_frm.Editor
        End Get
    End Property

    ''' <summary>
    ''' Setting the name also rewrites the window caption, so the title mirrors the last assigned
    ''' name.
    ''' </summary>
    Public Property CurrentDocName() As String
        Get
            Return m_strDocName
        End Get
        Set(ByVal Value As String)
            m_strDocName = Value
            Me.Text = CurrentDocName
        End Set
    End Property

    Public ReadOnly Property NewDocument() As Boolean
        Get
            Return m_blNewDoc
        End Get

    End Property
#End Region

#Region "Class Public Declarations"
    Public blNew As Boolean
    Public Cancel As Boolean
    Public sProjectPath As String
#End Region

#Region "Class Private Declarations"
    Private strSitemapFile As String
    Private strSiteFolder As String
    ' *** Common constants for SHGetFileInfo. ***
    Const SHGFI_ICON = &H100
    Const SHGFI_LARGEICON = &H0
    Const SHGFI_SMALLICON = &H1
    '
    ' *** Declaration required by SHGetFileInfo. ***
    Private Declare Function SHGetFileInfo Lib "shell32.dll" Alias "SHGetFileInfo" _
      (ByVal pszPath As String, _
       ByVal dwFileAttributes As Integer, _
       ByRef psfi As ShellFileInfo, _
       ByVal cbFileInfo As Integer, _
       ByVal uFlags As Integer) _
             As IntPtr
    '
    Private Const MAX_PATH = 260
    Private Const iconload As Integer = 14
    Private Const imageNewImage As Integer = 17
    Private Const selectedNodeImagePreEdit As Integer = 6
    Private strMRU As String
    Private strCurrentNode As String
    Private m_xdocSitemapXMLDoc As XmlDocument
    Private m_intSelectedNodeHandle As IntPtr
    Private ptrImageList As IntPtr
    Private m_iconDrag As System.Drawing.Icon
    Private oSelectedTreeNode As Object = 0
    Private nodOldParent As TreeNode ' Old Parent Before Drag & Drop
    Private m_strDocName As String = ""
    Private m_blNewDoc As Boolean = True
    ''' <summary>
    ''' Holds the recent-files list; it is built in the constructor, loaded on Load and saved on
    ''' FormClosing.
    ''' </summary>
    Private m_MRUItems As MRUItemManager

#End Region

#Region "Constructor"
    ''' <summary>
    ''' InitializeComponent must run first because the recent-files manager is built from
    ''' MainBarManager and RecentFilesMenu, which exist only after designer setup.
    ''' </summary>
    Sub New()
        MyBase.New()
        InitializeComponent()
        ' create MRU Item Manager for recently-accessed files...
        m_MRUItems = New MRUItemManager(MainBarManager, RecentFilesMenu)

    End Sub
#End Region

#Region "Form routines"
    ''' <summary>
    ''' Settings are written before the recent list is saved; saveSettings catches its own failures,
    ''' so SaveMRU still runs.
    ''' </summary>
    Private Sub frmSMC_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        saveSettings()
        m_MRUItems.SaveMRU()
    End Sub

    ''' <summary>
    ''' Persists the selected folder path, window bounds, tree panel width and splitter position.
    ''' Left is stored as text through CStr, matching the CInt read in sOpenSettings. Any exception,
    ''' such as no selected folder node, skips the remaining assignments and Save and is reported
    ''' through doError.
    ''' </summary>
    Private Sub saveSettings()
        Try
            My.Settings.LastOpenPath = FolderTree.SelectedNode.Path
            My.Settings.width = Me.Width
            My.Settings.height = Me.Height
            My.Settings.top = Me.Top
            My.Settings.left = CStr(Me.Left)
            My.Settings.DockWidth = TreePanel.Width
            My.Settings.splitPosition = MainSplitter.SplitterPosition
            My.Settings.Save()
        Catch ex As Exception
            doError(ex, "Form Closing")
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of saveSettings: selects the stored folder first, then restores size, position and
    ''' panel layout. Because all of this sits in one Try, an exception from SelectNode leaves the
    ''' window at its designer size and place.
    ''' </summary>
    Private Sub sOpenSettings()
        Try
            FolderTree.SelectNode(My.Settings.LastOpenPath, Nothing, True)
            Me.Width = My.Settings.width
            Me.Height = My.Settings.height
            ' Mono places a CenterScreen form after Load, which would move it from the stored place.
            Me.StartPosition = FormStartPosition.Manual
            Me.Left = CInt(My.Settings.left)
            Me.Top = My.Settings.top
            TreePanel.Width = My.Settings.DockWidth
            MainSplitter.SplitterPosition = My.Settings.splitPosition
        Catch ex As Exception
            doError(ex, "Loading form settings")
        End Try
    End Sub

    ''' <summary>
    ''' Restores layout before loading the recent list, then resets the caption to the product name.
    ''' Failures here show a message box instead of the status bar.
    ''' </summary>
    Private Sub frmSMC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            sOpenSettings()
            m_MRUItems.LoadMRU()
            Me.Text = Application.ProductName
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Clamps the window to at least 409 wide and 537 high once a resize ends; a drag to 300 wide
    ''' snaps back to 409. The limit is applied when the drag ends, not during it.
    ''' </summary>
    Private Sub frmSMC_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        If Me.Height < 537 Then Me.Height = 537
        If Me.Width < 409 Then Me.Width = 409
    End Sub

#End Region


    ''' <summary>
    ''' Walks topnode's children depth-first and types a skeleton into ContentBox at its caret. A
    ''' leaf becomes {loc fileName=""}{/loc}, and a node with children becomes {folder= followed by
    ''' its recursively written children and {/folder}. For example, leaf A then folder B holding
    ''' leaf C gives loc, folder=, loc, /folder. strFileName joins the percent-encoded root with the
    ''' node name, but it only reaches the debug output.
    ''' </summary>
    Public Sub TreeViewRecurse(topnode As TreeNode)
        Try
            Dim xmlfolder As TreeNode = topnode.FirstNode
            Dim strFileName As String
            While Not xmlfolder Is Nothing
                strFileName = PercentEncoding.Encode(RootPathBox.Text) + xmlfolder.Name
                Debug.Print("Folder name: " + RootPathBox.Text + " file: " + strFileName)
                ' GetNodeCount(False) counts direct children only, which is all that decides leaf
                ' versus folder.
                If xmlfolder.GetNodeCount(False) = 0 Then
                    ContentBox.SelectedText = "{loc fileName=""""}{/loc}"
                    xmlfolder = xmlfolder.NextNode
                Else
                    ContentBox.SelectedText = "{folder="
                    TreeViewRecurse(xmlfolder)
                    ' Current node has children, Go and recurse through children
                    xmlfolder = xmlfolder.NextNode
                    ContentBox.SelectedText = "{/folder}"
                End If
            End While
        Catch ex As Exception
            doError(ex, "Tree Recurse")
        End Try
    End Sub

#Region "File View Routines"

    ''' <summary>
    ''' Copies the selected folder's path into the root box of the active SiteStructureForm; nothing
    ''' happens when another form type is active or the selection is not a folder.
    ''' </summary>
    Private Sub FolderTree_DoubleClick(sender As Object, e As EventArgs) Handles FolderTree.DoubleClick
        Try
            If sEditor_frm IsNot Nothing Then
                If FolderTree.SelectedNode.IsFolder Then
                    If FolderTree.SelectedNode.Path.Substring(0, 1) <> "" Then
                        sEditor_frm.txtRoot.Text = FolderTree.SelectedNode.Path
                    End If
                End If
            End If
        Catch ex As Exception
            doError(ex, "Folder Double Click")
        End Try
    End Sub

    ''' <summary>
    ''' A right-click first selects the node under the pointer, so a following context action
    ''' targets that node rather than the previous selection.
    ''' </summary>
    Private Sub tvSite_MouseDown(sender As Object, e As MouseEventArgs)
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                SiteTree.SelectedNode = SiteTree.GetNodeAt(e.X, e.Y)
            End If
        Catch ex As Exception
            doError(ex, "Site Tree Mouse Down")
        End Try
    End Sub

    Private Sub FolderTree_FolderViewDragDrop(sender As Object, e As SkySoftware.FolderViewControl.FolderViewDragDropEventArgs) Handles FolderTree.FolderViewDragDrop
        Dim n As New TreeNode
        Try
            n.Name = SiteTree.SelectedNode.Name
        Catch ex As Exception
            doError(ex, "Folder View Drag Drop")
        End Try
    End Sub

    ''' <summary>
    ''' Clears both status captions, lets the user pick a file and opens it unless a child already
    ''' carries that file name as its caption. The caption becomes the bare file name only when
    ''' OpenSitemapfile reports success.
    ''' </summary>
    Private Sub OpenSitemapButton_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles OpenSitemapButton.ItemClick
        Dim openSitemap As New OpenFileDialog
        ErrorStatusItem.Caption = ""
        CurrentFileItem.Caption = ""
        Try
            ' The display text names sitemap.xml, but the pattern is *.xml, so any XML file is
            ' offered.
            openSitemap.Filter = "Sitemap XML files (*sitemap.xml)|*.xml"
            If openSitemap.ShowDialog() = DialogResult.OK Then
                If CheckOpenItems(openSitemap.FileName) = False Then
                    ' OpenSitemapfile has already set the bottom bar and the recent-files entry.
                    If Not Me.OpenSitemapfile(openSitemap.FileName, FolderTree.SelectedNode.Path) Then Exit Sub
                    Me.Text = Path.GetFileName(openSitemap.FileName)
                End If
            End If
        Catch ex As Exception
            doError(ex, "Open Sitemap Item Click")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True and posts a status message when an open child's caption equals sFilename,
    ''' stopping at the first match. The comparison runs only while CurrentForm is an smEdit. With
    ''' no children, no match or an exception, the result stays False.
    ''' </summary>
    Function CheckOpenItems(sFilename As String) As Boolean
        CheckOpenItems = False
        Try
            For Each openForm As XtraForm In Me.MdiChildren
                If openForm IsNot Nothing Then
                    If CurrentForm IsNot Nothing Then
                        If sFilename = openForm.Text Then
                            ErrorStatusItem.Caption = "This file is already open."
                            CheckOpenItems = True
                            Exit For
                        Else
                            CheckOpenItems = False
                        End If
                    End If
                End If
            Next openForm
        Catch ex As System.Exception
            doError(ex, "Check Open Items")
        End Try
    End Function

    ''' <summary>
    ''' Creates an smEdit child, loads sFile into it, maximises and shows it, records the file in
    ''' the recent list and names the tab after the containing folder. It returns True only after
    ''' every step succeeds. On any exception the child is disposed, the status bar shows the error
    ''' and the default False is returned.
    ''' </summary>
    Public Function OpenSitemapfile(sFile As String, Optional sRoot As String = "") As Boolean
        '[] Create a new Instance and load a sitemap file in it; False when it could not be opened.
        Dim nForm As New smEdit
        ErrorStatusItem.Caption = ""
        Try
            nForm.MdiParent = Me
            nForm.OpenSiteMap(sFile)
            nForm.WindowState = FormWindowState.Maximized
            m_MRUItems.Add(sFile)
            CurrentFileItem.Caption = sFile
            nForm.DocName = sFile
            nForm.Show()
            nForm.tbSiteRoot.Text = sFile
            ' Tab text is the last folder of the path: for C:\Sites\Alpha\sitemap.xml the
            ' directory is C:\Sites\Alpha, and the text after its last backslash is Alpha. With no
            ' backslash, LastIndexOf gives -1 and the whole directory is used.
            MdiTabManager.SelectedPage.Text = Path.GetDirectoryName(sFile).Substring(Path.GetDirectoryName(sFile).LastIndexOf("\") + 1)
            OpenSitemapfile = True
        Catch ex As System.Exception
            doError(ex, "open sitemap file")
            nForm.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Opens an empty SiteStructureForm as a maximised tabbed child and fills its root box with the
    ''' selected folder path. WindowState is set both before and after Show.
    ''' </summary>
    Private Sub NewSitemapItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewSitemapItem.ItemClick
        Dim xNewSiteMap As New SiteStructureForm
        Try
            xNewSiteMap.MdiParent = Me            '[] Dock in the normal Tabbed MDI Manager
            xNewSiteMap.WindowState = FormWindowState.Maximized
            xNewSiteMap.Show()
            xNewSiteMap.WindowState = FormWindowState.Maximized
            ' Assigned after Show, so a missing folder selection raises once the form is already
            ' visible, and the status captions below are then left uncleared.
            xNewSiteMap.txtRoot.Text = FolderTree.SelectedNode.Path
            ErrorStatusItem.Caption = ""
            CurrentFileItem.Caption = ""
        Catch ex As System.Exception
            doError(ex, "add child item click")
        End Try
    End Sub

#End Region

#Region "File View events"
    ''' <summary>
    ''' Active child as a SiteStructureForm, or Nothing otherwise; the folder double-click handler
    ''' relies on this.
    ''' </summary>
    Private ReadOnly Property sEditor_frm As SiteStructureForm
        Get
            If ActiveMdiChild Is Nothing Then Return Nothing
            Return TryCast(ActiveMdiChild, SiteStructureForm)
        End Get
    End Property

    Private Sub FileView_AfterSelectionChange(ByVal sender As Object, ByVal e As FileViewEventArgs) Handles FileList.AfterSelectionChange
        Dim currentitem As ListItem = FileList.FirstSelectedItem
    End Sub

    ''' <summary>
    ''' Opens the first selected file from the context menu as a sitemap unless it is already open.
    ''' With no selection, currentfile is Nothing and the resulting exception is reported in the
    ''' status bar.
    ''' </summary>
    Private Sub tsMIOpenSitemap_Click(sender As System.Object, e As System.EventArgs) Handles OpenSitemapMenuItem.Click
        Dim currentfile As ListItem = FileList.FirstSelectedItem
        Try
            If CheckOpenItems(currentfile.Path) = False Then
                Me.OpenSitemapfile(currentfile.Path, FolderTree.SelectedNode.Path)
            End If
        Catch ex As Exception
            doError(ex, "Menu File Open")
        End Try
    End Sub
    Private Sub FileView_MouseDown(sender As Object, e As MouseEventArgs) Handles FileList.MouseDown
        Dim currentfile As ListItem = FileList.FirstSelectedItem
        Try
            ' Only the right button opens the file context menu; the list's selection is not
            ' changed here.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim Pos As Point = Cursor.Position
                Dim ClientPos As Point = FileList.PointToClient(Pos)
                FileContextMenu.Show(PointToScreen(ClientPos))
                FileContextMenu.Show(FileList, e.Location)
            End If
        Catch ex As Exception
            doError(ex, "FileView MouseDown")
        End Try
    End Sub

    ''' <summary>
    ''' A double-clicked entry that is not a directory opens as a sitemap unless it is already open.
    ''' GetAttributes runs before the Try, so its exceptions are not routed to doError.
    ''' </summary>
    Private Sub FileView_ItemDblClick(sender As Object, e As FileViewCancelEventArgs) Handles FileList.ItemDblClick
        Dim fileAttr As FileAttributes = File.GetAttributes(e.Item.Path)
        Try
            ' Masks the attribute flags with Directory: a folder carrying Directory plus Archive
            ' still has Directory set, so the test is False and nothing opens.
            If Not (fileAttr And FileAttributes.Directory) = FileAttributes.Directory Then
                If CheckOpenItems(e.Item.Path) = False Then
                    Me.OpenSitemapfile(e.Item.Path, FolderTree.SelectedNode.Path)
                End If
            End If
        Catch ex As Exception
            doError(ex, "FileView Double Click")
        End Try
    End Sub

#End Region

#Region "Application Routines"
    ''' <summary>
    ''' Asks for confirmation, then starts sFile with the shell's open verb so the program
    ''' registered for its type handles it. Any start failure shows a fixed error dialog.
    ''' </summary>
    Private Sub DisplayHelpFile(ByVal sFile As String)
        'Verify they want to open the file.
        If XtraMessageBox.Show("Do you want to open the file?", "Open", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                Dim fileProcess As New Process
                fileProcess.StartInfo.FileName = sFile
                fileProcess.StartInfo.Verb = "open"
                fileProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                fileProcess.Start()
            Catch exp As Exception
                XtraMessageBox.Show(Me, "Unable to open Help file", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Shared error sink: shows the exception message and the caller's label in the status bar,
    ''' replacing any earlier error text; it does not rethrow.
    ''' </summary>
    Public Sub doError(ex As Exception, mmethod As String)
        ErrorStatusItem.Caption = "Error: " + ex.Message + " " + mmethod
    End Sub

    Private Sub ExitItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ExitItem.ItemClick
        Close()
    End Sub

    ''' <summary>
    ''' Opens the help file from the application folder with the shell open verb; unlike
    ''' DisplayHelpFile it has no prompt and no Try.
    ''' </summary>
    Private Sub HelpFileItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles HelpFileItem.ItemClick
        Dim helpProcess As New Process
        Dim helpInfo As New ProcessStartInfo(Application.StartupPath + "\SMCreator.chm")
        helpInfo.Verb = "open"
        helpProcess.StartInfo = helpInfo
        helpProcess.Start()
    End Sub

    ''' <summary>
    ''' Opens the first selected list file in a new frmXMLView. It refuses when a child's caption
    ''' equals the path, parses the file and records it in the recent list. The raw OuterXml goes in
    ''' one box and an indented rewrite in the editor, and then the viewer is docked, shown and
    ''' named after the path.
    ''' </summary>
    Private Sub OpenXmlItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenXmlItem.Click
        Dim xDoc As XmlDocument
        Dim oFile As ListItem
        Dim newXMLViewer_frm As New frmXMLView
        ErrorStatusItem.Caption = ""
        oFile = FileList.FirstSelectedItem
        For Each openForm As XtraForm In Me.MdiChildren
            If openForm IsNot Nothing Then
                If CurrentForm IsNot Nothing Then
                    If oFile IsNot Nothing AndAlso oFile.Path = openForm.Text Then
                        ErrorStatusItem.Caption = "This file is already open."
                        Exit Sub
                    End If
                End If
            End If
        Next openForm
        ' A parse failure in Load stops before the recent list or the viewer is touched, and only
        ' the status bar reports it.
        xDoc = New XmlDocument
        Try
            xDoc.Load(oFile.Path)

            m_MRUItems.Add(oFile.Path)
            newXMLViewer_frm.OuterXmlBox.Text = xDoc.OuterXml
            newXMLViewer_frm.OuterXmlBox.Select(0, 0)
            ' Re-serialising through an indented XmlTextWriter gives the editor a formatted copy
            ' while OuterXmlBox keeps the compact text. Flush comes before reading the
            ' StringWriter so buffered output is included.
            Using posStringWriter As New StringWriter
                Using xmlTextWriter As New XmlTextWriter(posStringWriter)
                    xmlTextWriter.Formatting = Formatting.Indented
                    xDoc.WriteTo(xmlTextWriter)
                    xmlTextWriter.Flush()
                    newXMLViewer_frm.Editor.Text = posStringWriter.ToString()
                    newXMLViewer_frm.Editor.MoveToBeginning()
                    xmlTextWriter.Close()
                End Using
                posStringWriter.Close()
            End Using
            Me.Text = oFile.Path
            ' MdiParent is set before Show so the viewer opens as a tab, and SelectedPage is read
            ' after Show so it refers to this viewer's tab.
            newXMLViewer_frm.MdiParent = Me         '[] Dock in the normal Tabbed MDI Manager
            newXMLViewer_frm.Show()
            CurrentFileItem.Caption = oFile.Path
            MdiTabManager.SelectedPage.Text = oFile.Path
            newXMLViewer_frm.DocName = oFile.Path
        Catch ex As Exception
            doError(ex, "Open XML""")

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the status bar's file caption in step with the selected tab, for sitemap editors only;
    ''' other child types leave the previous caption.
    ''' </summary>
    Private Sub mdiMgr_SelectedPageChanged(sender As Object, e As EventArgs) Handles MdiTabManager.SelectedPageChanged
        If Not ActiveMdiChild Is Nothing Then
            If CurrentForm IsNot Nothing Then
                CurrentFileItem.Caption = CurrentForm.DocName
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reopens a recent file by the name stored on the clicked item, always as a sitemap and
    ''' without the already-open check.
    ''' </summary>
    Private Sub RecentFilesMenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        OpenSitemapfile(e.Item.Name)
    End Sub

#End Region

    ''' <summary>
    ''' Shows the preferences dialog modally, blocking the main window until it closes.
    ''' </summary>
    Private Sub bbiPreferences_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PreferencesItem.ItemClick
        Dim o As New frmPreferences
        o.ShowDialog()
    End Sub

    Private Sub AboutItem_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles AboutItem.ItemClick
        Dim o As New AboutBox1
        o.ShowDialog()
    End Sub

End Class
End Namespace
