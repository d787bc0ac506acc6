' Mail settings dialog: on load it fills the address, password and server boxes from a btmail
' object. OK copies them back to a new btmail and closes with DialogResult.OK only if all three
' are non-empty; Cancel closes with DialogResult.Cancel.
Imports System.Windows.Forms

Public Class mc_ConfigPanel

    Private Sub mc_ConfigPanel_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim objMailClient As New btmail

        emladd.Text = objMailClient.UserName
        passwrd.Text = objMailClient.Password
        mailserver.Text = objMailClient.SMTPServer

    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        ' When the form is invalid, nothing happens: the dialog stays open and shows no message.
        If isValidForm() Then

            Dim objMailClient As New btmail

            objMailClient.UserName = emladd.Text
            objMailClient.Password = passwrd.Text
            objMailClient.SMTPServer = mailserver.Text

            Me.DialogResult = DialogResult.OK

            Me.Close()
        End If

    End Sub

    Public Function isValidForm() As Boolean

        ' Starts true and any empty box sets it false, so only three filled boxes pass; whitespace
        ' counts as filled.
        isValidForm = True

        If emladd.Text = "" Then
            isValidForm = False
        End If

        If passwrd.Text = "" Then
            isValidForm = False
        End If

        If mailserver.Text = "" Then
            isValidForm = False
        End If

    End Function


    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
