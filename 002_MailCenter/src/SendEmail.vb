Imports System.Net.Mail

''' <summary>
''' Sends one message through the SMTP host and port of the chosen account, signed in with its address and password.
''' </summary>
Public Class SendEmail
    Public Property smtpMailHost As MailCenterSettings.mcSMTPHost

    Public Sub SendMessage(ByVal message As MailMessage)
        Using client As New SmtpClient(smtpMailHost.SMTP_Server, smtpMailHost.Port)
            client.Credentials = New System.Net.NetworkCredential(smtpMailHost.EmailAddress, smtpMailHost.Password)
            client.Send(message)
        End Using
    End Sub
End Class
