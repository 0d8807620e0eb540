Namespace SMCreator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreferences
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreferences))
        Me.ExtensionsLabel = New DevExpress.XtraEditors.LabelControl
        Me.ExtensionsBox = New DevExpress.XtraEditors.TextEdit
        Me.OkButton = New DevExpress.XtraEditors.SimpleButton
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton
        Me.LineNumbersCheck = New DevExpress.XtraEditors.CheckEdit
        Me.MruLabel = New DevExpress.XtraEditors.LabelControl
        Me.MruSpin = New DevExpress.XtraEditors.SpinEdit
        CType(Me.ExtensionsBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LineNumbersCheck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MruSpin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExtensionsLabel
        '
        Me.ExtensionsLabel.Location = New System.Drawing.Point(3, 15)
        Me.ExtensionsLabel.Name = "LabelControl1"
        Me.ExtensionsLabel.Size = New System.Drawing.Size(151, 13)
        Me.ExtensionsLabel.TabIndex = 0
        Me.ExtensionsLabel.Text = "Active file extensions in open :"
        '
        'ExtensionsBox
        '
        Me.ExtensionsBox.Location = New System.Drawing.Point(165, 11)
        Me.ExtensionsBox.Name = "txtExtensions"
        Me.ExtensionsBox.Size = New System.Drawing.Size(213, 20)
        Me.ExtensionsBox.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(302, 90)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Text = "OK"
        '
        'CancelBtn
        '
        Me.CancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Location = New System.Drawing.Point(221, 90)
        Me.CancelBtn.Name = "btnCancel"
        Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
        Me.CancelBtn.TabIndex = 3
        Me.CancelBtn.Text = "Cancel"
        '
        'LineNumbersCheck
        '
        Me.LineNumbersCheck.Location = New System.Drawing.Point(163, 63)
        Me.LineNumbersCheck.Name = "chkLineNumbers"
        Me.LineNumbersCheck.Properties.Caption = "Show Line Numbers"
        Me.LineNumbersCheck.Size = New System.Drawing.Size(122, 19)
        Me.LineNumbersCheck.TabIndex = 4
        '
        'MruLabel
        '
        Me.MruLabel.Location = New System.Drawing.Point(2, 41)
        Me.MruLabel.Name = "LabelControl2"
        Me.MruLabel.Size = New System.Drawing.Size(152, 13)
        Me.MruLabel.TabIndex = 5
        Me.MruLabel.Text = "Max count of items in MRU :"
        '
        'MruSpin
        '
        Me.MruSpin.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MruSpin.Location = New System.Drawing.Point(165, 37)
        Me.MruSpin.Name = "spinMRU"
        Me.MruSpin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.MruSpin.Properties.Mask.EditMask = "n0"
        Me.MruSpin.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.MruSpin.Properties.NullText = "0"
        Me.MruSpin.Size = New System.Drawing.Size(40, 20)
        Me.MruSpin.TabIndex = 7
        '
        'frmPreferences
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.ClientSize = New System.Drawing.Size(381, 115)
        Me.Controls.Add(Me.MruSpin)
        Me.Controls.Add(Me.MruLabel)
        Me.Controls.Add(Me.LineNumbersCheck)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.ExtensionsBox)
        Me.Controls.Add(Me.ExtensionsLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmPreferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPreferences"
        CType(Me.ExtensionsBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LineNumbersCheck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MruSpin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ExtensionsLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ExtensionsBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OkButton As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LineNumbersCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents MruLabel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents MruSpin As DevExpress.XtraEditors.SpinEdit
End Class
End Namespace
