' Stand-in for the Access database engine behind System.Data.OleDb, which Mono does not implement.
' MailCenter.vbproj compiles it in only when not building on Windows. Each class hands its calls on to
' SQLite through Mono.Data.Sqlite; the contact book is the SQLite file at the connection string's Data Source.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Inner As SqliteConnection

        ''' <summary>
        ''' Takes the Data Source of an OLE DB connection string.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim source As String = connectionString.Substring(connectionString.IndexOf("Data Source=") + 12).Split(";"c)(0)
            ' SQLite is native code, which MONO_IOMAP does not reach.
            Inner = New SqliteConnection("Data Source=" & source.Replace("\", "/"))
        End Sub

        ''' <summary>
        ''' Opens the file and makes the ContactBook table when the file lacks it.
        ''' </summary>
        Public Sub Open()
            Inner.Open()
            Using create As New SqliteCommand("CREATE TABLE IF NOT EXISTS ContactBook (ContactID INTEGER PRIMARY KEY AUTOINCREMENT, " &
                                              "ContactName TEXT, EmailAddress TEXT, Street TEXT, City TEXT, Province TEXT, Country TEXT)", Inner)
                create.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Friend ReadOnly Inner As SqliteCommand
        Public ReadOnly Property Connection As OleDbConnection

        Public Sub New(ByVal queryString As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(queryString, connection.Inner)
            Me.Connection = connection
        End Sub

        Friend Sub New(ByVal command As SqliteCommand)
            Inner = command
        End Sub

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader(behavior))
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function
    End Class

    ''' <summary>
    ''' Unlike the real OleDbDataReader, this one has no Read or field getters, so rows cannot be
    ''' read through it.
    ''' </summary>
    Public Class OleDbDataReader
        Friend ReadOnly Inner As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Inner = reader
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Friend ReadOnly Inner As New SqliteDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal connectionString As String)
            SelectCommand = New OleDbCommand(selectCommandText, New OleDbConnection(connectionString))
        End Sub

        ''' <summary>
        ''' Write-only here, while OleDbDataAdapter's command properties can also be read; setting
        ''' Nothing throws here, since value.Inner is read, where the real adapter accepts Nothing.
        ''' </summary>
        Public WriteOnly Property SelectCommand() As OleDbCommand
            Set(ByVal value As OleDbCommand)
                Inner.SelectCommand = value.Inner
            End Set
        End Property

        Public WriteOnly Property InsertCommand() As OleDbCommand
            Set(ByVal value As OleDbCommand)
                Inner.InsertCommand = value.Inner
            End Set
        End Property

        Public WriteOnly Property FillLoadOption() As LoadOption
            Set(ByVal value As LoadOption)
                Inner.FillLoadOption = value
            End Set
        End Property

        Public Function FillSchema(ByVal dataSet As DataSet, ByVal schemaType As SchemaType, ByVal srcTable As String) As DataTable()
            Return Inner.FillSchema(dataSet, schemaType, srcTable)
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

        Public Function GetInsertCommand() As OleDbCommand
            Return New OleDbCommand(Inner.GetInsertCommand())
        End Function

        Public Function GetUpdateCommand() As OleDbCommand
            Return New OleDbCommand(Inner.GetUpdateCommand())
        End Function
    End Class

End Namespace
