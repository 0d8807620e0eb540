' A modal dialog for picking one column name: the constructor binds the given names to cbo1, Add
' closes a ShowDialog-shown form with OK and Cancel closes it with Cancel, after which the caller
' reads SelectedColumn.
Namespace SMCreator
Public Class NewColumn
    Public Sub New(ByVal Columns() As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FillCombo(Columns)
        ' Add starts disabled when the array is empty, because nothing is selected then.
        ButtonAdd.Enabled = Not cbo1.SelectedItem Is Nothing
    End Sub

    Public ReadOnly Property SelectedColumn() As String
        Get
            Return cbo1.SelectedItem.ToString
        End Get
    End Property

    Private Sub buttonAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonAdd.Click
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub FillCombo(ByVal Columns() As String)
        cbo1.DataSource = Columns
    End Sub
    Private Sub buttonCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub NewColumn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
End Namespace
