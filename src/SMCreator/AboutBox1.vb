Namespace SMCreator
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = System.String.Format("About {0}", My.Application.Info.Title)
        TitleLabel.Text = My.Application.Info.Title
        ' Version.ToString joins the parts with dots, as in 1.2.0.0.
        VersionLabel.Text = System.String.Format("Version {0}", My.Application.Info.Version.ToString)
        CopyrightLabel.Text = My.Application.Info.Copyright
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
End Namespace
