' Stand-in for the licence registration service (MailCenterRegServiceSoap, MailCenterRegService.asmx).
' No licence key is on sale here, so GetRegNumber refuses every key: its answer holds a space, which
' LicenceKeyDialog shows as a refusal, and the copy stays a trial.
Module LicenceService
    Function [Call](ByVal op As String, ByVal args As Dictionary(Of String, XmlElement)) As Object
        If op <> "GetRegNumber" Then Throw New NotSupportedException(op)
        Return "invalid key"
    End Function
End Module
