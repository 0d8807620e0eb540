' Stand-in for the DevExpress tabbed MDI manager (DevExpress.XtraTabbedMdi, DevExpress.XtraTab),
' which no package registry serves. It shows a TabControl strip above its MdiParent's MDI area,
' one tab per MDI child; only the members this program calls or its designers set are here.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraTab

    Public Enum TabOrientation
        [Default]
        Horizontal
    End Enum
End Namespace

Namespace DevExpress.XtraTabbedMdi

    ''' <summary>
    ''' The tab of one MDI child.
    ''' </summary>
    Public Class XtraMdiTabPage
        Inherits TabPage

        Friend Sub New(ByVal child As Form)
            MyBase.New(child.Text)
            MdiChild = child
        End Sub

        Public ReadOnly Property MdiChild() As Form
    End Class

    ''' <summary>
    ''' Keeps one tab per MDI child of MdiParent: choosing a tab activates its child, activating a
    ''' child selects its tab and leaves only its shortcuts enabled, and a closed child's tab goes.
    ''' </summary>
    Public Class XtraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Private WithEvents _tabs As New TabControl With {.Dock = DockStyle.Top, .Height = 22, .Visible = False}
        Private WithEvents _parent As Form

        Public Event SelectedPageChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Appearance() As New AppearanceObject
        Public Property BorderStylePage() As BorderStyles
        Public Property HeaderOrientation() As XtraTab.TabOrientation

        Public Property MdiParent() As Form
            Get
                Return _parent
            End Get
            Set(ByVal value As Form)
                _parent = value
                value.Controls.Add(_tabs)
            End Set
        End Property

        ''' <summary>
        ''' The active child's tab.
        ''' </summary>
        Public ReadOnly Property SelectedPage() As XtraMdiTabPage
            Get
                Sync()
                Return CType(_tabs.SelectedTab, XtraMdiTabPage)
            End Get
        End Property

        Private Function PageOf(ByVal child As Form) As XtraMdiTabPage
            For Each page As XtraMdiTabPage In _tabs.TabPages
                If page.MdiChild Is child Then Return page
            Next
            Return Nothing
        End Function

        Private Sub Sync()
            For Each child As Form In _parent.MdiChildren
                If child.Visible AndAlso PageOf(child) Is Nothing Then
                    _tabs.TabPages.Add(New XtraMdiTabPage(child))
                    AddHandler child.FormClosed, AddressOf Child_FormClosed
                End If
            Next
            _tabs.Visible = _tabs.TabPages.Count > 0
            Dim active As XtraMdiTabPage = PageOf(_parent.ActiveMdiChild)
            If active IsNot Nothing AndAlso _tabs.SelectedTab IsNot active Then _tabs.SelectedTab = active
        End Sub

        Private Sub Child_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
            _tabs.TabPages.Remove(PageOf(CType(sender, Form)))
            _tabs.Visible = _tabs.TabPages.Count > 0
            ' Under Mono, closing the active child leaves the shortcuts of the child taking its place
            ' disabled, so the child of the tab now selected gets them back here.
            TryCast(CType(_tabs.SelectedTab, XtraMdiTabPage)?.MdiChild, XtraEditors.XtraForm)?.EnableShortcuts(True)
        End Sub

        Private Sub Parent_MdiChildActivate(ByVal sender As Object, ByVal e As EventArgs) Handles _parent.MdiChildActivate
            Sync()
            For Each child As XtraEditors.XtraForm In _parent.MdiChildren.OfType(Of XtraEditors.XtraForm)()
                child.EnableShortcuts(child Is _parent.ActiveMdiChild)
            Next
        End Sub

        Private Sub Tabs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _tabs.SelectedIndexChanged
            Dim page As XtraMdiTabPage = CType(_tabs.SelectedTab, XtraMdiTabPage)
            If page IsNot Nothing AndAlso page.MdiChild IsNot _parent.ActiveMdiChild Then page.MdiChild.Activate()
            RaiseEvent SelectedPageChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
