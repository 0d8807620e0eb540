Namespace SMCreator
''' <summary>
''' Splash form that shows the application's version when it loads.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reads the running application's assembly version at load time and shows it as "Version "
        ' followed by its dotted numbers.
        Version.Text = System.String.Format("Version {0}", My.Application.Info.Version.ToString)
    End Sub

    Private Sub LogoPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoPictureBox.Click

    End Sub
End Class
End Namespace
