' Handles application-level events. Network changes swap the MailCenter status icon and text.
' Startup seeds a registration number if none exists, runs the setup dialogs on first run, and
' fills in a default host URL and user name. It then opens the first command-line file in
' mailallclients or MailCenter, depending on its extension. Later launches pass their arguments to
' this instance through StartupNextInstance.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged
            If e.IsNetworkAvailable = True Then
                MailCenter.ConnectStatus.Image = My.Resources.connect
                MailCenter.ConnectStatus.Text = "Connect"
            Else
                MailCenter.ConnectStatus.Image = My.Resources.disconnect
                MailCenter.ConnectStatus.Text = "Disconnect"
            End If
        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                Dim mcReg = New zenroRioReg
                If String.IsNullOrEmpty(mcReg.RegNum) Then
                    ' Built from the last two digits of the year, then month, day and day of year,
                    ' joined by dashes without zero padding.
                    Dim regnum = Right(Today.Year, 2) & "-" & Today.Month & "-" & Today.Day & "-" & Today.DayOfYear
                    mcReg.RegNum = "ZENRORIO-169247358-" & regnum
                End If
            Catch ex As Exception
                ' A registration failure is only reported; startup still goes on to the
                ' configuration steps.
                MsgBox(ex.Message, , "Zenmezo MailCenter Setup Registration")
            End Try

            Dim init_conf = New ZENRORIO_Config
            Dim uname As String()

            ' An empty Installed value marks a first run. The dialog results are ignored, and
            ' Installed is set afterwards so later checks of it find it filled.
            If String.IsNullOrEmpty(init_conf.Installed) Then
                Dim licencedlg = LicenceKeyDialog.ShowDialog
                Dim registerdlg = RegisterMailCenter.ShowDialog
                Dim cspanel = OptionsPanelDialog.ShowDialog
                init_conf.Installed = "1"
                init_conf.InstallDate = Today() & " " & TimeOfDay()
            End If

            If System.String.IsNullOrEmpty(init_conf.MailHostUrl) Then init_conf.MailHostUrl = "http://mailcenter.example/"

            If System.String.IsNullOrEmpty(init_conf.UserName) Then
                uname = My.User.Name.Split("\"c)
                Array.Reverse(uname)
                init_conf.UserName = uname(0)
            End If

            For Each arg In e.CommandLine
                Dim ext = System.IO.Path.GetExtension(arg)
                If LCase(ext) = ".mcf" Or LCase(ext) = ".htm" Then
                    mailallclients.Show()
                    mailallclients.MailFileName = arg
                    mailallclients.PopulateMail()
                Else
                    MailCenter.Show()
                    MailCenter.csfilename = arg
                    MailCenter.XOpenMailFile()
                End If
                ' Only the first argument is ever handled.
                Exit For
            Next

        End Sub

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            e.BringToForeground = True

            For Each arg In e.CommandLine
                Dim ext = System.IO.Path.GetExtension(arg)
                If LCase(ext) = ".mcf" Or LCase(ext) = ".htm" Then
                    mailallclients.MailFileName = arg
                    mailallclients.PopulateMail()
                    mailallclients.Show()
                    Exit For
                ElseIf ext.ToLower = ".raw" Then
                    MailCenter.csfilename = arg
                    MailCenter.XOpenMailFile()
                    MailCenter.Show()
                    Exit For
                End If
            Next
        End Sub
    End Class
End Namespace
