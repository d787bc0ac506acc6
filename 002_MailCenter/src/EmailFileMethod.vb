' Reads mailing-list files into a DataTable with Name, Email, Status and Date columns, choosing a
' parser by file extension. Both parsers pass each candidate address through the same three checks
' in order: the IsValidEmail pattern, the filtered-address list read by getBadEmail, and
' EmailExist against rows already added, so each address appears at most once per table. Rows are
' accepted only after a whole file is read, leaving them in the Unchanged state.
Imports System.Text.RegularExpressions

Public Class EmailFileMethod
    ''' <summary>
    ''' Filtered-address file under the program's startup folder, read as one address per line.
    ''' </summary>
    Private befilename As String = Application.StartupPath & "\data\filteredMail.bmf"

    Public Function GetMailListFile(ByVal filename As String) As DataTable
        Dim MailTable As DataTable = New DataTable  ' mailing list
        Dim extension As String
        extension = System.IO.Path.GetExtension(filename)


        ' The extension is lower-cased so ".TXT" and ".txt" match alike; ".txt" uses the '~'
        ' parser, and any other extension returns a new DataTable with no columns and no name.
        Select Case LCase(extension)
            Case ".raw"
                MailTable = LoadRaw(filename)
            Case ".bmc"
                MailTable = LoadBmc(filename)
            Case ".txt"
                MailTable = LoadBmc(filename)
        End Select

        Return MailTable
    End Function

    ''' <summary>
    ''' Entries are split on ';'; the last entry of a line may end with ';' or not.
    ''' </summary>
    Public Function LoadRaw(ByVal filename As String) As DataTable
        Dim MailTable As DataTable = New DataTable  ' mailing list
        MailTable.TableName = "MailingList"
        Dim MyDataColumns As String() = {"Name", "Email", "Status", "Date"}
        For Each columnName As String In MyDataColumns
            MailTable.Columns.Add(columnName)
        Next columnName

        Try
            Using sr As New System.IO.StreamReader(filename)
                Dim MyLine As String
                Dim arrData As String()
                Dim x As Integer
                Dim MyAddress As String()
                Dim newRow As DataRow, newFRow As DataRow
                Dim emData As String()


                Do
                    MyLine = sr.ReadLine()
                    If MyLine Is Nothing Then
                        Exit Do
                    End If
                    arrData = Split(MyLine, ";")
                    ' A last entry with no closing ';' gets the empty slot that one would give.
                    If Trim(arrData(UBound(arrData))) <> "" Then ReDim Preserve arrData(UBound(arrData) + 1)


                    For x = 0 To UBound(arrData) - 1
                        ' An entry with '<' is "Name <address>": removing '>' and splitting on '<'
                        ' gives "Ann " as the name (kept untrimmed) and the address, and such rows
                        ' get status "---".
                        If InStr(arrData(x), "<") > 0 Then
                            MyAddress = Split(Replace(arrData(x), ">", ""), "<")
                            MyAddress(1) = Trim(MyAddress(1))
                            If IsValidEmail(MyAddress(1)) = True Then
                                If isBadEmail(MyAddress(1)) = False Then
                                    If EmailExist(MyAddress(1), MailTable) = False Then
                                        newRow = MailTable.NewRow()
                                        newRow.BeginEdit()
                                        newRow(0) = MyAddress(0)
                                        newRow(1) = MyAddress(1)
                                        newRow(2) = "---"
                                        newRow(3) = Today()
                                        newRow.EndEdit()
                                        MailTable.Rows.Add(newRow)
                                    End If
                                End If
                            End If
                        Else
                            arrData(x) = Trim(arrData(x))
                            If IsValidEmail(arrData(x)) = True Then
                                If isBadEmail(arrData(x)) = False Then
                                    If EmailExist(arrData(x), MailTable) = False Then
                                        emData = Split(arrData(x), "@")
                                        newFRow = MailTable.NewRow()
                                        newFRow.BeginEdit()
                                        newFRow(0) = emData(0)
                                        newFRow(1) = arrData(x)
                                        newFRow(2) = "ok"
                                        newFRow(3) = Today()
                                        newFRow.EndEdit()
                                        MailTable.Rows.Add(newFRow)
                                    End If
                                End If
                            End If
                        End If

                    Next x


                Loop While MyLine IsNot Nothing
                ' Reached only when the whole file was read; on an exception the user is shown a
                ' message and the rows added so far are returned as Added rows.
                MailTable.AcceptChanges()

            End Using
        Catch ex As Exception

            MsgBox("The file could not be read:" & vbCrLf & _
           ex.Message)

        End Try
        Return MailTable
    End Function

    Public Function LoadBmc(ByVal filename As String) As DataTable
        Dim MailTable As DataTable = New DataTable  ' mailing list
        MailTable.TableName = "MailingList"
        Dim MyDataColumns As String() = {"Name", "Email", "Status", "Date"}

        For Each columnName As String In MyDataColumns
            MailTable.Columns.Add(columnName)
        Next columnName


        Try
            Using sr As New System.IO.StreamReader(filename)
                Dim MyLine As String
                Dim arrData As String()
                Dim newRow As DataRow

                Do
                    MyLine = sr.ReadLine()
                    If MyLine Is Nothing Then
                        Exit Do
                    End If
                    ' Lines hold '~' fields Name~Email~Status~Date. Saved lists hold three fields
                    ' a line; the fourth, the date, may be missing.
                    arrData = Split(MyLine, "~")
                    ' Padding to four slots lets lines with fewer fields be indexed without error;
                    ' the missing fields stay empty.
                    If UBound(arrData) < 3 Then ReDim Preserve arrData(3)
                    arrData(1) = Trim(arrData(1))
                    If IsValidEmail(arrData(1)) = True Then
                        If isBadEmail(arrData(1)) = False Then
                            If EmailExist(arrData(1), MailTable) = False Then
                                newRow = MailTable.NewRow()
                                newRow.BeginEdit()
                                newRow(0) = arrData(0)
                                newRow(1) = arrData(1)
                                newRow(2) = arrData(2)
                                newRow(3) = arrData(3)
                                newRow.EndEdit()
                                MailTable.Rows.Add(newRow)
                            End If
                        End If
                    End If
                Loop While MyLine IsNot Nothing
                ' Read errors are caught without any message, so a file that cannot be read gives
                ' a table with columns but no rows.
                MailTable.AcceptChanges()
            End Using

        Catch ex As Exception

        End Try
        Return MailTable
    End Function

    Public Function IsValidEmail(ByVal strIn As String) As Boolean
        Return Regex.IsMatch(strIn, _
               "^([\w-\.]+)@((\[[0-9]{1,3}\." & _
               "[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\." & _
               ")+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$")
    End Function

    Function isBadEmail(ByVal email As String) As Boolean
        ' The filter file is read again on every call, once for each candidate address during a
        ' load.
        Dim badMails = getBadEmail()
        Dim r As Integer
        For r = 0 To UBound(badMails)
            If email = badMails(r) Then
                Return True
            End If
        Next r
        Return False
    End Function

    ''' <summary>
    ''' Returns the trimmed lines of the filter file; if the file is missing or empty the catch
    ''' leaves the single initial slot, which matches no non-empty address.
    ''' </summary>
    Function getBadEmail()
        Dim str(0)
        Dim x As Integer = 0
        Try
            Using sr As New System.IO.StreamReader(befilename)
                Dim line As String
                ' Read lines from the file until the end 
                ' of the file is reached.
                Do
                    line = sr.ReadLine()
                    If line Is Nothing Then
                        Exit Do
                    End If
                    ReDim Preserve str(x)
                    str(x) = Trim(line)
                    x = x + 1
                Loop Until line Is Nothing

            End Using
        Catch ex As Exception

        End Try
        Return str
    End Function

    ''' <summary>
    ''' Same line reading as getBadEmail but from a given path, and a read failure is shown to the
    ''' user instead of being silently ignored.
    ''' </summary>
    Function getBadEmailFile(filename As String)
        Dim str(0)
        Dim x As Integer = 0
        Try
            Using sr As New System.IO.StreamReader(filename)
                Dim line As String
                ' Read lines from the file until the end 
                ' of the file is reached.
                Do
                    line = sr.ReadLine()
                    If line Is Nothing Then
                        Exit Do
                    End If
                    ReDim Preserve str(x)
                    str(x) = Trim(line)
                    x = x + 1
                Loop Until line Is Nothing

            End Using
        Catch ex As Exception

            MsgBox("The file could not be read:" & vbCrLf & _
                   ex.Message)

        End Try
        Return str
    End Function

    ''' <summary>
    ''' Linear scan of the Email column, so loading n addresses costs about n squared comparisons;
    ''' the jump leaves the loop at the first match.
    ''' </summary>
    Function EmailExist(ByVal eml As String, ByVal dtbl As DataTable) As Boolean
        Dim emailTrue As Boolean = False

        For Each row As DataRow In dtbl.Rows
            If row(1) = eml Then
                emailTrue = True
                GoTo donetesting
            End If
        Next
donetesting:
        Return emailTrue
    End Function

End Class
