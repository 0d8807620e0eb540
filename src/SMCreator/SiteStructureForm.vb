' A Windows Forms MDI child that scans a chosen site folder into a tree of folders and files, lets
' the user reorder, add and delete nodes, and saves the tree as a sitemap XML file. The folder
' path in txtRoot drives everything: GetFiles and the Site Structure button rebuild the tree from
' it, and the save routines write their files into it by default. Each file node keeps its full
' path in Tag, which the double-click handler and the XML export read back. After a save, the
' written file is reloaded and shown both raw and indented in the editor tab.
Imports System.IO
Imports System.Xml
Imports DevExpress.XtraBars
Imports System.Runtime.InteropServices
Imports System.Text
Imports Bootstrap

Namespace SMCreator
Public Class SiteStructureForm

#Region "Declarations"

    ''' <summary>
    ''' Win32 shell call that fills a ShellFileInfo for a path; with the SHGFI_ICON flag the icon
    ''' handle comes back in IconHandle.
    ''' </summary>
    Private Declare Function SHGetFileInfo Lib "shell32.dll" ( _
    ByVal pszPath As String, _
    ByVal dwFileAttributes As Integer, _
    ByRef psfi As ShellFileInfo, _
    ByVal cbFileInfo As Integer, _
    ByVal uFlags As Integer _
    ) As IntPtr

    Private Const SHGFI_ICON As Integer = &H100
    Private Const SHGFI_SMALLICON As Integer = &H1

    Private Const SHGFI_LARGEICON As Integer = &H0
    Private Const MAX_PATH As Integer = 260
    ''' <summary>
    ''' Field order and the fixed string sizes (MAX_PATH and 80 characters) must match the native
    ''' structure, since Marshal.SizeOf of this layout is passed as the buffer size.
    ''' </summary>
    Private Structure ShellFileInfo
        Public IconHandle As IntPtr
        Public IconIndex As Integer
        Public Attributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=MAX_PATH)> Public DisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public TypeName As String
    End Structure

    ''' <summary>
    ''' Number of icons GetIcon has added to OldImageList1; the value before each add is the index
    ''' it returns.
    ''' </summary>
    Private iconCount As Integer = 0
    Private ic As System.Windows.Forms.TreeNode
    Public blNew As Boolean
    Public Cancel As Boolean
    Dim propGrid As smNode
    Public sProjectPath As String
    Dim objTest As XmlDocument
    ''' <summary>
    ''' Holds the raw return of SHGetFileInfo in GetIcon; the icon itself is read from the
    ''' structure, not from this value.
    ''' </summary>
    Dim lResult As IntPtr
    Dim lResult2 As IntPtr

    Private icnIcon As Icon

    ''' <summary>
    ''' Shared buffer that TreeViewRecurse appends map elements to across its recursive calls.
    ''' </summary>
    Dim sData As New StringBuilder
    Dim MstrResults As String

#End Region

#Region "Form Events"
    Private Sub sm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub sm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens as an MDI child of the main form.
        Me.MdiParent = My.Forms.frmSMC
        ' Right-clicks on the tree open cms1, and the MouseDown handler below selects the node
        ' under the cursor first.
        tvSite.ContextMenuStrip = cms1
        Try
            'Setup language definitions
            LoadProperties()
            rtb.ShowLineNumbers = My.Settings.ShowLineNumbers
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Loading Form")
        End Try

    End Sub

    Private Sub LoadProperties()
        ' This lookup runs outside the Try below, so a failure here is caught and reported by
        ' sm_Load instead.
        Dim tmpLang As Syncfusion.Windows.Forms.Edit.Interfaces.IConfigLanguage = rtb.Configurator.GetLanguage("Ultra Edit")
        Try
            ' Three configurations are applied in turn, and each later one is applied over the
            ' earlier ones.
            rtb.ApplyConfiguration(CType(5, Syncfusion.Windows.Forms.Edit.Enums.KnownLanguages))
            rtb.ApplyConfiguration(rtb.Configurator.GetLanguage("Ultra Edit"))
            rtb.ApplyConfiguration(tmpLang.Language)
            Application.DoEvents()
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Trying to set XML config")
        End Try
    End Sub
    Private Sub BtnSetRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetRoot.Click
        Dim lDiag As New FolderBrowserDialog
        Dim sProject As String
        Dim sMapPath As String
        Try
            ' Cancel leaves the tree and the root folder box as they are.
            Dim lResult As DialogResult = lDiag.ShowDialog()
            If lResult <> DialogResult.OK Then Exit Sub
            ' From here on the old tree is gone even if the user then leaves the name prompt
            ' empty.
            tvSite.Nodes.Clear()
            Dim sSelPath As String = lDiag.SelectedPath
            txtRoot.Text = sSelPath
            sProject = InputBox("Enter a Unique Map name", "Enter name", "")
            ' An empty map name stops before any scan, leaving the tree empty and the root box
            ' showing the new folder.
            If sProject = "" Then
                Exit Sub
            End If

            sMapPath = InputBox("Enter a file name", "Name file", "")
            ' GetFiles reads the folder from txtRoot, which was set just above, rather than from
            ' its argument.
            GetFiles(sSelPath)
            tvSite.ExpandAll()
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "load Map:")
        End Try
    End Sub
    Public Function App_Path() As String
        Return Application.ExecutablePath
    End Function

#End Region

    Private Sub tsbAddRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddRoot.Click, mnuAdd.Click
        LoadFile()
    End Sub
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        ' A missing selection or a node with empty text is ignored without asking.
        If tvSite.SelectedNode Is Nothing OrElse tvSite.SelectedNode.Text = "" Then Exit Sub
        Try
            Dim result As Integer = MsgBox("Delete node " & tvSite.SelectedNode.Text & " ?", MsgBoxStyle.YesNo, "Delete Node")
            If result = vbYes Then
                ' Remove takes the node with all its children out of the tree; nothing on disk is
                ' touched.
                tvSite.SelectedNode.Remove()
            End If
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Deleting Item")
        End Try
    End Sub
    Private Sub tvSite_ItemDrag(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from txtRoot using OldImageList1, with the folder name as the single root
    ''' node; unlike the Site Structure button it does not expand the tree itself.
    ''' </summary>
    Public Sub GetFiles(ByVal sDir As String)
        Dim i As Integer
        Try
            Dim curdir As String = txtRoot.Text
            tvSite.Nodes.Clear()
            tvSite.ImageList = OldImageList1
            If curdir <> "" Then
                Dim dir As New IO.DirectoryInfo(curdir)
                Dim Sitemap As TreeNode = tvSite.Nodes.Add(dir.Name)
                ListSubDirectories(curdir, Sitemap)
            Else
                MsgBox("Choose a project directory!", MsgBoxStyle.Information, "Setup Problem")
            End If
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Getting Files")
        End Try


    End Sub
    ''' <summary>
    ''' Adds the folders and then the files under FullPath as children of curNode, recursing into
    ''' each folder that is not skipped, so folders always come before files among the children.
    ''' </summary>
    Public Sub ListSubDirectories(ByVal FullPath As String, ByVal curNode As TreeNode)
        Dim f As System.IO.FileInfo
        Dim di_current As New System.IO.DirectoryInfo(FullPath)
        Dim newTree As TreeNode
        ' Any exception in this call is reported and ends only this level; nodes already added
        ' stay, and the parent level goes on with its next folder.
        Try
            ' A missing or unreadable folder is reported here, and the caller's scan goes on.
            Dim fia As System.IO.FileInfo() = di_current.GetFiles("*.*")
            Dim diaSubs As IO.DirectoryInfo() = di_current.GetDirectories
            'Build Directory Nodes first
            For Each dSub As IO.DirectoryInfo In diaSubs
                ' Names are lower-cased before comparing, so "BIN" or "Logs" are skipped too.
                Select Case dSub.Name.ToLower
                    Case ".svn"
                        Continue For
                    Case "bin"
                        Continue For
                    Case "logs"
                        Continue For
                    Case "dynamic images"
                        Continue For
                    Case "userfiles"
                        Continue For
                    Case dSub.Name.StartsWith("_")
                        Continue For
                    Case Else
                        ' Folders whose name begins with an underscore get no node and are not
                        ' scanned.
                        If dSub.Name.StartsWith("_") = False Then
                            ListSubDirectories(dSub.FullName, curNode.Nodes.Add(dSub.Name))
                        End If
                End Select
            Next

            For Each f In fia
                ' The setting is read again for each file; an empty value lets every file in.
                Dim Extensions As String = My.Settings.extensions
                If Extensions <> "" Then
                    ' The extension without its dot must be a whole entry of the comma-separated
                    ' list, so with "html,aspx" a .htm file or a file with no extension is left out.
                    If InStr("," & Replace(Extensions, " ", "") & ",", "," & Mid(f.Extension, 2) & ",") > 0 Then
                        newTree = curNode.Nodes.Add(f.Name)
                        ' The full path in Tag is what TreeViewRecurse writes as the uri and what
                        ' the double-click handler passes on.
                        newTree.Tag = f.FullName
                        newTree.ImageIndex = 5
                        newTree.SelectedImageIndex = 5
                    End If
                Else
                    newTree = curNode.Nodes.Add(f.Name)
                    newTree.Tag = f.FullName
                    newTree.ImageIndex = 5
                    newTree.SelectedImageIndex = 5
                    ' Only in this branch, where no extension filter is set, is the file's shell
                    ' icon fetched.
                    GetIndexedIcon(f.FullName)
                End If
            Next
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Getting Files")
        End Try

    End Sub

    ''' <summary>
    ''' Same scan as GetFiles but with ImageList1 and the whole tree expanded afterwards.
    ''' </summary>
    Private Sub tsbSiteStructure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSiteStructure.Click
        Try
            Dim curdir As String = txtRoot.Text
            tvSite.Nodes.Clear()
            tvSite.ImageList = ImageList1
            If curdir <> "" Then
                Dim dir As New IO.DirectoryInfo(curdir)
                Dim Sitemap As TreeNode = tvSite.Nodes.Add(dir.Name)
                ListSubDirectories(curdir, Sitemap)
                tvSite.ExpandAll()
            Else
                MsgBox("Choose a project directory!", MsgBoxStyle.Information, "Setup Problem")
            End If
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Getting Files")
        End Try
    End Sub
    ''' <summary>
    ''' Asks the shell for the file's small icon and appends it to ImageList1; the node itself keeps
    ''' image index 5.
    ''' </summary>
    Private Sub GetIndexedIcon(ByVal sFilename As String)
        Dim sFileInfo As IntPtr
        Dim icnFile As Icon
        Dim myinfo As New ShellFileInfo
        Try
            ' The fixed-length strings are filled with null characters so they already have the
            ' size the structure marshals.
            myinfo.DisplayName = New String(Chr(0), MAX_PATH)
            myinfo.TypeName = New String(Chr(0), 80)

            sFileInfo = SHGetFileInfo(sFilename, 0, myinfo, Marshal.SizeOf(myinfo), SHGFI_ICON Or SHGFI_SMALLICON)
            icnFile = Icon.FromHandle(myinfo.IconHandle)
            ImageList1.Images.Add(icnFile)
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Getting Indexed Icons")
        End Try

    End Sub

    ''' <summary>
    ''' Adds the file's small shell icon to OldImageList1 and returns the position counter iconCount
    ''' had before the add, then increments it; for example the third successful call returns 2. On
    ''' an exception the error is reported and 0 is returned, the default of iconIndex.
    ''' </summary>
    Public Function GetIcon(ByVal sFilename As String) As Integer
        Dim iconIndex As Integer
        Dim myinfo As New ShellFileInfo
        Try
            ' Switches the tree to OldImageList1 on every call, so the returned index refers to
            ' that list.
            tvSite.ImageList = OldImageList1
            myinfo.DisplayName = New String(Chr(0), MAX_PATH)
            myinfo.TypeName = New String(Chr(0), 80)

            lResult = SHGetFileInfo(sFilename, 0, myinfo, Marshal.SizeOf(myinfo), SHGFI_ICON Or SHGFI_SMALLICON)
            icnIcon = Icon.FromHandle(myinfo.IconHandle)
            OldImageList1.Images.Add(icnIcon)
            iconIndex = iconCount
            iconCount = iconCount + 1
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Getting Icon")
        End Try
        Return iconIndex

    End Function
    ''' <summary>
    ''' Loads the XML file and shows it twice: the raw OuterXml in txtOuterXML and an indented copy
    ''' in the rtb editor.
    ''' </summary>
    Private Sub LoadXmlText(ByVal sFileName As String)
        Dim myXDocument As New XmlDocument

        Try
            ' With no resolver set, external resources referenced by the document are not fetched
            ' while loading.
            myXDocument.XmlResolver = Nothing
            myXDocument.Load(sFileName)
            txtOuterXML.Text = myXDocument.OuterXml
            txtOuterXML.Select(0, 0)
            Using sourceWriter As New StringWriter()
                Using output As New XmlTextWriter(sourceWriter)
                    output.Formatting = Formatting.Indented
                    myXDocument.WriteTo(output)
                    ' Flushing before reading the StringWriter makes sure all indented output is
                    ' in the text that goes to the editor.
                    output.Flush()

                    rtb.Text = sourceWriter.ToString()
                    rtb.MoveToBeginning()
                End Using
            End Using
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Loading XML Text")
        End Try
    End Sub

    ''' <summary>
    ''' Proposes sitemap.xml in the root folder, exports the tree there through TreeviewToXML, then
    ''' reloads the written file into the text views.
    ''' </summary>
    Private Sub SaveXMLFile()
        Dim sDiag As SaveFileDialog
        sDiag = New SaveFileDialog
        sDiag.Filter = "XML Files (*.xml)|*.xml|All Files (*.*)|*.*"
        sDiag.FileName = txtRoot.Text & "\sitemap.xml"
        Try
            If sDiag.ShowDialog() = Windows.Forms.DialogResult.OK Then
                TreeviewToXML.exportToXml(tvSite, sDiag.FileName, txtRoot.Text)
                LoadXmlText(sDiag.FileName)
            End If
            ' The main form's file list is refreshed even when the dialog was cancelled.
            My.Forms.frmSMC.FileList.RefreshView()
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Saving Sitemap")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveXMLFile()
    End Sub

    Public Sub SaveFile()
        'Save File
        Try

            ' Writes the editor's current text to setup.xml directly in the root folder,
            ' overwriting it without a prompt.
            rtb.SaveFile(txtRoot.Text & "\setup.xml", CType(1, Syncfusion.IO.NewLineStyle))
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Saving XML File")
        End Try

    End Sub
    ''' <summary>
    ''' Walks the children of topnode, not topnode itself, appending one map element per node to
    ''' sData. A leaf becomes a self-closing element; a node with children gets an open tag, its
    ''' children through recursion, then a closing tag. For a leaf "about.html" with Tag
    ''' "C:\site\about.html" the output is &lt;map id="about" name="" uri="C:\site\about.html"/&gt;.
    ''' </summary>
    Public Sub TreeViewRecurse(ByVal topnode As TreeNode)
        Dim nodeCurrent As TreeNode
        Try
            nodeCurrent = topnode.FirstNode
            While Not nodeCurrent Is Nothing

                ' The id is the node text without extension and the uri is the Tag, both escaped
                ' for XML; name is always written empty.
                Dim sLine As String = "<map id=" & Chr(34) & System.Security.SecurityElement.Escape(System.IO.Path.GetFileNameWithoutExtension(nodeCurrent.Text)) & Chr(34) & " name=" & Chr(34) & _
                "" & Chr(34) & " uri=" & Chr(34) & System.Security.SecurityElement.Escape(nodeCurrent.Tag) & Chr(34)
                If (nodeCurrent.GetNodeCount(False)) = 0 Then
                    sLine &= "/>"
                    sData.Append(sLine)
                    nodeCurrent = nodeCurrent.NextNode
                Else
                    sLine &= ">"
                    sData.Append(sLine)
                    TreeViewRecurse(nodeCurrent)
                    sData.Append("</map>")
                    nodeCurrent = nodeCurrent.NextNode

                End If

            End While
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Converting Treeview to XML")
        End Try
    End Sub
    ''' <summary>
    ''' Adds a child under the selected node keyed by the picked file's name, shown with a display
    ''' name the user types; the Tag holds the typed file name, not the picked path. An empty
    ''' display name cancels, and with no selected node the resulting exception is reported.
    ''' </summary>
    Public Sub CreateNode(ByVal sKey As String)
        Dim sDisplayName As String
        Dim sFileName As String
        Dim parentNode As TreeNode
        sDisplayName = InputBox("Enter Display name", "Enter name", "")
        If sDisplayName = "" Then Exit Sub
        sFileName = InputBox("Enter a file name", "Name file", "")
        Try
            With tvSite
                sKey = System.IO.Path.GetFileName(sKey)
                parentNode = tvSite.SelectedNode
                parentNode.Nodes.Add(sKey, sDisplayName)
                ' Only keys that do not begin with an underscore get image index 5.
                If sKey.IndexOf("_") <> 0 Then
                    parentNode.Nodes.Item(sKey).ImageIndex = 5
                    parentNode.Nodes.Item(sKey).SelectedImageIndex = 5
                End If
                ' Item by key returns the first child with that key, so if the parent already had
                ' a node with the same file name, the image and Tag land on that earlier node.
                parentNode.Nodes.Item(sKey).Tag = sFileName
            End With
            tvSite.ExpandAll()
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Creating Node")
        End Try
    End Sub

    Private Sub tvSite_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub


    Private Sub tvSite_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            cms1.Show()

        End If
    End Sub

    Private Sub tvSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvSite.Click

    End Sub
    Private Sub tvSite_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvSite.DoubleClick
        Dim tv As New TreeviewToXML
        Try
            ' Builds an smNode for the property grid from the node's text without extension and
            ' the result of killRoot on the node's Tag and the root folder; with no selection the
            ' exception is reported.
            propGrid = New smNode("", System.IO.Path.GetFileNameWithoutExtension(tvSite.SelectedNode.Text), "", tv.killRoot(tvSite.SelectedNode.Tag, txtRoot.Text))
            pg1.SelectedObject = propGrid
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Setting Treeview Properties")
        End Try


    End Sub

    Private Sub tsBtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsBtnSave.Click
        SaveXMLFile()

    End Sub

    ''' <summary>
    ''' Lets the user pick a file starting in the root folder and hands its path to CreateNode;
    ''' cancel does nothing.
    ''' </summary>
    Private Sub LoadFile()
        'Load XML File

        Dim lDiag As New OpenFileDialog
        Try
            lDiag.InitialDirectory = txtRoot.Text
            If lDiag.ShowDialog = Windows.Forms.DialogResult.OK Then
                CreateNode(lDiag.FileName)
            End If

        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Loading File")
        End Try
    End Sub

    Private Sub tsbAddChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAddChild.Click
        LoadFile()
    End Sub

    ''' <summary>
    ''' Wired to MouseDown so a right-click selects the node under the cursor before the context
    ''' menu acts on it; clicking empty space sets the selection to Nothing.
    ''' </summary>
    Private Sub tvSite_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvSite.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Dim node As TreeNode = tvSite.GetNodeAt(e.X, e.Y)
                tvSite.SelectedNode = node
            End If
        Catch ex As Exception
            ErrorReporter.ShowErrorInBar(ex, "Mouse Left Clicked")
        End Try
    End Sub

    ''' <summary>
    ''' Tab index 1 holds the rtb editor, which gets focus when shown.
    ''' </summary>
    Private Sub tabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabControl1.SelectedIndexChanged
        If tabControl1.SelectedIndex = 1 Then
            rtb.Focus()
        End If
    End Sub

    Private Sub sm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Moves the selected node one place up among its siblings by removing it and reinserting it at
    ''' index - 1; for example the child at index 2 goes to index 1. Root nodes are moved the same
    ''' way within the tree's own Nodes.
    ''' </summary>
    Private Sub tsbUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbUp.Click
        ' Nothing moves while no node is selected.
        Dim currentNode As TreeNode = tvSite.SelectedNode
        If currentNode Is Nothing Then Exit Sub
        Dim parentNode As TreeNode = currentNode.Parent
        'Alias for the old treeview
        Dim tv As TreeView = currentNode.TreeView

        If Not parentNode Is Nothing Then
            'We are selecting a child node
            Dim index As Integer = parentNode.Nodes.IndexOf(currentNode)
            ' The first child stays where it is.
            If index > 0 Then
                parentNode.Nodes.RemoveAt(index)
                parentNode.Nodes.Insert(index - 1, currentNode)
            End If
        Else
            'We are selecting a root node
            If currentNode.TreeView.Nodes.Contains(currentNode) Then
                Dim index As Integer = tv.Nodes.IndexOf(currentNode)
                ' The first root node has no place above it.
                If index > 0 Then
                    tv.Nodes.RemoveAt(index)
                    tv.Nodes.Insert(index - 1, currentNode)
                End If
            End If
        End If
        ' Selection is set again because removing the node from its collection clears it.
        tvSite.SelectedNode = currentNode
    End Sub

    ''' <summary>
    ''' Mirror of tsbUp_Click: removes the node and reinserts it at index + 1, so the child at index
    ''' 1 of 4 goes to index 2.
    ''' </summary>
    Private Sub tsbDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDown.Click
        Dim currentNode As TreeNode = tvSite.SelectedNode
        If currentNode Is Nothing Then Exit Sub
        Dim parentNode As TreeNode = currentNode.Parent
        'Alias for the old treeview
        Dim tv As TreeView = currentNode.TreeView

        If Not parentNode Is Nothing Then
            'We are selecting a child node
            Dim index As Integer = parentNode.Nodes.IndexOf(currentNode)
            ' The last child, at Count - 1, cannot move further down.
            If index < parentNode.Nodes.Count - 1 Then
                parentNode.Nodes.RemoveAt(index)
                parentNode.Nodes.Insert(index + 1, currentNode)
            End If
        Else
            'We are selecting a root node
            If (Not tv Is Nothing) AndAlso tv.Nodes.Contains(currentNode) Then
                Dim index As Integer = tv.Nodes.IndexOf(currentNode)
                If index < tv.Nodes.Count - 1 Then
                    tv.Nodes.RemoveAt(index)
                    tv.Nodes.Insert(index + 1, currentNode)
                End If
            End If
        End If
        tvSite.SelectedNode = currentNode
    End Sub

    Private Sub sm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        ' Clears the main form's current-file caption when focus leaves this form.
        My.Forms.frmSMC.CurrentFileItem.Caption = ""
    End Sub
End Class
End Namespace
