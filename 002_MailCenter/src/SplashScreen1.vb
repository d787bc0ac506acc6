Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An empty assembly title falls back to a fixed name.
        ApplicationTitle.Text = If(My.Application.Info.Title <> "", My.Application.Info.Title, "ZENMEZO MailCenter")
        Version.Text = "Version " & My.Application.Info.Version.ToString
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
