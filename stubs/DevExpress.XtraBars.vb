' Stand-in for the DevExpress WinForms bars (DevExpress.XtraBars), which no package registry
' serves. A BarManager shows its main-menu bar as a MenuStrip and its status bar as a StatusStrip,
' each in the BarDockControl docked on that side of its form; only the members this program calls
' or its designers set are here.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars

    Public Enum BarDockStyle
        None
        Top
        Bottom
    End Enum

    Public Enum BarCanDockStyle
        All
        Bottom
    End Enum

    Public Enum BarMenuMerge
        Add
        MergeItems
    End Enum

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item() As BarItem
    End Class

    Public Class BarShortcut
        Public Sub New(ByVal key As Keys)
            Me.Key = key
        End Sub

        Public ReadOnly Property Key() As Keys
    End Class

    ''' <summary>
    ''' One link of a bar or menu to an item; BeginGroup puts a separator before it.
    ''' </summary>
    Public Class LinkPersistInfo
        Public Sub New(ByVal item As BarItem)
            Me.New(item, False)
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        Public ReadOnly Property Item() As BarItem
        Public ReadOnly Property BeginGroup() As Boolean
    End Class

    ''' <summary>
    ''' The links of a bar or a menu; every change shows at once in the menus built from them.
    ''' </summary>
    Public Class LinksInfo
        Inherits Collection(Of LinkPersistInfo)

        Friend Changed As Action

        Public Sub AddRange(ByVal links As LinkPersistInfo())
            For Each link As LinkPersistInfo In links
                Add(link)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As LinkPersistInfo)
            MyBase.InsertItem(index, item)
            Changed?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed?.Invoke()
        End Sub

        ''' <summary>
        ''' Adds the views of each link's item to items; container items add theirs in place.
        ''' </summary>
        Friend Sub Fill(ByVal items As ToolStripItemCollection, ByVal host As Action, ByVal inStatusBar As Boolean)
            For Each link As LinkPersistInfo In Me
                If link.BeginGroup AndAlso items.Count > 0 Then items.Add(New ToolStripSeparator())
                link.Item.AddViews(items, host, inStatusBar)
            Next
        End Sub
    End Class

    Public Class BarItems
        Inherits Collection(Of BarItem)

        Private ReadOnly _manager As BarManager

        Friend Sub New(ByVal manager As BarManager)
            _manager = manager
        End Sub

        Public Sub AddRange(ByVal items As BarItem())
            For Each item As BarItem In items
                Add(item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As BarItem)
            MyBase.InsertItem(index, item)
            item.Manager = _manager
        End Sub
    End Class

    ''' <summary>
    ''' A command shown in menus and status bars; clicking any of its views raises ItemClick.
    ''' </summary>
    Public Class BarItem
        Inherits Component

        Private _caption As String = ""
        Protected ReadOnly Views As New List(Of ToolStripItem)

        Public Event ItemClick As ItemClickEventHandler

        Public Property Id() As Integer
        Public Property Name() As String
        Public Property MergeOrder() As Integer
        Public Property Tag() As Object
        Public Property Manager() As BarManager

        Public Property Caption() As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                For Each view As ToolStripItem In Views
                    view.Text = value
                Next
            End Set
        End Property

        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Overridable Sub AddViews(ByVal items As ToolStripItemCollection, ByVal host As Action, ByVal inStatusBar As Boolean)
            Dim view As ToolStripItem = CreateView(inStatusBar)
            view.Text = Caption
            AddHandler view.Click, Sub(sender, e) PerformClick()
            ' Views a menu refill took away are dropped, so they are not kept or renamed.
            Views.RemoveAll(Function(old) old.Owner Is Nothing OrElse Not old.Owner.Items.Contains(old))
            Views.Add(view)
            items.Add(view)
        End Sub

        Protected Overridable Function CreateView(ByVal inStatusBar As Boolean) As ToolStripItem
            If inStatusBar Then Return New ToolStripStatusLabel()
            Return New ToolStripMenuItem()
        End Function

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each view As ToolStripItem In Views
                    If view.Owner IsNot Nothing Then view.Owner.Items.Remove(view)
                Next
                Views.Clear()
                If Manager IsNot Nothing Then Manager.Items.Remove(Me)
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Public Property ItemShortcut() As BarShortcut

        Protected Overrides Function CreateView(ByVal inStatusBar As Boolean) As ToolStripItem
            Dim view As ToolStripItem = MyBase.CreateView(inStatusBar)
            If ItemShortcut IsNot Nothing AndAlso TypeOf view Is ToolStripMenuItem Then
                CType(view, ToolStripMenuItem).ShortcutKeys = ItemShortcut.Key
            End If
            Return view
        End Function
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        Public Property TextAlignment() As StringAlignment
    End Class

    Public Class BarEditItem
        Inherits BarItem

        Public Property AutoFillWidth() As Boolean
        Public Property EditValue() As Object
    End Class

    ''' <summary>
    ''' An item holding links to other items.
    ''' </summary>
    Public Class BarCustomContainerItem
        Inherits BarItem

        Private ReadOnly _links As New LinksInfo()

        Public Sub New()
            _links.Changed = AddressOf OnLinksChanged
        End Sub

        Public ReadOnly Property ItemLinks() As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Public ReadOnly Property LinksPersistInfo() As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Public Sub AddItem(ByVal item As BarItem)
            _links.Add(New LinkPersistInfo(item))
        End Sub

        Protected Overridable Sub OnLinksChanged()
        End Sub
    End Class

    ''' <summary>
    ''' A menu: its view opens a drop-down of its links.
    ''' </summary>
    Public Class BarSubItem
        Inherits BarCustomContainerItem

        Private ReadOnly _refills As New List(Of Action)

        Public Property MergeType() As BarMenuMerge

        Friend Overrides Sub AddViews(ByVal items As ToolStripItemCollection, ByVal host As Action, ByVal inStatusBar As Boolean)
            MyBase.AddViews(items, host, False)
            Dim view As ToolStripMenuItem = CType(Views(Views.Count - 1), ToolStripMenuItem)
            Dim refill As Action = Nothing
            refill = Sub()
                         view.DropDownItems.Clear()
                         ItemLinks.Fill(view.DropDownItems, refill, False)
                     End Sub
            _refills.Add(refill)
            refill()
        End Sub

        Protected Overrides Sub OnLinksChanged()
            For Each refill As Action In _refills.ToArray()
                refill()
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Shows its links in place in the menu that holds it.
    ''' </summary>
    Public Class BarLinkContainerItem
        Inherits BarCustomContainerItem

        Private ReadOnly _hosts As New List(Of Action)

        Friend Overrides Sub AddViews(ByVal items As ToolStripItemCollection, ByVal host As Action, ByVal inStatusBar As Boolean)
            If Not _hosts.Contains(host) Then _hosts.Add(host)
            ItemLinks.Fill(items, host, inStatusBar)
        End Sub

        Protected Overrides Sub OnLinksChanged()
            For Each host As Action In _hosts.ToArray()
                host()
            Next
        End Sub
    End Class

    Public Class BarOptions
        Public Property MultiLine() As Boolean
        Public Property UseWholeRow() As Boolean
        Public Property AllowQuickCustomization() As Boolean
        Public Property DrawDragBorder() As Boolean
    End Class

    Public Class Bar
        Private ReadOnly _links As New LinksInfo()
        Friend Strip As ToolStrip

        Public Sub New()
            _links.Changed = AddressOf Refill
        End Sub

        Public Property BarName() As String
        Public Property DockCol() As Integer
        Public Property DockRow() As Integer
        Public Property DockStyle() As BarDockStyle
        Public Property CanDockStyle() As BarCanDockStyle
        Public Property Text() As String
        Public ReadOnly Property OptionsBar() As New BarOptions

        Public ReadOnly Property LinksPersistInfo() As LinksInfo
            Get
                Return _links
            End Get
        End Property

        Friend Sub Refill()
            If Strip Is Nothing Then Return
            Strip.Items.Clear()
            _links.Fill(Strip.Items, AddressOf Refill, TypeOf Strip Is StatusStrip)
        End Sub
    End Class

    ''' <summary>
    ''' The edge of a form where a bar is shown.
    ''' </summary>
    Public Class BarDockControl
        Inherits Panel
    End Class

    ''' <summary>
    ''' Shows its bars on its form when its initialisation ends: the status bar as a StatusStrip in
    ''' the bottom dock control, the others as a MenuStrip in the top one.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            Items = New BarItems(Me)
        End Sub

        Public ReadOnly Property Bars() As New List(Of Bar)
        Public ReadOnly Property DockControls() As New List(Of BarDockControl)
        Public ReadOnly Property Items() As BarItems
        Public ReadOnly Property RepositoryItems() As New List(Of RepositoryItem)
        Public Property DockManager() As Docking.DockManager
        Public Property Form() As Control
        Public Property MainMenu() As Bar
        Public Property StatusBar() As Bar
        Public Property MaxItemId() As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each bar As Bar In Bars
                Dim side As DockStyle = If(bar.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top)
                If bar Is StatusBar Then bar.Strip = New StatusStrip() Else bar.Strip = New MenuStrip()
                bar.Strip.Dock = DockStyle.Fill
                bar.Refill()
                Dim dock As BarDockControl = DockControls.Find(Function(d) d.Dock = side)
                dock.Controls.Add(bar.Strip)
                dock.Height = Math.Max(dock.Height, bar.Strip.PreferredSize.Height)
            Next
        End Sub

        ''' <summary>
        ''' Closes every open menu of the bars.
        ''' </summary>
        Public Sub CloseMenus()
            For Each bar As Bar In Bars
                If bar.Strip Is Nothing Then Continue For
                For Each item As ToolStripItem In bar.Strip.Items
                    If TypeOf item Is ToolStripDropDownItem Then CType(item, ToolStripDropDownItem).HideDropDown()
                Next
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Holds the designer's popup-menu settings; nothing here opens it.
    ''' </summary>
    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Name() As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
