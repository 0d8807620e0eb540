' A preferences dialog that fills its controls from the application settings when the form loads,
' and writes them back and saves them when OK is clicked. Escape closes the dialog without saving.
Namespace SMCreator
Public Class frmPreferences

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        SavePreferences()
        Me.Close()
    End Sub

    Private Sub SavePreferences()
        My.Settings.extensions = ExtensionsBox.Text
        My.Settings.ShowLineNumbers = LineNumbersCheck.Checked
        ' CInt rounds fractional text to even, so "2.5" becomes 2.
        My.Settings.MaxMRU = CInt(MruSpin.Text)
        ' Without Save, the assigned values last only for the current run.
        My.Settings.Save()
    End Sub

    Private Sub LoadPreferences()

        ExtensionsBox.Text = My.Settings.extensions
        LineNumbersCheck.Checked = My.Settings.ShowLineNumbers
        MruSpin.Text = CStr(My.Settings.MaxMRU)
    End Sub

    Private Sub frmPreferences_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' SavePreferences is skipped here, so edits are discarded.
                Me.Close()
        End Select
    End Sub

    Private Sub frmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadPreferences()
    End Sub
End Class
End Namespace
