' Stand-in for the DevExpress WinForms docking panels (DevExpress.XtraBars.Docking), which no
' package registry serves. A DockPanel is a Panel docked by its DockingStyle, with its Text as a
' caption above the ControlContainer that fills it; only the members this program calls or its
' designers set are here.
Imports System.ComponentModel

Namespace DevExpress.XtraBars.Docking

    Public Enum DockingStyle
        Float
        Top
        Bottom
        Left
        Right
        Fill
    End Enum

    ''' <summary>
    ''' Only two values exist here; DevExpress also has AutoHide, which collapses a panel to a tab
    ''' at its edge.
    ''' </summary>
    Public Enum DockVisibility
        Visible
        Hidden
    End Enum

    Public Class ControlContainer
        Inherits Panel
    End Class

    Public Class DockPanel
        Inherits Panel

        Private ReadOnly _caption As New Label With {.Dock = DockStyle.Top, .Height = 20, .TextAlign = ContentAlignment.MiddleLeft}
        Private _dock As DockingStyle = DockingStyle.Float

        Public Sub New()
            Controls.Add(_caption)
        End Sub

        Public Property ID() As Guid
        Public Property OriginalSize() As Size
        Public Property SavedDock() As DockingStyle
        Public Property SavedIndex() As Integer

        Public Shadows Property Dock() As DockingStyle
            Get
                Return _dock
            End Get
            Set(ByVal value As DockingStyle)
                _dock = value
                ' Float gives DockStyle.None here, so the panel stays inside its parent;
                ' DevExpress moves a floating panel into a floating window of its own.
                Dim sides As DockStyle() = {DockStyle.None, DockStyle.Top, DockStyle.Bottom, DockStyle.Left, DockStyle.Right, DockStyle.Fill}
                MyBase.Dock = sides(value)
            End Set
        End Property

        Public Property Visibility() As DockVisibility
            Get
                Return If(Visible, DockVisibility.Visible, DockVisibility.Hidden)
            End Get
            Set(ByVal value As DockVisibility)
                Visible = value <> DockVisibility.Hidden
            End Set
        End Property

        Public Overrides Property Text() As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                _caption.Text = value
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If TypeOf e.Control Is ControlContainer Then
                e.Control.Dock = DockStyle.Fill
                e.Control.BringToFront()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Holds the panels the designer hands it.
    ''' </summary>
    Public Class DockManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Form() As ContainerControl
        Public Property MenuManager() As BarManager
        Public ReadOnly Property HiddenPanels() As New List(Of DockPanel)
        Public ReadOnly Property RootPanels() As New List(Of DockPanel)
        Public ReadOnly Property TopZIndexControls() As New List(Of String)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
