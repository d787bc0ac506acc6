' Drives a WinForms dialog that creates or edits one campaign event and then starts sending it.
' The constructor decides between "new" and edit mode, and Load fills the controls from the
' ZENMEZOCampaign object in that mode. The list source combo, the file browsers and the attachment
' helpers keep the MailList table and the mcAttach collection current. Save copies the controls
' back into the event and hands it to CampaignMethod. OK calls sendmails, which checks list size
' limits, marks the event running and starts mailsender.exe with the campaign and event names.
Imports MailCenter.MailCenterSettings
Imports MailCenter.MailCenterHost
Imports System.Net.Mail
Imports System.Net.Mime

Public Class CampaignLauncher
    Dim myCmpEvent As ZENMEZOCampaign
    ''' <summary>
    ''' Recipient table shared by the list loaders, SaveMailList, the preview button and sendmails;
    ''' it stays Nothing until one of the loaders fills it.
    ''' </summary>
    Dim MailList As DataTable
    Dim mfile As New EmailFileMethod
    Dim cmpf As CampaignMethod
    ''' <summary>
    ''' Holds "new" until the first successful save and is then cleared, so any later save on the
    ''' same dialog calls UpdateEvent instead of adding a second event.
    ''' </summary>
    Dim task As String
    ''' <summary>
    ''' Live attachment list that add, remove, the list view and save all work on; Load creates it
    ''' in both modes before any of them run.
    ''' </summary>
    Dim mcAttach As AttachmentCollection
    Dim MailBody As New RichTextBox

    Public Sub New(ByVal CmpEvent As ZENMEZOCampaign, ByVal tsk As String)
        InitializeComponent()
        myCmpEvent = CmpEvent
        cmpf = New CampaignMethod(myCmpEvent.CampaignName)
        ' In edit mode the existing ID is kept unless it has no "-", because sendmails splits the
        ' ID on "-" and reads two parts from it.
        If tsk = "new" Then
            cmpname.Enabled = True
            myCmpEvent.MailID = CampaignID()
            myCmpEvent.McWebHost = EmailHostSettings.getMailHost.WebSite
        Else
            cmpname.Enabled = False
            If myCmpEvent.MailID.Contains("-") = False Or myCmpEvent.MailID.Length = 0 Then
                myCmpEvent.MailID = CampaignID()
            End If
        End If
        task = tsk
    End Sub
    Private Sub CampaignLauncher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadsender()
        If task = "new" Then
            Eventdate.Value = Today
            EventTime.Value = Now
            If SenderEmail.Items.Count > 0 Then SenderEmail.SelectedIndex = 0
            Label1.Text = String.Empty
            Label4.Text = String.Empty
            ' Priority starts at the first entry for a new event.
            ComboBox2.SelectedIndex = 0
            Dim mcMsg As New MailMessage
            mcAttach = mcMsg.Attachments

            Dim mList As New AutoCompleteStringCollection
            Dim cmpList As New AutoCompleteStringCollection
            ' Earlier events feed the autocomplete lists: column 9 of each row feeds subject
            ' suggestions and column 0 feeds the name box.
            For Each dr As DataRow In cmpf.getCampaignEvents.Rows
                mList.Add(dr(9))
                cmpList.Add(dr(0))
            Next
            mailsubject.AutoCompleteCustomSource = mList
            cmpname.AutoCompleteCustomSource = cmpList

        Else
            Label1.Text = "Campaign Name: " & UCase(myCmpEvent.CampaignName) &
                vbLf & "Event Name: " & myCmpEvent.EventName & vbLf & "Date: " & myCmpEvent.LaunchDate & "    Time: " & myCmpEvent.LaunchTime
            ' Appends to the label's existing caption, so the label shows its own text followed by
            ' the bare file name.
            Label2.Text &= System.IO.Path.GetFileName(myCmpEvent.EmailFile)
            cmpemail.Text = myCmpEvent.EmailFile

            cmpmaillist.Text = myCmpEvent.MailList
            Label3.Text &= System.IO.Path.GetFileName(myCmpEvent.MailList)
            ' The event stores only the list's file name, so the table is reloaded from the
            ' campaign MailList folder each time the event is edited.
            MailList = mfile.GetMailListFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\MailList\" & myCmpEvent.MailList)
            Label4.Text = "Mail List count = " & MailList.Rows.Count

            cmpname.Text = myCmpEvent.EventName
            Eventdate.Value = DateTime.Parse(myCmpEvent.LaunchDate)
            EventTime.Value = DateTime.Parse(myCmpEvent.LaunchTime)
            SenderName.Text = myCmpEvent.SenderName
            mailsubject.Text = myCmpEvent.Subject
            ' SenderEmail is kept 1-based, so stored 3 selects index 2. A stored 0, saved when the
            ' user went on without an account, gives -1, which leaves no account selected.
            If SenderEmail.Items.Count > 0 And myCmpEvent.SenderEmail - 1 < SenderEmail.Items.Count Then SenderEmail.SelectedIndex = myCmpEvent.SenderEmail - 1
            ComboBox1.SelectedIndex = myCmpEvent.ListSource
            ComboBox2.SelectedIndex = myCmpEvent.Priority
            CheckBox1.Checked = myCmpEvent.IsHTML

            ' A throwaway MailMessage provides the AttachmentCollection the form keeps.
            Dim mcMsg As New MailMessage
            mcAttach = mcMsg.Attachments
            ' Only paths that still exist are turned back into attachments. An empty saved list
            ' splits into one empty string, which fails File.Exists and adds nothing.
            For Each attached As String In myCmpEvent.AttachList
                If (System.IO.File.Exists(attached)) Then
                    Dim mcAttachFile As New Attachment(attached)
                    Dim disposition As ContentDisposition = mcAttachFile.ContentDisposition
                    disposition.CreationDate = System.IO.File.GetCreationTime(attached)
                    disposition.ModificationDate = System.IO.File.GetLastWriteTime(attached)
                    disposition.ReadDate = System.IO.File.GetLastAccessTime(attached)
                    disposition.FileName = FileIO.FileSystem.GetName(attached)
                    mcAttach.Add(mcAttachFile)
                End If
            Next
            getAttachment()
        End If
        cnfgListview()
    End Sub

    Public Sub loadsender()
        SenderEmail.Items.Clear()
        SenderName.Items.Clear()
        ' Both combos are filled from the same rows in the same order, so an index in SenderEmail
        ' also points at the matching sender name.
        Dim dt As DataTable = MC_EmailAccount.MailServersDT
        For Each row As DataRow In dt.Rows
            SenderEmail.Items.Add(row(1))
            SenderName.Items.Add(row(2))
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The dialog closes with OK even when sendmails stops early at one of its checks.
        sendmails()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' After a successful save the cancel button reads "Close", so leaving then reports OK
        ' instead of Cancel.
        If Cancel_Button.Text = "Close" Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim emailfile As New System.Windows.Forms.OpenFileDialog
        emailfile.FileName = cmpemail.Text
        emailfile.DefaultExt = "htm"
        emailfile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\Emails"
        emailfile.AddExtension = True
        emailfile.Title = "MailCenter Email Files"
        emailfile.Filter = "HTML files (*.htm *.html)|*.htm;*.html|Mail Center files (*.mcf)|*.mcf|Rich Text files (*.rtf)|*.rtf|Text files (*.txt)|*.txt|All files (*.*)|*.*"

        Dim res As System.Windows.Forms.DialogResult = emailfile.ShowDialog()

        If res = System.Windows.Forms.DialogResult.OK Then
            Try
                ' The chosen file is copied into the campaign Emails folder. An "already exist"
                ' error is ignored so that picking a file already there works without a message;
                ' any other error is shown, and the name is still taken.
                FileIO.FileSystem.CopyFile(emailfile.FileName, FileIO.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\Emails\" & System.IO.Path.GetFileName(emailfile.FileName))
            Catch ex As Exception
                If InStr(LCase(ex.Message), "already exist") = 0 Then
                    MsgBox(ex.Message)
                End If
            End Try
            cmpemail.Text = System.IO.Path.GetFileName(emailfile.FileName)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenMailList()
    End Sub
    Public Sub OpenMailList()
        Dim MailListfile As New System.Windows.Forms.OpenFileDialog
        ' Both the "Email List" browse button and list source 0 with an empty file name lead here.
        ' The list is copied into the campaign folder, then read back from that copy.
        MailListfile.FileName = cmpmaillist.Text
        MailListfile.DefaultExt = "raw"
        MailListfile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\MailList"
        MailListfile.AddExtension = True
        MailListfile.Title = "MailCenter Mail List Files"
        MailListfile.Filter = "Email List files (*.raw)|*.raw|Mail Center files (*.bmc *.txt)|*.bmc;*.txt|All files (*.*)|*.*"

        Dim res As System.Windows.Forms.DialogResult = MailListfile.ShowDialog()

        If res = System.Windows.Forms.DialogResult.OK Then
            Try
                FileIO.FileSystem.CopyFile(MailListfile.FileName, FileIO.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\MailList\" & System.IO.Path.GetFileName(MailListfile.FileName))
            Catch ex As Exception
                If InStr(LCase(ex.Message), "already exist") = 0 Then
                    MsgBox(ex.Message)
                End If
            End Try
            cmpmaillist.Text = System.IO.Path.GetFileName(MailListfile.FileName)
            MailList = mfile.GetMailListFile(FileIO.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\MailList\" & cmpmaillist.Text)
            myCmpEvent.MailList = cmpmaillist.Text
            ' If the dialog is cancelled, MailList and the file name stay as they were.
            Label3.Text = "Email List: " & MailList.Rows.Count & " Clients listed"
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        myCmpEvent.EventName = cmpname.Text
        myCmpEvent.EmailFile = cmpemail.Text
        ' Date and time are stored as the pickers' display text, which Load parses back with
        ' DateTime.Parse.
        myCmpEvent.LaunchDate = Eventdate.Text
        myCmpEvent.LaunchTime = EventTime.Text
        If SenderEmail.SelectedIndex >= 0 Then
            myCmpEvent.SenderEmail = SenderEmail.SelectedIndex + 1
        Else
            Dim resp As MsgBoxResult = MsgBox("No emails account selected! Campaign will not launch!" & vbCr & "Continue?", MsgBoxStyle.YesNo, "Campaign Launcher")
            If resp = MsgBoxResult.No Then
                Exit Sub
            Else
                ' SelectedIndex is -1 here, so the stored account is 0.
                myCmpEvent.SenderEmail = SenderEmail.SelectedIndex + 1
            End If
        End If


        myCmpEvent.SenderName = SenderName.Text
        myCmpEvent.Subject = mailsubject.Text

        ' A list taken from the grid is first written to "<event name>.raw". The file name is set
        ' before the combo goes back to 0, because that change fires SelectedIndexChanged, and
        ' that handler reloads MailList from cmpmaillist.Text instead of opening the browse
        ' dialog.
        If ComboBox1.SelectedIndex > 0 Then
            SaveMailList()
            cmpmaillist.Text = myCmpEvent.EventName & ".raw"
            ComboBox1.SelectedIndex = 0
        End If

        myCmpEvent.ListSource = ComboBox1.SelectedIndex
        myCmpEvent.MailList = cmpmaillist.Text
        myCmpEvent.Priority = ComboBox2.SelectedIndex
        myCmpEvent.IsHTML = CheckBox1.Checked

        Dim attachList As String = ""
        For Each myAttachment As Attachment In mcAttach
            ' The file stream's name is the full path, which the load path and mailsender look for.
            attachList &= CType(myAttachment.ContentStream, IO.FileStream).Name & ","
        Next
        ' Full paths are joined with commas, the trailing comma is trimmed, and the result is
        ' split again; with no attachments the result is one empty string.
        myCmpEvent.AttachList = attachList.Trim(",").Split(",")
        If task = "new" Then
            myCmpEvent.Status = "pending"
            myCmpEvent.Read = "0"
            Dim resp As String = cmpf.AddNewEvent(myCmpEvent)
            If resp = "ok" Then
                Cancel_Button.Text = "Close"
                task = ""
            Else
                MsgBox(resp)
            End If
        Else
            Dim resp As String = cmpf.UpdateEvent(myCmpEvent)
            If resp = "ok" Then
                Cancel_Button.Text = "Close"
            Else
                MsgBox(resp)
            End If
        End If
    End Sub

    Public Sub SaveMailList()
        ' Overwrites any earlier file of the same event name. Column 0 is the name and column 1
        ' the email, which matches the tables built by GetCurrentMailist and GetSelected.
        Dim filePath As String = FileIO.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\MailList\" & myCmpEvent.EventName & ".raw"
        Dim FS As New IO.FileStream(filePath, IO.FileMode.Create, IO.FileAccess.Write)
        Dim sw As New IO.StreamWriter(FS)
        Dim mailadd As String = ""
        For Each dr As DataRow In MailList.Rows
            ' A row with name N and email E adds "N<E>;", so the whole list ends up on one line.
            mailadd &= dr(0) & "<" & dr(1) & ">;"
        Next
        sw.WriteLine(mailadd)
        sw.Close()
        sw = Nothing
        FS = Nothing
    End Sub

    Public Sub AddAttachments()
        Dim openDlg As New OpenFileDialog
        openDlg.Title = "Open Attachment File"
        openDlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        openDlg.Filter = "All Files (*.*)|*.*|" & _
                         "HTML Files (*.htm;*.html)|*.htm|" & _
                         "Microsoft Mail Documents (*.msg)|*.msg|" & _
                         "Word Documents (*.doc)|*.doc|" & _
                         "Excel Files(*.xl*)|*.xl*|" & _
                         "Excel Worksheets (*.xls)|*.xls|" & _
                         "Excel Charts (*.xlc)|*.xlc|" & _
                         "PowerPoint Presentations (*.ppt)|*.ppt|" & _
                         "Text Files (*.txt)|*.txt"
        openDlg.Multiselect = True
        If openDlg.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        For Each attached As String In openDlg.FileNames
            ' Each file gets its creation, write and access times and its bare file name in the
            ' content disposition; RemoveAttachment and the list view match on that file name.
            Dim mcAttachFile As New Attachment(attached)
            Dim disposition As ContentDisposition = mcAttachFile.ContentDisposition
            disposition.CreationDate = System.IO.File.GetCreationTime(attached)
            disposition.ModificationDate = System.IO.File.GetLastWriteTime(attached)
            disposition.ReadDate = System.IO.File.GetLastAccessTime(attached)
            disposition.FileName = FileIO.FileSystem.GetName(attached)
            mcAttach.Add(mcAttachFile)
        Next
        getAttachment()
        SplitContainer5.Visible = True
    End Sub

    Public Sub RemoveAttachment()
        If ListView1.SelectedIndices.Count > 0 Then
            ' Only the first selected item is used, and only the first attachment with that file
            ' name is removed.
            Dim atItem As String = ListView1.SelectedItems.Item(0).Text
            For Each obj As Attachment In mcAttach
                If obj.ContentDisposition.FileName = atItem Then
                    mcAttach.Remove(obj)
                    ' Leaving the loop right after Remove keeps the For Each from going on over a
                    ' collection that has just changed.
                    Exit For
                End If
            Next
            If mcAttach.Count > 0 Then
                getAttachment()
            Else
                SplitContainer5.Visible = False
            End If
        End If
    End Sub
    Public Sub getAttachment()
        ListView1.Items.Clear()
        For Each obj As Attachment In mcAttach
            ' The text after the last dot picks the icon. A name with no dot gives "", which
            ' getIcon maps to 0.
            Dim ext() As String = obj.ContentDisposition.FileName.Split(".")
            Dim lvi As New ListViewItem(obj.ContentDisposition.FileName, getIcon(If(ext.Length > 1, ext(ext.Length - 1), "")))
            ListView1.Items.Add(lvi)
        Next
    End Sub
    Public Sub cnfgListview()
        Dim imglist As New ImageList
        ' The image order must follow the exts array in getIcon shifted by one: image 0 is the
        ' generic page and image i+1 belongs to exts(i).
        imglist.Images.Add(My.Resources.page)
        imglist.Images.Add(My.Resources.page_white_word)
        imglist.Images.Add(My.Resources.page_white_word)
        imglist.Images.Add(My.Resources.doc_text_image)
        imglist.Images.Add(My.Resources.page_white_text)
        imglist.Images.Add(My.Resources.page_white_excel)
        imglist.Images.Add(My.Resources.doc_pdf)
        imglist.Images.Add(My.Resources.page_white_picture)
        imglist.Images.Add(My.Resources.page_white_picture)
        imglist.Images.Add(My.Resources.page_white_picture)
        imglist.Images.Add(My.Resources.page_white_picture)
        imglist.Images.Add(My.Resources.doc_music)
        imglist.Images.Add(My.Resources.page_white_zip)
        imglist.ImageSize = New System.Drawing.Size(16, 16)
        ListView1.LargeImageList = imglist
        ListView1.View = View.Tile
    End Sub
    ''' <summary>
    ''' Matches without regard to case, so "PDF" finds "pdf" at position 5 and returns 6, the pdf
    ''' icon; an unknown extension returns 0.
    ''' </summary>
    Public Function getIcon(ByVal ext As String) As Integer
        Dim exts() As String = {"doc", "docx", "rtf", "txt", "xls", "pdf", "jpg", "gif", "bmp", "png", "mp3", "zip"}
        getIcon = 0
        For i As Integer = 0 To UBound(exts)
            If LCase(ext) = exts(i) Then
                getIcon = i + 1
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Builds the user name (or "guest" when none), a "-", then the current date and time with
    ''' slashes, colons, spaces and AM/PM removed. sendmails later splits this on "-" into a user
    ''' part and a time part.
    ''' </summary>
    Public Function CampaignID() As String
        Dim mlog As New zenroRioReg
        Dim usrName As String = mlog.UserName
        If usrName = "" Then usrName = "guest"

        CampaignID = usrName & "-" & Now

        CampaignID = Replace(CampaignID, "/", "")
        CampaignID = Replace(CampaignID, ":", "")
        CampaignID = Replace(CampaignID, " ", "")
        CampaignID = Replace(CampaignID, "PM", "")
        CampaignID = Replace(CampaignID, "AM", "")

    End Function

    ''' <summary>
    ''' MailList must already be loaded before launch, by the list source combo, browsing, or
    ''' editing an existing event; without it the launch stops with a message.
    ''' </summary>
    Public Sub sendmails()
        Dim trl As TrialVersion = CSMS_RegInfo.GetTrial

        If MailList Is Nothing Then
            MsgBox("No mail list selected! Campaign will not launch!", MsgBoxStyle.Information, "ZENMEZO Mail Center")
            Exit Sub
        End If
        Dim numClient As Integer = MailList.Rows.Count
        ' Limits apply only when the product is not activated. A registered trial rejects more
        ' than 1001 rows and an unregistered one more than 501; with 1002 rows the message reports
        ' 1001.
        If Not CSMS_RegInfo.zenrorioActivate Then
            If trl.IsRegistered Then
                If numClient > 1001 Then
                    numClient -= 1
                    MsgBox("Send list is too large maximum 1000 emails for registered trial version, your list is " & numClient & "emails Cut down the list and try again", MsgBoxStyle.Information, "ZENMEZO Mail Center")
                    Exit Sub
                End If
            Else
                If numClient > 501 Then
                    numClient -= 1
                    MsgBox("Send list is too large maximum 500 emails for none register trial version, your list is " & numClient & "emails Cut down the list and try again" & vbCr & "You'r not login, if you are a registered user then you must login", MsgBoxStyle.Information, "ZENMEZO Mail Center")
                    Exit Sub
                End If
            End If
        End If

        Dim MailID As String() = Split(myCmpEvent.MailID, "-")
        ' The first two "-" pieces of the ID, the subject and the row count go to CampaignUpdate.
        MC_EmailAccount.CampaignUpdate(MailID(0), MailID(1), mailsubject.Text, numClient)
        ' Launch date and time are overwritten with the actual start moment, and the event is
        ' saved as "running" before the sender process starts.
        myCmpEvent.LaunchDate = Today
        myCmpEvent.LaunchTime = TimeOfDay
        myCmpEvent.Status = "running"
        Dim resp As String = cmpf.UpdateEvent(myCmpEvent)
        ' Spaces become "+" so each name reaches mailsender.exe as one argument; campaign "Spring
        ' Sale" with event "Week 1" gives "Spring+Sale Week+1".
        Dim arguments As String = myCmpEvent.CampaignName.Replace(" ", "+") & " " & myCmpEvent.EventName.Replace(" ", "+")
        Dim mch As New mcImageHost
        Dim logstat As String = mch.LogMailStatus(myCmpEvent.MailID, numClient, myCmpEvent.EventName)
        Process.Start(IO.Path.Combine(Application.StartupPath, "mailsender.exe"), arguments)
    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        AddAttachments()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the selected email file from the campaign Emails folder in the browser, using only
        ' the stored file name.
        Process.Start("IExplore.exe", FileIO.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\Emails\" & cmpemail.Text)
    End Sub

    ''' <summary>
    ''' Copies the first three cells of every row in the MailingClients grid and stamps each row
    ''' with today's date. AcceptChanges leaves all rows in the Unchanged state.
    ''' </summary>
    Public Function GetCurrentMailist() As DataTable
        Dim myDt As New DataTable("MailingList")
        Dim columnNames As String() = {"Name", "Email", "Status", "Date"}
        For Each columnName As String In columnNames
            myDt.Columns.Add(columnName)
        Next
        With MailCenter.MailingClients
            For Each r As DataGridViewRow In .Rows
                Dim row As DataRow = myDt.NewRow
                row.BeginEdit()
                row(0) = r.Cells(0).Value
                row(1) = r.Cells(1).Value
                row(2) = r.Cells(2).Value
                row(3) = Today
                row.EndEdit()
                myDt.Rows.Add(row)

            Next
        End With
        myDt.AcceptChanges()
        Return myDt
    End Function

    ''' <summary>
    ''' Same as GetCurrentMailist but reads only the grid's selected rows, so no selection gives an
    ''' empty table rather than Nothing.
    ''' </summary>
    Public Function GetSelected() As DataTable
        Dim myDt As New DataTable("MailingList")
        Dim columnNames As String() = {"Name", "Email", "Status", "Date"}
        For Each columnName As String In columnNames
            myDt.Columns.Add(columnName)
        Next
        With MailCenter.MailingClients
            For Each r As DataGridViewRow In .SelectedRows
                Dim row As DataRow = myDt.NewRow
                row.BeginEdit()
                row(0) = r.Cells(0).Value
                row(1) = r.Cells(1).Value
                row(2) = r.Cells(2).Value
                row(3) = Today
                row.EndEdit()
                myDt.Rows.Add(row)

            Next
        End With
        myDt.AcceptChanges()
        Return myDt

    End Function

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Source 0 is a list file, 1 is the whole client grid, and 2 is the selected grid rows.
        Select Case ComboBox1.SelectedIndex
            Case 0
                If cmpmaillist.Text.Length > 0 Then
                    MailList = mfile.GetMailListFile(FileIO.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\MailList\" & cmpmaillist.Text)
                Else
                    OpenMailList()
                End If
            Case 1
                MailList = GetCurrentMailist()
            Case 2
                MailList = GetSelected()
        End Select
        ' The count label is skipped when no list has been loaded, for example when the browse
        ' dialog was cancelled.
        If MailList IsNot Nothing Then Label3.Text = "Email List: " & MailList.Rows.Count & " Clients listed"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Passes whatever MailList holds at this moment, which may still be Nothing.
        Dim quickListView As New QuickListView(MailList)
        quickListView.Show()
    End Sub

End Class
