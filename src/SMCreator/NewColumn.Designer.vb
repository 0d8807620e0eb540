Namespace SMCreator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewColumn
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButtonAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.ButtonCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.PromptLabel = New DevExpress.XtraEditors.LabelControl()
        Me.cbo1 = New System.Windows.Forms.ComboBox()
        Me.ColumnLookUpEdit = New DevExpress.XtraEditors.LookUpEdit()
        CType(Me.ColumnLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Location = New System.Drawing.Point(86, 38)
        Me.ButtonAdd.Name = "buttonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(75, 23)
        Me.ButtonAdd.TabIndex = 0
        Me.ButtonAdd.Text = "OK"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(167, 38)
        Me.ButtonCancel.Name = "buttonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 1
        Me.ButtonCancel.Text = "Cancel"
        '
        'PromptLabel
        '
        Me.PromptLabel.Location = New System.Drawing.Point(3, 8)
        Me.PromptLabel.Name = "LabelControl1"
        Me.PromptLabel.Size = New System.Drawing.Size(74, 13)
        Me.PromptLabel.TabIndex = 3
        Me.PromptLabel.Text = "Select Column:"
        '
        'cbo1
        '
        Me.cbo1.FormattingEnabled = True
        Me.cbo1.Location = New System.Drawing.Point(83, 4)
        Me.cbo1.Name = "cbo1"
        Me.cbo1.Size = New System.Drawing.Size(157, 21)
        Me.cbo1.TabIndex = 6
        '
        'ColumnLookUpEdit
        '
        Me.ColumnLookUpEdit.Location = New System.Drawing.Point(453, 1)
        Me.ColumnLookUpEdit.Name = "combobox1"
        Me.ColumnLookUpEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ColumnLookUpEdit.Size = New System.Drawing.Size(159, 20)
        Me.ColumnLookUpEdit.TabIndex = 7
        '
        'NewColumn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 72)
        Me.Controls.Add(Me.ColumnLookUpEdit)
        Me.Controls.Add(Me.cbo1)
        Me.Controls.Add(Me.PromptLabel)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonAdd)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewColumn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Column"
        CType(Me.ColumnLookUpEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ButtonCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PromptLabel As DevExpress.XtraEditors.LabelControl
    Private WithEvents cbo1 As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnLookUpEdit As DevExpress.XtraEditors.LookUpEdit
End Class
End Namespace
