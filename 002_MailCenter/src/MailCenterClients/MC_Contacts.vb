' Plain holder for one ContactBook record, filled by MailCenterDS.GetClientByID and read by
' AddNewClients.
Namespace MailCenterClients
Public Class MC_Contacts

    Public Property ID As Object
    Public Property Name As Object
    Public Property EmailAddress As Object
    Public Property Street As Object
    Public Property City As Object
    Public Property Province As Object
    Public Property Country As Object

End Class
End Namespace
