' Keeps the events of one mail campaign in a text file under the user's Documents folder, one line
' per event with sixteen fields joined by "~". Each public operation first calls getCampaignEvents
' to rebuild a DataTable from that file, keyed on the event name. It then reads, adds, changes or
' removes a row and hands the whole table to UpdateEvents, which rewrites the file. Add, change
' and delete report back with "ok", "not found" or an error message rather than throwing. The
' campaign name given to the constructor picks both the file name and the table name.
Imports System.IO
Public Class CampaignMethod
    Dim CmpnName As String
    Dim CmpEvent As DataTable
    Public Sub New(ByVal cmpname As String)
        CmpnName = cmpname
        CmpEvent = getCampaignEvents()
    End Sub
    ''' <summary>
    ''' Looks the event up by name in the key column. When no row matches, the returned object
    ''' carries only CampaignName and its other members keep their defaults.
    ''' </summary>
    Public Function GetEvent(ByVal evnt As String) As ZENMEZOCampaign
        Dim resEvent As New ZENMEZOCampaign
        Dim CmpEvent As DataTable = getCampaignEvents()
        resEvent.CampaignName = CmpEvent.TableName
        Dim rw As DataRow = CmpEvent.Rows.Find(evnt)
        If Not rw Is Nothing Then
            resEvent.EventName = rw(0)
            resEvent.EmailFile = rw(1)
            resEvent.MailList = rw(2)
            resEvent.LaunchDate = rw(3)
            resEvent.LaunchTime = rw(4)
            resEvent.Status = rw(5)
            resEvent.Read = rw(6)
            resEvent.SenderEmail = rw(7)
            resEvent.SenderName = rw(8)
            resEvent.Subject = rw(9)
            resEvent.MailID = rw(10)
            resEvent.ListSource = rw(11)
            resEvent.Priority = rw(12)
            resEvent.IsHTML = rw(13)
            ' An empty attachments field still gives a one-element array holding an empty string.
            resEvent.AttachList = rw(14).ToString.Split(",")
            resEvent.McWebHost = rw(15)
        End If
        Return resEvent
    End Function
    ''' <summary>
    ''' Columns are filled by the same indexes GetEvent reads, so index n here and there must stay
    ''' the same field.
    ''' </summary>
    Public Function AddNewEvent(ByVal cmpe As ZENMEZOCampaign) As String
        Dim result As String
        Dim CmpEvent As DataTable = getCampaignEvents()
        Dim rw As DataRow = CmpEvent.NewRow
        rw.BeginEdit()
        rw(0) = cmpe.EventName
        rw(1) = cmpe.EmailFile
        rw(2) = cmpe.MailList
        rw(3) = cmpe.LaunchDate
        rw(4) = cmpe.LaunchTime
        rw(5) = cmpe.Status
        rw(6) = cmpe.Read
        rw(7) = cmpe.SenderEmail
        rw(8) = cmpe.SenderName
        rw(9) = cmpe.Subject
        rw(10) = cmpe.MailID
        rw(11) = cmpe.ListSource
        rw(12) = cmpe.Priority
        rw(13) = cmpe.IsHTML
        ' Joins attachments with commas, then trims commas from both ends: {"a.pdf","b.doc"}
        ' becomes "a.pdf,b.doc," and then "a.pdf,b.doc".
        Dim att As String = String.Empty
        For Each t As String In cmpe.AttachList
            att = att & t & ","
        Next
        rw(14) = att.Trim(",")
        rw(15) = cmpe.McWebHost
        rw.EndEdit()
        Try
            ' A name already in the table breaks the primary key, so Rows.Add throws, its message
            ' is returned and the file is not written.
            CmpEvent.Rows.Add(rw)
            CmpEvent.AcceptChanges()
            result = UpdateEvents(CmpEvent)
        Catch ex As Exception
            result = ex.Message
        End Try
        Return result
    End Function
    Public Function UpdateEvent(ByVal cmpe As ZENMEZOCampaign) As String
        Dim CmpEvent As DataTable = getCampaignEvents()
        ' The row is found by EventName, so an event cannot be renamed here; an unknown name
        ' returns "not found" and leaves the file alone.
        Dim rw As DataRow = CmpEvent.Rows.Find(cmpe.EventName)
        If Not rw Is Nothing Then
            rw.BeginEdit()
            rw(0) = cmpe.EventName
            rw(1) = cmpe.EmailFile
            rw(2) = cmpe.MailList
            rw(3) = cmpe.LaunchDate
            rw(4) = cmpe.LaunchTime
            rw(5) = cmpe.Status
            rw(6) = cmpe.Read
            rw(7) = cmpe.SenderEmail
            rw(8) = cmpe.SenderName
            rw(9) = cmpe.Subject
            rw(10) = cmpe.MailID
            rw(11) = cmpe.ListSource
            rw(12) = cmpe.Priority
            rw(13) = cmpe.IsHTML
            Dim Att As String = String.Empty
            For Each t As String In cmpe.AttachList
                Att = Att & t & ","
            Next
            rw(14) = Att.Trim(",")
            rw(15) = cmpe.McWebHost
            rw.EndEdit()
            CmpEvent.AcceptChanges()
            Return UpdateEvents(CmpEvent)
        End If
        Return "not found"
    End Function
    Public Function DeleteEvent(ByVal eventName As String) As String
        Dim CmpEvent As DataTable = getCampaignEvents()
        ' An unknown name returns "not found" without rewriting the file.
        Dim rw As DataRow = CmpEvent.Rows.Find(eventName)
        If Not rw Is Nothing Then
            CmpEvent.Rows.Remove(rw)
            CmpEvent.AcceptChanges()
            Return UpdateEvents(CmpEvent)
        End If
        Return "not found"
    End Function
    Public Function getCampaignEvents() As DataTable

        ' Column order fixes the field order of each line in the file, and every column is a
        ' String column, so values such as LaunchDate are stored as text.
        Dim cCols() As String = {"Event", "EmailFile", "MailList", "LaunchDate", "LaunchTime", "Status", "Read", "SenderEmail", "SenderName", _
                                 "Subject", "MailID", "ListSource", "Priority", "IsHTML", "Attachments", "McHost"}
        Dim DT As New DataTable
        DT.TableName = CmpnName
        For Each dcol As String In cCols
            DT.Columns.Add(dcol)
        Next

        ' Making Event the primary key is what lets Rows.Find look rows up by name and what
        ' rejects duplicate names.
        Dim dc(0) As DataColumn
        dc(0) = DT.Columns.Item(0)
        DT.PrimaryKey = dc
        Dim filePath As String
        filePath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\" & CmpnName & ".mcc"
        Try
            Using sr As New StreamReader(filePath)
                Dim ln As String
                Do
                    ln = sr.ReadLine()
                    If ln Is Nothing Then
                        Exit Do
                    End If
                    Dim fields() As String = Split(ln, "~")
                    Dim rw As DataRow = DT.NewRow
                    rw.BeginEdit()
                    ' A line with fewer than sixteen fields leaves the rest as DBNull. One with
                    ' more makes rw(i) throw, which the Catch below records as a file error.
                    For i As Integer = 0 To fields.Length - 1
                        rw(i) = fields(i)
                    Next
                    rw.EndEdit()
                    DT.Rows.Add(rw)
                Loop Until ln Is Nothing
                DT.AcceptChanges()
            End Using
        Catch e As Exception
            ' A missing file lands here too, so a new campaign shows this message and gets back an
            ' empty table. Any other failure marks the table, so UpdateEvents does not save the part
            ' that was read over the file.
            MsgBox("Campaign file error" & e.Message, vbOKOnly + vbDefaultButton1, "Mail Center Campaign")
            If File.Exists(filePath) Then DT.ExtendedProperties("error") = e.Message
        End Try
        Return DT
    End Function
    Public Function UpdateEvents(ByVal EventDT As DataTable) As String
        Dim result As String
        ' Returns the error stored while reading instead of writing anything.
        If EventDT.ExtendedProperties.Contains("error") Then Return "Campaign file error" & EventDT.ExtendedProperties("error")
        For Each rw As DataRow In EventDT.Rows
            ' Tilde is the field separator, so a value holding one would split into extra fields
            ' when read back. The whole save is refused and the file keeps its old content.
            If String.Join("", rw.ItemArray).Contains("~") Then Return "Event " & rw(0) & ": no field may contain ""~"""
        Next
        If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\") Then
            Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\")
        End If
        Try
            Dim file As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\" & EventDT.TableName & ".mcc"
            ' FileMode.Create empties an existing file, so the rows written here replace every
            ' event it held.
            Dim fs As FileStream = New FileStream(file, FileMode.Create, FileAccess.Write)
            Dim Sw As StreamWriter = New StreamWriter(fs)
            For Each rw As DataRow In EventDT.Rows
                Dim Ln As String = rw(0) & "~" & rw(1) & "~" & rw(2) & "~" & rw(3) & "~" & rw(4) & "~" & rw(5) & "~" & rw(6) & "~" & rw(7) & "~" & rw(8) & "~" & rw(9) & "~" & rw(10) & "~" & rw(11) & "~" & rw(12) & "~" & rw(13) & "~" & rw(14) & "~" & rw(15)
                Sw.WriteLine(Ln)
            Next
            Sw.Close()
            Sw = Nothing
            fs = Nothing
            result = "ok"
        Catch ex As Exception
            result = ex.Message
        End Try
        Return result
    End Function
End Class
