''' <summary>
''' Takes one contact and stores it in the contact book.
''' </summary>
Public Class ContactBookForm

    ''' <summary>
    ''' The text box values go into the contact as typed, with no trimming or checks here.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim contact As New MailCenterClients.MC_Contacts
        contact.Name = ContactNameTextBox.Text
        contact.EmailAddress = EmailAddressTextBox.Text
        contact.Street = StreetTextBox.Text
        contact.City = CityTextBox.Text
        contact.Province = ProvinceTextBox.Text
        contact.Country = CountryTextBox.Text
        ' Only the exact reply "ok" counts as saved. Any other reply is shown as the error, and
        ' the dialog stays open with the entries kept.
        Dim result As String = New MailCenterClients.MailCenterDS().AddNewClients(contact)
        If result = "ok" Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox(result, MsgBoxStyle.Exclamation, "Contact Book")
        End If
    End Sub

End Class
