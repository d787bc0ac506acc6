' Data access for the ContactBook table of an Access database under the application's data folder,
' using the ACE OLE DB provider. MCDB loads every contact into a DataSet with its schema and a
' primary key on the first column. GetClientByID and AddNewClients build on that load.
' addnewRecord and updateRecord write DataSet changes back through commands generated by
' OleDbCommandBuilder, and return "ok" or the error message. mcDataReader and CreateOleDbCommand
' run arbitrary SQL.
Imports System.Data.OleDb

Namespace MailCenterClients
Public Class MailCenterDS
    Public Function MCDB(ByVal sds As DataSet) As DataSet
        Dim mcSDA As OleDb.OleDbDataAdapter
        mcSDA = New OleDb.OleDbDataAdapter

        Using mconn = New OleDb.OleDbConnection(ConnectionString())
            mconn.Open()

            Dim cmnd As OleDb.OleDbCommand = New OleDb.OleDbCommand("SELECT ContactID, ContactName, EmailAddress, Street, City, Province, Country FROM ContactBook;", mconn)
            mcSDA.SelectCommand = cmnd
            ' FillSchema runs before Fill so the table gets column types and constraints from the
            ' source, which AddNewClients relies on when it creates a new row.
            mcSDA.FillSchema(sds, SchemaType.Source, "ContactBook")
            mcSDA.Fill(sds, "ContactBook")

        End Using

        ' EMCKeys makes column 0 (ContactID) the primary key, which Rows.Find in GetClientByID
        ' requires.
        sds = EMCKeys(sds)

        Return sds

    End Function
    Public Function EMCKeys(ByVal mcDS As DataSet) As DataSet
        Dim keys(0) As DataColumn
        keys(0) = mcDS.Tables("ContactBook").Columns(0)
        mcDS.Tables("ContactBook").PrimaryKey = keys

        Return mcDS


    End Function

    Function ConnectionString() As String
        Return ("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Application.StartupPath & "\data\ContactBook.accdb")
    End Function

    Public Function addnewRecord(ByVal smds As DataSet) As String
        Dim mcSDA As OleDbDataAdapter = _
            New OleDbDataAdapter("SELECT * FROM ContactBook;", ConnectionString)

        ' The builder derives the insert statement from the SELECT * query, and the adapter opens
        ' and closes the connection itself during Update.
        Dim mcSCB As OleDbCommandBuilder = New OleDbCommandBuilder(mcSDA)

        Try

            mcSDA.InsertCommand = mcSCB.GetInsertCommand
            ' Update writes every pending change in the table; rows added with Rows.Add are sent
            ' as inserts.
            mcSDA.Update(smds, "ContactBook")
            Return "ok"

        Catch ex As Exception

            Return ex.Message

        End Try

    End Function

    Public Function updateRecord(ByVal smds As DataSet, ByVal oid As Integer) As String
        ' oid is an Integer, so only a number is appended to the WHERE clause.
        Dim mcSDA As OleDbDataAdapter = _
        New OleDbDataAdapter("SELECT ContactID, ContactName, EmailAddress, Street, City, Province, Country FROM ContactBook " & _
            "WHERE ContactBook.ContactID = " & oid, ConnectionString)

        Dim mcSCB As OleDbCommandBuilder = New OleDbCommandBuilder(mcSDA)

        ' Fill sits outside the Try, so an error here is thrown rather than returned as text. It
        ' refreshes only the original values of an edited row, so the edits are what Update writes.
        mcSDA.FillLoadOption = LoadOption.PreserveChanges
        mcSDA.Fill(smds, "ContactBook")

        Try

            ' Makes the builder generate the update command that the adapter uses in Update.
            mcSCB.GetUpdateCommand()
            mcSDA.Update(smds, "ContactBook")
            Return "ok"

        Catch ex As Exception

            Return ex.Message

        End Try

    End Function


    Function mcDataReader(ByVal QueryString As String, ByVal dpath As String) As OleDbDataReader

        Dim myCommand As OleDbCommand = New OleDbCommand(QueryString, _
                                                         New OleDbConnection(ConnectionString))
        Try
            myCommand.Connection.Open()

            ' CloseConnection ties the connection to the reader, so the caller must close the
            ' reader to release it.
            Return myCommand.ExecuteReader(CommandBehavior.CloseConnection)

        Catch ex As Exception
            ' On failure the connection is closed before the error is rethrown to the caller.
            myCommand.Connection.Close()
            Throw

        End Try
    End Function

    Sub CreateOleDbCommand(ByVal queryString As String)

        Using conn As New OleDbConnection(ConnectionString)

            ' Initialize command.
            conn.Open()
            Dim command As OleDbCommand = New OleDbCommand( _
                queryString, conn)
            ' The query text runs unchanged as a non-query; no parameters are bound.
            command.ExecuteNonQuery()

            ' Exit Using to close connection.
        End Using

    End Sub

    Function mcAdapter(ByVal mds As DataSet) As OleDbDataAdapter
        Dim mcSDA As OleDbDataAdapter = New OleDbDataAdapter

        Dim mconn = New OleDbConnection(ConnectionString())
        Try
            mconn.Open()
            Dim cmnd As OleDbCommand = New OleDbCommand("SELECT * FROM ContactBook;", mconn)

            mcSDA.SelectCommand = cmnd
            mcSDA.Fill(mds, "ContactBook")


        Finally
            ' Closed, not disposed: disposing would clear the connection string the command keeps.
            mconn.Close()
        End Try

        ' The returned adapter's SelectCommand keeps its connection, now closed, and the adapter
        ' reopens it when it fills again.
        Return mcSDA
    End Function

    Public Function AddNewClients(ByVal cntct As MC_Contacts)
        Dim contactbk As New DataSet

        ' Loads the whole table so the new row takes its schema; ContactID is left unset on the
        ' new row.
        contactbk = MCDB(contactbk)

        Dim nRow As DataRow

        nRow = contactbk.Tables("ContactBook").NewRow

        nRow.BeginEdit()
        nRow.Item("ContactName") = cntct.Name
        nRow.Item("EmailAddress") = cntct.EmailAddress
        nRow.Item("Street") = cntct.Street
        nRow.Item("City") = cntct.City
        nRow.Item("Province") = cntct.Province
        nRow.Item("Country") = cntct.Country
        nRow.EndEdit()

        contactbk.Tables("ContactBook").Rows.Add(nRow)

        ' Passes back addnewRecord's result, "ok" or an error message.
        Return addnewRecord(contactbk)
    End Function

    Public Function GetClientByID(ByVal cid As Integer) As MC_Contacts

        Dim cont As New MC_Contacts
        Dim contactRow As DataRow
        Dim contactbk As New DataSet

        contactbk = MCDB(contactbk)

        ' If no row has this ID, Find returns Nothing and the next line throws.
        contactRow = contactbk.Tables("ContactBook").Rows.Find(cid)

        cont.ID = contactRow.Item(0)
        cont.Name = contactRow.Item(1)
        cont.EmailAddress = contactRow.Item(2)
        cont.Street = contactRow.Item(3)
        cont.City = contactRow.Item(4)
        cont.Province = contactRow.Item(5)
        cont.Country = contactRow.Item(6)

        Return cont
    End Function

End Class
End Namespace
