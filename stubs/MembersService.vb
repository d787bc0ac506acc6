' Stand-in for the members sign-in service (McMembersSoap, mcmembers.asmx): AddNewMember stores a
' member, UserExist and EmailExist look names and addresses up, LoginValidate checks a name and its
' password, GetMember gives the stored member back. Members are kept in the stub's data file.
Module MembersService
    Function [Call](ByVal op As String, ByVal args As Dictionary(Of String, XmlElement)) As Object
        Select Case op
            Case "AddNewMember"
                Dim member = args("MCUser")
                Dim name = Field(member, "nameField"), email = Field(member, "emailAdressField")
                If name = "" OrElse Field(member, "passwordField") = "" Then Return "name and password are needed"
                If Find("Name", name) IsNot Nothing OrElse Find("EmailAddress", email) IsNot Nothing Then Return "member already registered"
                Store.Tables("Members").Rows.Add(name, Field(member, "passwordField"), email, member.OuterXml)
                Save()
                Return "ok"
            Case "UserExist"
                Return Find("Name", args("uname").InnerText) IsNot Nothing
            Case "EmailExist"
                Return Find("EmailAddress", args("emailadd").InnerText) IsNot Nothing
            Case "LoginValidate"
                Dim row = Find("Name", args("uname").InnerText)
                Return row IsNot Nothing AndAlso CStr(row("Password")) = args("upass").InnerText
            Case "GetMember"
                Dim row = Find("Name", args("uname").InnerText)
                If row Is Nothing Then Return Nothing
                Dim doc As New XmlDocument
                doc.LoadXml(CStr(row("Member")))
                Return doc.DocumentElement
        End Select
        Throw New NotSupportedException(op)
    End Function

    ''' <summary>A member field as the client's data contract names it (the class's fields).</summary>
    Function Field(ByVal member As XmlElement, ByVal name As String) As String
        For Each child As XmlNode In member.ChildNodes
            If child.LocalName = name Then Return child.InnerText
        Next
        Return ""
    End Function

    ''' <summary>The stored member whose column equals the value, names and addresses compared without case.</summary>
    Function Find(ByVal column As String, ByVal value As String) As DataRow
        For Each row As DataRow In Store.Tables("Members").Rows
            If String.Equals(CStr(row(column)), value, StringComparison.OrdinalIgnoreCase) Then Return row
        Next
        Return Nothing
    End Function
End Module
