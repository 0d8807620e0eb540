' Stand-in for the SkySoftware folder and file views (SkySoftware.FolderViewControl,
' SkySoftware.FileViewControl), which no package registry serves. FolderView is a TreeView of the
' file system's folders and FileView a ListView of one folder's files; only the members this
' program calls or its designers set are here.
Imports System.ComponentModel
Imports System.IO

Namespace SkySoftware.FileViewControl

    Public Enum ViewStyles
        LargeIcon
        SmallIcon
        List
        Report
    End Enum

    ''' <summary>
    ''' One entry of a FileView, with its full path.
    ''' </summary>
    Public Class ListItem
        Inherits ListViewItem

        Friend Sub New(ByVal path As String)
            MyBase.New(IO.Path.GetFileName(path))
            Me.Path = path
        End Sub

        Public ReadOnly Property Path() As String
    End Class

    Public Class FileViewEventArgs
        Inherits EventArgs
    End Class

    Public Class FileViewCancelEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal item As ListItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item() As ListItem
    End Class

    ''' <summary>
    ''' Lists the files of its folder that match FilePattern.
    ''' </summary>
    Public Class FileView
        Inherits ListView

        Public Event AfterSelectionChange(ByVal sender As Object, ByVal e As FileViewEventArgs)
        Public Event ItemDblClick(ByVal sender As Object, ByVal e As FileViewCancelEventArgs)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            Columns.Add("Name", 180)
        End Sub

        Public Property FilePattern() As String = "*"
        Public Property ShowHiddenItems() As Boolean
        Public Property ShowFolders() As Boolean = True
        Public Property AllowDiveIntoFolders() As Boolean
        Public Property AllowFileExecution() As Boolean
        Public Property ShowBackgroundMenu() As Boolean
        Public Property ShowContextMenus() As Boolean
        Public Property ShowInfoTips() As Boolean
        Public Property ShowSpecialFolders() As Boolean
        Public Property ShowUIDialogs() As Boolean

        Public Property AllowMultipleSelection() As Boolean
            Get
                Return MultiSelect
            End Get
            Set(ByVal value As Boolean)
                MultiSelect = value
            End Set
        End Property

        Public Property ViewStyle() As ViewStyles
            Get
                Return CType(Array.IndexOf(New View() {View.LargeIcon, View.SmallIcon, View.List, View.Details}, View), ViewStyles)
            End Get
            Set(ByVal value As ViewStyles)
                View = New View() {View.LargeIcon, View.SmallIcon, View.List, View.Details}(value)
            End Set
        End Property

        Public ReadOnly Property FirstSelectedItem() As ListItem
            Get
                If SelectedItems.Count = 0 Then Return Nothing
                Return CType(SelectedItems(0), ListItem)
            End Get
        End Property

        Friend Property Folder() As String

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            RefreshView()
        End Sub

        ''' <summary>
        ''' Lists the folder again.
        ''' </summary>
        Public Sub RefreshView()
            Items.Clear()
            If Folder Is Nothing Then Return
            Dim entries As New List(Of String)
            If ShowFolders Then entries.AddRange(Directory.GetDirectories(Folder, FilePattern))
            entries.AddRange(Directory.GetFiles(Folder, FilePattern))
            For Each entry As String In entries
                If Not ShowHiddenItems AndAlso (File.GetAttributes(entry) And FileAttributes.Hidden) <> 0 Then Continue For
                Items.Add(New ListItem(entry))
            Next
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent AfterSelectionChange(Me, New FileViewEventArgs())
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim item As ListViewItem = GetItemAt(e.X, e.Y)
            If item IsNot Nothing Then RaiseEvent ItemDblClick(Me, New FileViewCancelEventArgs(CType(item, ListItem)))
        End Sub
    End Class
End Namespace

Namespace SkySoftware.FolderViewControl

    ''' <summary>
    ''' One folder of a FolderView, with its full path.
    ''' </summary>
    Public Class FolderNode
        Inherits TreeNode

        Friend Sub New(ByVal path As String)
            MyBase.New(If(IO.Path.GetFileName(path) = "", path, IO.Path.GetFileName(path)))
            Me.Path = path
            Nodes.Add(New TreeNode())
        End Sub

        Public ReadOnly Property Path() As String

        Public ReadOnly Property IsFolder() As Boolean
            Get
                Return Directory.Exists(Path)
            End Get
        End Property

        ''' <summary>
        ''' Loads the sub-folders the first time the node opens.
        ''' </summary>
        Friend Sub LoadFolders()
            If Nodes.Count <> 1 OrElse TypeOf Nodes(0) Is FolderNode Then Return
            Nodes.Clear()
            Try
                Dim folders As String() = Directory.GetDirectories(Path)
                Array.Sort(folders, StringComparer.OrdinalIgnoreCase)
                For Each folder As String In folders
                    Nodes.Add(New FolderNode(folder))
                Next
            Catch ex As UnauthorizedAccessException
            End Try
        End Sub
    End Class

    Public Class FolderViewDragDropEventArgs
        Inherits EventArgs

        Public Sub New(ByVal data As IDataObject)
            Me.Data = data
        End Sub

        Public ReadOnly Property Data() As IDataObject
    End Class

    ''' <summary>
    ''' A tree of the file system's folders from its root; selecting a folder lists its files in
    ''' FileView.
    ''' </summary>
    Public Class FolderView
        Inherits TreeView

        Public Event FolderViewDragDrop(ByVal sender As Object, ByVal e As FolderViewDragDropEventArgs)

        Public Sub New()
            AllowDrop = True
            HideSelection = False
            Dim root As New FolderNode(Path.GetPathRoot(Environment.CurrentDirectory))
            Nodes.Add(root)
            root.Expand()
            MyBase.SelectedNode = root
        End Sub

        Private _fileView As FileViewControl.FileView

        Public Property FileView() As FileViewControl.FileView
            Get
                Return _fileView
            End Get
            Set(ByVal value As FileViewControl.FileView)
                _fileView = value
                If value IsNot Nothing Then value.Folder = SelectedNode.Path
            End Set
        End Property

        Public Shadows ReadOnly Property SelectedNode() As FolderNode
            Get
                Return CType(MyBase.SelectedNode, FolderNode)
            End Get
        End Property

        ''' <summary>
        ''' Opens the tree down to the folder at path and selects it; False when there is none.
        ''' </summary>
        Public Function SelectNode(ByVal path As String, ByVal root As Object, ByVal expand As Boolean) As Boolean
            If String.IsNullOrEmpty(path) OrElse Not Directory.Exists(path) Then Return False
            Dim separator As Char = IO.Path.DirectorySeparatorChar
            Dim target As String = IO.Path.GetFullPath(path).TrimEnd(separator)
            Dim node As FolderNode = CType(Nodes(0), FolderNode)
            Do Until node.Path.TrimEnd(separator) = target
                node.LoadFolders()
                node = node.Nodes.Cast(Of FolderNode)().FirstOrDefault(Function(child) target = child.Path OrElse target.StartsWith(child.Path & separator, StringComparison.Ordinal))
                If node Is Nothing Then Return False
            Loop
            If expand Then node.Expand()
            MyBase.SelectedNode = node
            Return True
        End Function

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            CType(e.Node, FolderNode).LoadFolders()
            MyBase.OnBeforeExpand(e)
        End Sub

        Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            If FileView Is Nothing Then Return
            FileView.Folder = CType(e.Node, FolderNode).Path
            FileView.RefreshView()
        End Sub

        Protected Overrides Sub OnDragEnter(ByVal e As DragEventArgs)
            MyBase.OnDragEnter(e)
            e.Effect = DragDropEffects.Copy
        End Sub

        Protected Overrides Sub OnDragDrop(ByVal e As DragEventArgs)
            MyBase.OnDragDrop(e)
            RaiseEvent FolderViewDragDrop(Me, New FolderViewDragDropEventArgs(e.Data))
        End Sub
    End Class
End Namespace
