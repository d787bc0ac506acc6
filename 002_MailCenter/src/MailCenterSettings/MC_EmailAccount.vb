Namespace MailCenterSettings
''' <summary>
''' Subset of an account as returned by mcSMTP_Acc.
''' </summary>
Public Class mcSMTPHost
    Public Property EmailAddress As String
    Public Property SMTP_Server As String
    Public Property Password As String
    Public Property Port As String
End Class
''' <summary>
''' Mirrors one MailServersDT row: ID is column 0, and the other properties map to columns 1 to 6.
''' </summary>
Public Class mcAccounts
    Public Property ID As Integer
    Public Property SendName As String
    Public Property SendEmail As String
    Public Property LoginID As String
    Public Property Password As String
    Public Property SMTP_Server As String
    Public Property Port As String
End Class

Module MC_EmailAccount
    ''' <summary>
    ''' Typed Object so it can hold either the DataTable from MailServersDT or an array given
    ''' through the MailServers setter. mcSMTP_Acc replaces it with a fresh table before every use.
    ''' </summary>
    Private EmailAccnts As Object = MailServersDT()

    ''' <summary>
    ''' For backward compatibility - not recommended to use
    ''' </summary>
    Public Property MailServers() As String(,)
        Get
            Return EmailAccnts
        End Get
        Set(ByVal value As String(,))
            EmailAccnts = value
        End Set
    End Property

    ''' <summary>
    ''' Get email account infomation from mailserver file 
    ''' </summary>
    ''' <param name="acc">Email account depending on which type application: Marketing = 1, Billing = 2, None Reply = 3</param>
    ''' <returns>Mail account informations</returns>
    ''' <remarks>Highly recommended to use method: getMailServer</remarks>
    Public Function mcSMTP_Acc(acc As Integer) As mcSMTPHost
        ' acc is a zero-based row position, not an account ID, so acc = 1 reads the second line of
        ' MailServer.ini. A position past the last row throws. EmailAddress is taken from column 3
        ' (LoginName), not column 1.
        Dim mailaccount As New mcSMTPHost
        ' Read again, so an account added in Options since the start is found.
        EmailAccnts = MailServersDT()
        mailaccount.EmailAddress = EmailAccnts.Rows(acc)(3)
        mailaccount.Password = EmailAccnts.Rows(acc)(4)
        mailaccount.SMTP_Server = EmailAccnts.Rows(acc)(5)
        mailaccount.Port = EmailAccnts.Rows(acc)(6)
        Return mailaccount
    End Function

    ''' <summary>
    ''' Looks up the row by its primary-key ID. If no row matches, it returns a new mcAccounts with
    ''' ID 0 and every string Nothing rather than Nothing.
    ''' </summary>
    Public Function getMailServer(accountID As Integer) As mcAccounts
        Dim mailaccount As New mcAccounts
        Dim accountsDT As DataTable = MailServersDT()
        Dim myAccount As DataRow = accountsDT.Rows.Find(accountID)

        If myAccount IsNot Nothing Then
            mailaccount.ID = myAccount(0)
            mailaccount.SendEmail = myAccount(1)
            mailaccount.SendName = myAccount(2)
            mailaccount.LoginID = myAccount(3)
            mailaccount.Password = myAccount(4)
            mailaccount.SMTP_Server = myAccount(5)
            mailaccount.Port = myAccount(6)
        End If

        Return mailaccount
    End Function

    ''' <summary>
    ''' Rebuilds the schema on every call. ID is a unique, auto-incrementing Int32 primary key,
    ''' followed by six text columns in file order. The table is then filled from MailServer.ini,
    ''' one line per row.
    ''' </summary>
    Public Function MailServersDT() As DataTable
        Dim accountsDT As New DataTable("EmailAccounts")
        Dim idColumn As DataColumn = New DataColumn
        idColumn.DataType = Type.GetType("System.Int32")
        idColumn.ColumnName = "ID"
        idColumn.ReadOnly = True
        idColumn.Unique = True
        idColumn.AutoIncrement = True
        idColumn.AutoIncrementSeed = 1
        idColumn.AutoIncrementStep = 1
        accountsDT.Columns.Add(idColumn)

        For Each colName As String In New String() {"AccName", "SendName", "LoginName", "Password", "SMTPhost", "Port"}
            accountsDT.Columns.Add(colName)
        Next
        Dim primaryKey(0) As DataColumn
        primaryKey(0) = accountsDT.Columns("ID")
        accountsDT.PrimaryKey = primaryKey

        Dim myFilePath As String
        myFilePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter\MailServer.ini"
        ' The empty Catch makes a missing file give an empty table. A malformed line or a
        ' duplicate ID stops loading at that line, and the rows read before it are kept.
        Try
            Using sr As New IO.StreamReader(myFilePath)
                Dim TextLine As String
                Dim ArryStr() As String
                Dim i As Integer
                Dim myRow As DataRow
                Do
                    TextLine = sr.ReadLine()
                    If TextLine Is Nothing Then Exit Do
                    myRow = accountsDT.NewRow()
                    myRow.BeginEdit()
                    ArryStr = TextLine.Split("~")
                    ' A password may hold "~": the fields between the login and the last two (host and port) are joined again.
                    If ArryStr.Length > 7 Then ArryStr = {ArryStr(0), ArryStr(1), ArryStr(2), ArryStr(3), String.Join("~", ArryStr, 4, ArryStr.Length - 6), ArryStr(ArryStr.Length - 2), ArryStr(ArryStr.Length - 1)}
                    ' Fields are copied to columns by position. For example, "5~a~b~c~p~q~host~25"
                    ' has eight fields and becomes ID 5, password "p~q", host "host" and port
                    ' "25". A line with fewer than seven fields leaves the trailing columns empty.
                    For i = 0 To ArryStr.Length - 1
                        myRow.Item(i) = ArryStr(i)
                    Next
                    myRow.EndEdit()
                    accountsDT.Rows.Add(myRow)
                Loop Until TextLine Is Nothing
                accountsDT.GetChanges()
            End Using
        Catch ex As Exception
        End Try


        Return accountsDT
    End Function

    ''' <summary>
    ''' Column 0 is left to the auto-increment. The whole reloaded table, including the new row, is
    ''' then written back, replacing the file.
    ''' </summary>
    Public Sub AddNewAccount(account As mcAccounts)
        Dim result As String
        Dim accountsDT As DataTable = MailServersDT()
        Dim myAccount As DataRow = accountsDT.NewRow
        myAccount.BeginEdit()
        myAccount(1) = account.SendEmail
        myAccount(2) = account.SendName
        myAccount(3) = account.LoginID
        myAccount(4) = account.Password
        myAccount(5) = account.SMTP_Server
        myAccount(6) = account.Port
        myAccount.EndEdit()
        accountsDT.Rows.Add(myAccount)
        accountsDT.GetChanges()
        result = UpdateAccounts(accountsDT)
        If result <> "ok" Then
            MsgBox(result, , "Email Accounts")
        End If
    End Sub

    ''' <summary>
    ''' Only columns 1 to 6 are overwritten, so the ID is kept. If the ID is not found, the file is
    ''' left untouched and "Account not found" is shown.
    ''' </summary>
    Public Sub UpdateMailServers(account As mcAccounts)
        Dim result As String
        Dim accountsDT As DataTable = MailServersDT()
        Dim myAccount As DataRow = accountsDT.Rows.Find(account.ID)

        If myAccount IsNot Nothing Then
            myAccount.BeginEdit()
            myAccount(1) = account.SendEmail
            myAccount(2) = account.SendName
            myAccount(3) = account.LoginID
            myAccount(4) = account.Password
            myAccount(5) = account.SMTP_Server
            myAccount(6) = account.Port
            myAccount.EndEdit()
            accountsDT.GetChanges()

            result = UpdateAccounts(accountsDT)
        Else
            result = "Account not found"
        End If
        If result <> "ok" Then
            MsgBox(result, , "Email Accounts")
        End If
    End Sub

    ''' <summary>
    ''' Writes every row of the table as seven "~"-joined fields in column order, matching what
    ''' MailServersDT reads. It returns "ok" once at least one row is written, or the exception
    ''' message on failure.
    ''' </summary>
    Public Function UpdateAccounts(ByVal accountsDT As DataTable) As String
        Dim result As String

        If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter") Then
            System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter")
        End If

        Try
            Dim myFilePath As String
            myFilePath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\ZENMEZOMailCenter\MailServer.ini"

            Dim fs As System.IO.FileStream = _
               New System.IO.FileStream(myFilePath, IO.FileMode.Create, IO.FileAccess.Write)
            Dim sw As System.IO.StreamWriter = _
               New System.IO.StreamWriter(fs)

            Dim textLine As String

            ' This text is returned for a table with no rows, and the file is then left empty.
            result = "nothing done!"

            For Each myRow As DataRow In accountsDT.Rows
                ' Only the password may contain "~", because MailServersDT rejoins the surplus
                ' fields into column 4. A "~" in any other field would shift the host and port on
                ' reading.
                textLine = myRow(0) & "~" & myRow(1) & "~" & myRow(2) & "~" & myRow(3) & "~" & myRow(4) & "~" & myRow(5) & "~" & myRow(6)
                sw.WriteLine(textLine)
                result = "ok"
            Next
            sw.Close()
            sw = Nothing
            fs = Nothing
        Catch ex As Exception
            result = ex.Message
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Rows.Remove drops the row from the collection, so the rewritten file no longer has its line.
    ''' Deleting the last account leaves an empty file and shows "nothing done!".
    ''' </summary>
    Public Sub DeleteAccount(id As Integer)
        Dim result As String
        Dim accountsDT As DataTable = MailServersDT()
        Dim myAccount As DataRow = accountsDT.Rows.Find(id)
        If myAccount IsNot Nothing Then
            accountsDT.Rows.Remove(myAccount)
            accountsDT.GetChanges()
            result = UpdateAccounts(accountsDT)
        Else
            result = "Account not found"
        End If
        If result <> "ok" Then
            MsgBox(result, , "Email Accounts")
        End If
    End Sub

    ''' <summary>
    ''' Appends one line per call to Campaigns.ini in the Documents folder, which is a different
    ''' location from the other settings files. Append mode creates the file if it is missing.
    ''' </summary>
    Public Sub CampaignUpdate(ByVal username As String, ByVal mailID As String, ByVal subject As String, ByVal count As Integer)
        If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter") Then
            System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter")
        End If

        Try
            Dim myFilePath As String
            myFilePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns.ini"

            Dim fs As System.IO.FileStream = _
               New System.IO.FileStream(myFilePath, IO.FileMode.Append, IO.FileAccess.Write)
            Dim sw As System.IO.StreamWriter = _
               New System.IO.StreamWriter(fs)

            Dim textLine As String

            ' Six fields are written. The date and time use the current culture's text format.
            textLine = username & "~" & mailID & "~" & subject & "~" & count & "~" & Today & "~" & TimeOfDay
            sw.WriteLine(textLine)

            sw.Close()
            sw = Nothing
            fs = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Record fields are held in the first dimension because ReDim Preserve can only grow the last
    ''' one. Column 0 is never filled. For example, two lines in the file give UBound(myCampaigns,
    ''' 2) = 2, with the records in columns 1 and 2.
    ''' </summary>
    Public Function getCampaign() As String(,)
        Dim myCampaigns(5, 0) As String
        Dim myfile As String
        myfile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns.ini"
        Try
            Using sr As New System.IO.StreamReader(myfile)
                Dim Campaign As String
                Dim SplitCampign() As String
                Dim field As Integer
                Do
                    Campaign = sr.ReadLine
                    If Campaign Is Nothing Then Exit Do

                    SplitCampign = Split(Campaign, "~")
                    ' A subject may hold "~": the fields between the mail ID and the last three (count, date, time) are joined again.
                    If SplitCampign.Length > 6 Then SplitCampign = {SplitCampign(0), SplitCampign(1), String.Join("~", SplitCampign, 2, SplitCampign.Length - 5), SplitCampign(SplitCampign.Length - 3), SplitCampign(SplitCampign.Length - 2), SplitCampign(SplitCampign.Length - 1)}
                    ' The column is added before it is filled, so each record lands at the new
                    ' upper bound.
                    ReDim Preserve myCampaigns(5, UBound(myCampaigns, 2) + 1)
                    For field = 0 To SplitCampign.Length - 1
                        myCampaigns(field, UBound(myCampaigns, 2)) = SplitCampign(field)
                    Next
                Loop Until Campaign Is Nothing
            End Using
        Catch ex As Exception
            ' Reached when the file is missing or any read fails. It creates the folder and the
            ' file if needed without truncating an existing file, and the records read so far are
            ' still returned.
            If Not System.IO.Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter") Then
                System.IO.Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter")
            End If
            myfile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns.ini"
            Dim fs As System.IO.FileStream = _
               New System.IO.FileStream(myfile, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            fs.Close()
            fs = Nothing
        End Try
        Return myCampaigns

    End Function

End Module

End Namespace
