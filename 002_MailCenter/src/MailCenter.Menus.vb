' Menu, tray, drag-and-drop and help handlers of the main mail form, most of which pass straight
' on to a helper here or to another form. The filter helpers revolve around one file, befilename,
' with one address per line, and the BlockMailClients grid. AddToFilter merges the grid's selected
' rows into that list, UpdateList rewrites the file from the whole grid, ViewFilteredMailList
' fills the grid from getBadEmail, and ExportFilter copies the file elsewhere. In both grids
' column 1 carries the email address. Compose commands set mailallclients.SendToList.SelectedIndex
' before showing that form and calling openMail or NewMail.
Imports System.IO
Partial Public Class MailCenter
    Inherits System.Windows.Forms.Form

    '---create a bad email file

    Private Sub AddToFilter()
        ' getBadEmail is called before the FileMode.Create stream below empties befilename, and
        ' the whole list, old entries and new, is then written back from bmail.
        Dim bmail As Object = getBadEmail()
        ' Counts only addresses actually appended, not every selected row, for the status text.
        Dim bmailcounts As Integer = 0
        Dim listed As Boolean
        Dim mfstream As New FileStream(befilename, FileMode.Create, FileAccess.Write)
        Dim mcwritestream As New StreamWriter(mfstream)
        Try


            ' Each selected row's column 1 is searched for linearly in bmail. A duplicate within
            ' the selection is appended only once, because its first copy is already in bmail when
            ' the second copy is checked.
            For Each brow As DataGridViewRow In BlockMailClients.SelectedRows
                listed = False
                Dim k As Integer
                For k = 0 To UBound(bmail, 1)
                    If bmail(k) = brow.Cells(1).Value Then
                        'The email already exist in the bad email list

                        listed = True
                        Exit For


                    End If
                Next
                If listed = False Then

                    'if it is not in the list then add it

                    ReDim Preserve bmail(UBound(bmail, 1) + 1)
                    bmail(UBound(bmail, 1)) = brow.Cells(1).Value
                    bmailcounts += 1


                End If


            Next

            ' Writes the full merged list in order, existing entries first and then the newly
            ' added ones.
            For i As Integer = 0 To UBound(bmail, 1)
                mcwritestream.WriteLine(bmail(i))
            Next
            ' For example, with 3 rows selected and 1 already listed, the text reads "2 of 3 added
            ' successfully".
            mcstatus.Text = bmailcounts & " of " & BlockMailClients.SelectedRows.Count & " added successfully"
        Catch ex As Exception
            mcstatus.Text = ex.Message
        Finally
            ' Closing the writer flushes it and closes the underlying FileStream. It sits in
            ' Finally so the file is released on an error too.
            mcwritestream.Close()

            mcwritestream = Nothing
            mfstream = Nothing

        End Try


    End Sub
    ''' <summary>
    ''' Reloads the list through getBadEmail on every call and returns True on the first entry equal
    ''' to email.
    ''' </summary>
    Function isBadEmail(ByVal email As String) As Boolean
        Dim badMails As Object = getBadEmail()

        For i As Integer = 0 To UBound(badMails, 1)
            If email = badMails(i) Then
                Return True


            End If

        Next
        Return False

    End Function
    ''' <summary>
    ''' Checks the addresses currently shown in BlockMailClients column 1, not the filter file.
    ''' </summary>
    Function isListed(ByVal email As String) As Boolean

        For Each rows As DataGridViewRow In BlockMailClients.Rows

            If rows.Cells(1).Value = email Then
                Return True
            End If

        Next

        Return False
    End Function

    Private Sub ViewFilteredMailListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFilteredMailListToolStripMenuItem.Click
        ViewFilteredMailList()

    End Sub
    ''' <summary>
    ''' Replaces the grid contents with the filter list. Each address fills columns 0 and 1, with
    ''' the tag "bad" and a dash placeholder in the last column.
    ''' </summary>
    Private Sub ViewFilteredMailList()

        Dim bmail As Object = getBadEmail()
        BlockMailClients.Rows.Clear()
        For i As Integer = 0 To UBound(bmail, 1)
            Dim line As String() = New String(3) {bmail(i), bmail(i), "bad", "--------"}

            BlockMailClients.Rows.Add(line)



        Next
        ' Leaves no row selected, so AddToFilter acts only on rows the user picks afterwards.
        BlockMailClients.ClearSelection()
    End Sub

    Private Sub ExportFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportFilterToolStripMenuItem.Click
        ExportFilter()
    End Sub
    Sub ExportFilter()
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MailCenter"
        SaveFileDialog1.Filter = "Mail Center files (*.bmf *.txt)|*.bmf;*.txt"
        SaveFileDialog1.DefaultExt = "bmf"

        Dim dres As DialogResult = SaveFileDialog1.ShowDialog
        ' Only Cancel stops the export; any other result goes on with the chosen file name.
        If dres = Windows.Forms.DialogResult.Cancel Then
            Exit Sub

        End If
        Dim exportFilename As String = SaveFileDialog1.FileName

        Try
            ' The dialog has asked before an existing target is replaced, so the copy overwrites it.
            FileIO.FileSystem.CopyFile(befilename, exportFilename, True)
            mcstatus.Text = "Export successfully"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub UpdateListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateListToolStripMenuItem.Click
        UpdateList()
    End Sub
    ''' <summary>
    ''' Makes the grid the filter: the file is rebuilt from column 1 of every row, in grid order, so
    ''' rows removed from the grid drop out of the file. There is no Try, so file errors reach the
    ''' menu handler.
    ''' </summary>
    Private Sub UpdateList()

        If FileIO.FileSystem.FileExists(befilename) Then

            FileIO.FileSystem.DeleteFile(befilename)

        End If
        Dim mfstream As New FileStream(befilename, FileMode.Create, FileAccess.Write)
        Dim mcwritestream As New StreamWriter(mfstream)
        For Each brow As DataGridViewRow In BlockMailClients.Rows
            mcwritestream.WriteLine(brow.Cells(1).Value)

        Next
        mcwritestream.Close()

        mcwritestream = Nothing
        mfstream = Nothing
    End Sub

    Public Sub Shutdown()

        ' Hides the tray icon before exiting so it does not linger in the notification area.
        NotifyIcon1.Visible = False
        Application.Exit()

    End Sub
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click, ExitToolStripMenuItem.Click
        Shutdown()

    End Sub

    Private Sub LogoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoutToolStripMenuItem.Click

        ' MCLogin decides the direction. Logout clears the flag here; the login branch only
        ' updates the menu, and only when BT_Login returns OK.
        If BT_Login.MCLogin = True Then
            Dim user As MailUser = New MailUser
            user.Autologin = False
            LogoutToolStripMenuItem.Text = "Login"
            LogoutToolStripMenuItem.Image = My.Resources.door

            BT_Login.MCLogin = False

        Else
            Dim result As DialogResult = BT_Login.ShowDialog()
            If result = Windows.Forms.DialogResult.OK Then
                LogoutToolStripMenuItem.Text = "Logout"
                LogoutToolStripMenuItem.Image = My.Resources.door_in
            End If

        End If


    End Sub

    Private Sub MailSenderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailSenderToolStripMenuItem.Click
        mailallclients.Show()

    End Sub

    Private Sub MailCenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailCenterToolStripMenuItem.Click
        Me.Show()
    End Sub

    Private Sub CombineListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombineListToolStripMenuItem.Click
        GetEmailContacts()

    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        MailingClients.SelectAll()

    End Sub

    Private Sub EmailFullListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailFullListToolStripMenuItem.Click

        ' Index 2 selects the full list. It is set before Show and openMail so the form sees it
        ' when opening the mail.
        mailallclients.SendToList.SelectedIndex = 2
        mailallclients.Show()
        mailallclients.openMail()


    End Sub

    Private Sub EmailSelectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailSelectionsToolStripMenuItem.Click

        mailallclients.SendToList.SelectedIndex = 1
        mailallclients.Show()
        mailallclients.openMail()
    End Sub

    Private Sub AddToCcAddressToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToCcAddressToolStripMenuItem2.Click
        AddToCCs()
    End Sub

    Sub AddToCCs()
        Dim cclist As String = ""
        For Each rows As DataGridViewRow In MailingClients.SelectedRows

            ' Builds entries as name<address>; so two rows give "name1<addr1>;name2<addr2>;",
            ' which is appended to whatever the Cc box already holds.
            cclist &= rows.Cells(0).Value & "<" & rows.Cells(1).Value & ">;"

        Next


        mailallclients.Show()
        mailallclients.ccs.Text = mailallclients.ccs.Text & cclist
        ' Reveals the panel that holds the Cc box.
        mailallclients.SplitContainer3.Visible = True
    End Sub

    Private Sub CheckMailListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckMailListToolStripMenuItem.Click
        CheckList()
    End Sub

    Private Sub MergeFilterFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MergeFilterFileToolStripMenuItem.Click
        MergeFilter()


    End Sub

    Private Sub ViewFilterListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewFilterListToolStripMenuItem.Click
        ViewFilteredMailList()
    End Sub

    Private Sub ExportFilterListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportFilterListToolStripMenuItem.Click
        ExportFilter()
    End Sub

    Private Sub UpdateFilterListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateFilterListToolStripMenuItem.Click
        UpdateList()
    End Sub

    Private Sub AddSelectionToFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSelectionToFilterToolStripMenuItem.Click
        AddToFilter()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()

    End Sub

    Private Sub MailingClients_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MailingClients.DragDrop

        ' Drops that carry no files are ignored.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Dim filePaths() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            Dim ext As String
            For i As Integer = 0 To filePaths.Length - 1
                Dim filePath As String = filePaths(i)


                ' The extension is lowercased before matching. .raw files go to LoadRaw, .bmc and
                ' .txt files go to getMaillist, and other files are skipped. Each Select Case
                ' tests one Boolean, so at most one branch runs per file.
                ext = Path.GetExtension(filePath)
                Select Case LCase(ext) = ".raw"
                    Case True
                        LoadRaw(filePath)

                    Case Else
                End Select

                Select Case LCase(ext) = ".bmc"
                    Case True
                        getMaillist(filePath)

                    Case Else
                End Select

                Select Case LCase(ext) = ".txt"
                    Case True
                        getMaillist(filePath)

                    Case Else
                End Select

            Next i

        End If

    End Sub

    Private Sub MailingClients_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MailingClients.DragEnter
        ' Only file drops get an allowed effect; for other data the effect is left unchanged.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If

    End Sub

    Private Sub MailingClients_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MailingClients.DragOver

        If Not (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            ' The drag content does not contain File Drop data.
            ' Show NO icon.
            e.Effect = DragDropEffects.None
            mcstatus.Text = "None - no string data."
        Else
            ' The drag content does contain File Drop data.
            mcstatus.Text = "Drag File to Work space"
        End If

    End Sub

    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Toggles the menu strip's visibility on each call.
        If MenuStrip1.Visible = True Then
            MenuStrip1.Visible = False
        Else
            MenuStrip1.Visible = True

        End If

    End Sub

    Private Sub EmailClientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailClientToolStripMenuItem.Click
        mailallclients.Show()
    End Sub

    Private Sub NewMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewMessageToolStripMenuItem.Click

        mailallclients.mailsubject.Text = ""
        mailallclients.SendToList.SelectedIndex = 0
        mailallclients.Show()
        mailallclients.NewMail()

    End Sub

    Private Sub OpenMailMessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenMailMessageToolStripMenuItem.Click
        mailallclients.SendToList.SelectedIndex = 0
        mailallclients.Show()
        mailallclients.openMail()
    End Sub

    Private Sub AddNewContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewContactsToolStripMenuItem.Click
        Dim df As DialogResult = ContactBookForm.ShowDialog()
        If df = Windows.Forms.DialogResult.OK Then
            ' Reloads the whole ContactBook table and appends every contact, including ones
            ' already in the grid. r(1) and r(2) are ContactName and EmailAddress, following
            ' MCDB's column order, and rows are tagged "cnt".
            Dim CB As MailCenterClients.MailCenterDS = New MailCenterClients.MailCenterDS
            Dim Mycnt As DataSet = New DataSet
            Mycnt = CB.MCDB(Mycnt)
            For Each r As DataRow In Mycnt.Tables("ContactBook").Rows

                MailingClients.Rows.Add(r(1), r(2), "cnt", "")

            Next

        End If

    End Sub

    Private Sub ActivateMailcenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateMailcenterToolStripMenuItem.Click
        Dim df As DialogResult = LicenceKeyDialog.ShowDialog()
        If df = Windows.Forms.DialogResult.OK Then
            ' MsgBox returns a MsgBoxResult, and its Yes value, 6, matches DialogResult.Yes in the
            ' comparison below.
            df = MsgBox("Mail Center Activation Successful!" & vbCr & "Register ZENMEZO MailCenter Now?", MsgBoxStyle.YesNo, "ZENMEZO Mailcenter")
            If df = Windows.Forms.DialogResult.Yes Then
                ' The main form stays hidden while the registration dialog is open and is shown
                ' again whatever the dialog returns.
                Me.Hide()
                df = RegisterMailCenter.ShowDialog
                If df = Windows.Forms.DialogResult.OK Then
                    MsgBox("Registration Successful", MsgBoxStyle.OkOnly, "ZENMEZO Mailcenter")
                End If

                Me.Show()
            End If

        End If
    End Sub

    Private Sub RegisterMailcenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterMailcenterToolStripMenuItem.Click
        Me.Hide()
        Dim df As DialogResult = RegisterMailCenter.ShowDialog
        If df = Windows.Forms.DialogResult.OK Then
            MsgBox("Registration Successful", MsgBoxStyle.OkOnly, "ZENMEZO Mailcenter")
        End If
        Me.Show()
    End Sub
    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked

        ' Runs only while the licence is not yet activated.
        If MailCenterSettings.CSMS_RegInfo.zenrorioActivate() = False Then
            Dim dr As DialogResult = LicenceKeyDialog.ShowDialog
            If dr = Windows.Forms.DialogResult.OK Then

                Dim creg As zenroRioReg = New zenroRioReg
                Dim cusexist As Boolean = False

                ' cusexist ends True when there is no user name, or when the members web service
                ' reports that the name does not exist.
                If Not String.IsNullOrEmpty(creg.UserName) Then
                    Dim smem As MailCenterMembers.McMembersSoapClient = New MailCenterMembers.McMembersSoapClient
                    If smem.UserExist(creg.UserName) = False Then
                        cusexist = True
                    End If
                Else
                    cusexist = True
                End If


            End If



        End If

    End Sub


    Private Sub MyCampaignsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyCampaignsToolStripMenuItem1.Click, MyCampaignToolStripMenuItem.Click
        CampaignsFolder.Show()
    End Sub
    Private Sub UserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGuideToolStripMenuItem.Click
        ZALTEREXHelp.Show()
    End Sub

    Private Sub UsersGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersGuideToolStripMenuItem.Click
        ZALTEREXHelp.Show()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ZALTEREXHelp.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        OptionsPanelDialog.ShowDialog()
    End Sub
    ''' <summary>
    ''' Fills BlockMailClients with bounced recipients read from the files of a chosen folder, which
    ''' can then be added to the filter.
    ''' </summary>
    Private Sub ReturnToSenderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReturnToSenderToolStripMenuItem.Click
        Dim failedlist As New List(Of String)
        Dim fbd As New FolderBrowserDialog
        Dim diag As DialogResult = fbd.ShowDialog

        If diag = Windows.Forms.DialogResult.OK Then

            BlockMailClients.Rows.Clear()

            ' Only files directly in the chosen folder are read, not subfolders.
            For Each fn As String In Directory.GetFiles(fbd.SelectedPath)
                For Each line As String In File.ReadLines(fn)
                    ' Only the first such header in each file is used; Exit For stops
                    ' File.ReadLines from reading the rest.
                    If line.StartsWith("X-Failed-Recipients:") Then
                        Dim dmline As String() = line.Split(":")
                        If dmline.Length <= 1 Then
                            Exit For
                        End If
                        ' For "X-Failed-Recipients: user@host", dmline(1) is " user@host", column
                        ' 0 gets " user" and column 1 gets the trimmed "user@host".
                        Dim remline As String() = dmline(1).Split("@")

                        BlockMailClients.Rows.Add(remline(0), dmline(1).Trim(" "), "bad")
                        Exit For

                    End If
                Next


            Next

        End If


    End Sub
End Class
