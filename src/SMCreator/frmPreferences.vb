Namespace SMCreator
Public Class frmPreferences

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        SavePreferences()
        Me.Close()
    End Sub

    Private Sub SavePreferences()
        Bootstrap.AppConfig.Settings.extensions = ExtensionsBox.Text
        Bootstrap.AppConfig.Settings.ShowLineNumbers = LineNumbersCheck.Checked
        ' The spin editor's n0 mask and MaxValue of 20 keep this a whole number no higher than 20.
        Bootstrap.AppConfig.Settings.MaxMRU = CInt(MruSpin.Text)
        Bootstrap.AppConfig.Settings.Save()
    End Sub

    Private Sub LoadPreferences()

        ExtensionsBox.Text = Bootstrap.AppConfig.Settings.extensions
        LineNumbersCheck.Checked = Bootstrap.AppConfig.Settings.ShowLineNumbers
        MruSpin.Text = CStr(Bootstrap.AppConfig.Settings.MaxMRU)
    End Sub

    Private Sub frmPreferences_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' KeyPreview is on, so Escape reaches here even while an editor has focus; closing
                ' skips SavePreferences.
                Me.Close()
        End Select
    End Sub

    Private Sub frmPreferences_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadPreferences()
    End Sub
End Class
End Namespace
