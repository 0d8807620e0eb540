' Stand-in for the DevExpress WinForms editors (DevExpress.XtraEditors and its Controls and
' Repository namespaces, DevExpress.Utils), which no package registry serves. Each editor is the
' Windows Forms control that does its work; only the members this program calls or its
' designers set are here.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    ''' <summary>
    ''' Mono fires a shortcut on the first enabled menu item of the program that has it and shares
    ''' the key's top-level window, which is the MDI parent for every MDI child; so the tabbed MDI
    ''' manager keeps the shortcut items of all but the active MDI child disabled.
    ''' </summary>
    Public Class XtraForm
        Inherits Form

        Private ReadOnly _disabled As New List(Of ToolStripMenuItem)

        Friend Sub EnableShortcuts(ByVal enable As Boolean)
            If enable Then
                _disabled.ForEach(Sub(item) item.Enabled = True)
                _disabled.Clear()
            Else
                _disabled.AddRange(MenuItems(Me).Where(Function(item) item.ShortcutKeys <> Keys.None AndAlso item.Enabled))
                _disabled.ForEach(Sub(item) item.Enabled = False)
            End If
        End Sub

        ''' <summary>
        ''' The menu items of the tool strips among control and its children.
        ''' </summary>
        Private Shared Function MenuItems(ByVal control As Control) As IEnumerable(Of ToolStripMenuItem)
            Dim items As IEnumerable(Of ToolStripMenuItem) = If(TypeOf control Is ToolStrip, MenuItems(CType(control, ToolStrip).Items), {})
            Return items.Concat(control.Controls.Cast(Of Control)().SelectMany(AddressOf MenuItems))
        End Function

        Private Shared Function MenuItems(ByVal items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
            Return items.OfType(Of ToolStripMenuItem)().SelectMany(Function(item) If(item.HasDropDownItems, MenuItems(item.DropDownItems), {}).Concat({item}))
        End Function
    End Class

    Public Class SimpleButton
        Inherits Button
    End Class

    Public Class LabelControl
        Inherits Label
    End Class

    Public Class TextEdit
        Inherits TextBox

        Public ReadOnly Property Properties() As New RepositoryItem
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _properties As New RepositoryItemCheckEdit(Me)

        Public ReadOnly Property Properties() As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A number box; Properties.MaxValue is its highest value.
    ''' </summary>
    Public Class SpinEdit
        Inherits NumericUpDown

        Private ReadOnly _properties As New RepositoryItemSpinEdit(Me)

        Public ReadOnly Property Properties() As RepositoryItemSpinEdit
            Get
                Return _properties
            End Get
        End Property

        Public Property EditValue() As Object
            Get
                Return Value
            End Get
            Set(ByVal value As Object)
                Me.Value = Convert.ToDecimal(value)
            End Set
        End Property
    End Class

    Public Class LookUpEdit
        Inherits ComboBox

        Public ReadOnly Property Properties() As New RepositoryItemButtonEdit
    End Class

    Public NotInheritable Class XtraMessageBox
        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function

        Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class

    ''' <summary>
    ''' A split container: Horizontal False stacks Panel1 above Panel2, and SplitterPosition is
    ''' where the splitter stands; Panel1 keeps its size when the container is resized.
    ''' </summary>
    Public Class SplitContainerControl
        Inherits SplitContainer

        Public Sub New()
            FixedPanel = FixedPanel.Panel1
        End Sub

        Public Property Horizontal() As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(ByVal value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
            End Set
        End Property

        Public Property SplitterPosition() As Integer
            Get
                Return SplitterDistance
            End Get
            Set(ByVal value As Integer)
                SplitterDistance = value
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum BorderStyles
        [Default]
        Office2003
    End Enum

    Public Class EditorButton
        Public Sub New()
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind() As ButtonPredefines
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' An editor's settings; they take BeginInit and EndInit from the designers.
    ''' </summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItem

        Public ReadOnly Property Buttons() As New List(Of Controls.EditorButton)
    End Class

    Public Class MaskProperties
        Public Property EditMask() As String
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Private ReadOnly _owner As SpinEdit

        Friend Sub New(ByVal owner As SpinEdit)
            _owner = owner
        End Sub

        Public ReadOnly Property Mask() As New MaskProperties
        Public Property NullText() As String

        Public Property MaxValue() As Decimal
            Get
                Return _owner.Maximum
            End Get
            Set(ByVal value As Decimal)
                _owner.Maximum = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Settings of a check box; on a CheckEdit, Caption is the box's text.
    ''' </summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private ReadOnly _owner As CheckEdit
        Private _caption As String = ""

        Public Sub New()
        End Sub

        Friend Sub New(ByVal owner As CheckEdit)
            _owner = owner
        End Sub

        Public Property GlyphAlignment() As Utils.HorzAlignment

        Public Property Caption() As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                If _owner IsNot Nothing Then _owner.Text = value
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Far
    End Enum

    Public Class ImageCollectionStreamer
    End Class

    ''' <summary>
    ''' Holds the designer's image settings; nothing here draws its images.
    ''' </summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property ImageSize() As Size
        Public Property ImageStream() As ImageCollectionStreamer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor() As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor() As Color
        Public ReadOnly Property Options() As New AppearanceOptions
    End Class
End Namespace
