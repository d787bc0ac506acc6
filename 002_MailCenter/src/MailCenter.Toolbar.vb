' Loads, checks, filters and saves the mailing lists shown in two grids: MailingClients holds
' accepted addresses, and BlockMailClients holds rejected ones tagged "err", "bad" or "rep". Each
' candidate address goes through IsValidEmail (format), then isBadEmail (known-bad list), then
' EmailExist (already listed), and the first check it fails decides which block tag it gets.
' csfilename carries the current list path from the open, save-as and workspace handlers to the
' load and save calls. btnSave.Enabled doubles as the unsaved-changes flag, and SaveBlock decides
' whether a save also writes the block list. OpenFileDialog1 is shared by every opener, so each
' one resets the properties it needs before showing it.
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class MailCenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the list being edited; the open dialogs, Save As and the workspace button set it,
    ''' and the Save menu shows it in the title.
    ''' </summary>
    Public Property csfilename As String

    ''' <summary>
    ''' Imports a ';'-separated raw list. Accepted addresses are appended to MailingClients, which
    ''' is not cleared here, so EmailExist also sees rows added earlier from the same file and tags
    ''' repeats as "rep".
    ''' </summary>
    Sub LoadRaw(filename As String)
        Try
            Using reader As StreamReader = New StreamReader(filename)
                Dim line As String
                Dim added As Integer = 0
                Dim errors As Integer = 0
                Dim cnt As Integer = 0
                Dim Badmails As Integer = 0
                Dim Repeated As Integer = 0
                Dim i As Integer
                Dim em() As String, eml() As String

                ' Only the block grid is reset, so its tallies and rows describe this import
                ' alone.
                BlockMailClients.Rows.Clear()
                Do
                    line = reader.ReadLine
                    If line Is Nothing Then
                        Exit Do
                    End If
                    em = Split(line, ";")
                    ' A last entry with no closing ';' gets the empty slot that one would give.
                    If Trim(em(UBound(em))) <> "" Then ReDim Preserve em(UBound(em) + 1)
                    cnt += UBound(em)
                    ' Stops before the trailing empty slot. Blank pieces between two ';' are still
                    ' visited and fail IsValidEmail, so they land in the block grid as "err".
                    For i = 0 To UBound(em) - 1
                        If InStr(em(i), "<") > 0 Then
                            eml = Split(Replace(em(i), ">", ""), "<")
                            eml(1) = Trim(eml(1))
                            If IsValidEmail(eml(1)) Then
                                If Not isBadEmail(eml(1)) Then
                                    'Add to list if Not Repeated
                                    If Not EmailExist(eml(1)) Then
                                        Dim newClient() As String
                                        ' Named entries are tagged "---", while bare addresses
                                        ' below get "ok".
                                        newClient = New String() {eml(0), eml(1), "---", Today}
                                        MailingClients.Rows.Add(newClient)
                                        added += 1
                                    Else
                                        ' Put to Repeated list
                                        Dim repClient() As String
                                        repClient = New String() {eml(0), eml(1), "rep", Today}
                                        BlockMailClients.Rows.Add(repClient)
                                        Repeated += 1
                                    End If

                                Else
                                    ' Push to Badmails list
                                    Dim badClient() As String
                                    badClient = New String() {eml(0), eml(1), "bad", Today}
                                    BlockMailClients.Rows.Add(badClient)
                                    Badmails += 1
                                End If
                            Else
                                ' Push to Errors list
                                Dim errClient() As String
                                errClient = New String() {eml(0), eml(1), "err", Today}
                                BlockMailClients.Rows.Add(errClient)
                                errors += 1
                            End If
                        Else
                            em(i) = Trim(em(i))
                            If IsValidEmail(em(i)) Then
                                If Not isBadEmail(em(i)) Then
                                    If Not EmailExist(em(i)) Then
                                        Dim newClient() As String
                                        eml = Split(em(i), "@")
                                        newClient = New String() {eml(0), em(i), "ok", Today}
                                        MailingClients.Rows.Add(newClient)
                                        added += 1
                                    Else
                                        Dim names() As String
                                        names = Split(em(i), "@")
                                        Dim repClient() As String
                                        repClient = New String() {names(0), em(i), "rep", Today}
                                        BlockMailClients.Rows.Add(repClient)
                                        Repeated += 1
                                    End If

                                Else
                                    ' Push to Badmails list
                                    Dim badClient() As String
                                    ' Bad and malformed bare entries have no name part, so the raw
                                    ' text fills both the name and the address columns.
                                    badClient = New String() {em(i), em(i), "bad", Today}
                                    BlockMailClients.Rows.Add(badClient)
                                    Badmails += 1
                                End If
                            Else
                                ' Push to Errors list
                                Dim errClient() As String
                                errClient = New String() {em(i), em(i), "err", Today}
                                BlockMailClients.Rows.Add(errClient)
                                errors += 1
                            End If
                        End If

                    Next
                Loop While line IsNot Nothing

                ' Total is cnt, the number of entries read, including blank ones. The other four
                ' counts add up to it.
                mcstatus.Text = "Add = " & added & " Err = " & errors & " Bad = " & Badmails & " Rep = " & Repeated & " Total = " & cnt
                ' Enabling Save marks the list as changed, which the workspace button checks
                ' before discarding.
                btnSave.Enabled = True
            End Using

        Catch e As Exception
            ' A read failure keeps any rows added before it; the selection is cleared either way.
            MsgBox("The file could not be read:" & vbCrLf + e.Message)
        End Try
        MailingClients.ClearSelection()

    End Sub

    Public Function IsValidEmail(ByVal strIn As String) As Boolean
        ' Return true if strIn is in valid e-mail format. 
        Return Regex.IsMatch(strIn, "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+" & _
          "\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$")

    End Function

    ''' <summary>
    ''' Reads the known-bad list at befilename, one trimmed line per element. With a missing or
    ''' empty file it returns the initial one-slot array, whose only element is Nothing.
    ''' </summary>
    Function getBadEmail()

        Dim badmails As Object = New Object(0) {}
        Dim i As Integer = 0

        Try
            Using reader As StreamReader = New StreamReader(befilename)
                Dim line As String
                Do
                    line = reader.ReadLine
                    If line Is Nothing Then
                        Exit Do
                    End If
                    ' The array grows one slot per line; slot 0 already exists, so the first line
                    ' reuses it.
                    ReDim Preserve badmails(i)
                    badmails(i) = Trim(line)
                    i += 1
                Loop While line IsNot Nothing
            End Using

        Catch e As Exception
            mcstatus.Text = "Nothing to show"
        End Try

        Return badmails

    End Function

    ''' <summary>
    ''' Same reading as getBadEmail, but from a chosen path, and it reports failures in a message
    ''' box instead of the status bar.
    ''' </summary>
    Function getBadEmailFile(ByVal filename As String)

        Dim badmails As Object = New Object(0) {}
        Dim i As Integer = 0

        Try
            Using reader As StreamReader = New StreamReader(filename)
                Dim line As String
                Do
                    line = reader.ReadLine
                    If line Is Nothing Then
                        Exit Do
                    End If
                    ReDim Preserve badmails(i)
                    badmails(i) = Trim(line)
                    i += 1
                Loop While line IsNot Nothing
            End Using

        Catch e As Exception
            MsgBox("The file could not be read:" & vbCrLf + e.Message)
        End Try

        Return badmails

    End Function


    Private Sub btnAddtocntct_Click(sender As System.Object, e As System.EventArgs) Handles btnAddtocntct.Click


        ' Activate to work with form for new entry
        If cntct_email.Text = "" Then Exit Sub

        ' The name defaults to the untrimmed address text, while the stored address is trimmed.
        If cntct_name.Text = "" Then cntct_name.Text = cntct_email.Text

        Dim newEmail As String
        newEmail = Trim(cntct_email.Text)

        If IsValidEmail(newEmail) Then

            If EmailExist(newEmail) Then
                MsgBox("this Email address already in your list")
                cntct_email.Focus()
            Else
                btnSave.Enabled = True
                Dim newClient() As String
                ' Hand-typed entries are tagged "new" to set them apart from imported ones.
                newClient = New String() {cntct_name.Text, newEmail, "new", Today}
                MailingClients.Rows.Add(newClient)
                cntct_email.Text = String.Empty
                cntct_name.Text = String.Empty
                cntct_name.Focus()
            End If
        Else
            MsgBox("Email Address format error")
            cntct_email.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Linear scan of column 1 (the address) in MailingClients. It returns True at the first exact
    ''' match; otherwise the preset False is the result.
    ''' </summary>
    Public Function EmailExist(eml As String) As Boolean
        EmailExist = False

        For Each row As DataGridViewRow In MailingClients.Rows
            If row.Cells(1).Value = eml Then
                Return True
            End If
        Next
    End Function

    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs)
        workspaceToolStripButton1.Image = My.Resources.Resources.bookmark_book_open
        MailingClients.Rows.Clear()
        myclients()
        MailingClients.Select()
    End Sub

    Private Sub AddToCCAddressToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AddToCCAddressToolStripMenuItem.Click
        ' Both CC menu items share AddToCCs.
        Call AddToCCs()
    End Sub

    Private Sub AddToCCAddressToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AddToCCAddressToolStripMenuItem1.Click
        Call AddToCCs()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Call UpdateMailList()
        ' The block list is written only when SaveBlock is set; loading the default block list
        ' clears it.
        If SaveBlock Then
            Call UpdateBlockList()
        End If
        ' Disabling Save clears the unsaved flag.
        btnSave.Enabled = False

    End Sub

    Private Sub btnFind_Click(sender As System.Object, e As System.EventArgs) Handles btnFind.Click

        MailingClients.ClearSelection()

        For Each row As DataGridViewRow In MailingClients.Rows
            ' Substring match on the address column. An empty search text makes InStr return 1,
            ' which selects every non-empty address cell.
            If InStr(row.Cells(1).Value, searchtext.Text) > 0 Then
                row.Cells(1).Selected = True
            End If
        Next

        ' Matches are marked in both grids, each starting from a cleared selection.
        BlockMailClients.ClearSelection()

        For Each row As DataGridViewRow In BlockMailClients.Rows
            If InStr(row.Cells(1).Value, searchtext.Text) > 0 Then
                row.Cells(1).Selected = True
            End If
        Next
        searchtext.SelectAll()
        searchtext.Focus()

    End Sub

    Private Sub EmailSelectedToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EmailSelectedToolStripMenuItem.Click
        ' The index preselects an entry in the send form's SendToList before the form opens; the
        ' two "email selected" items both use 1.
        mailallclients.SendToList.SelectedIndex = 1
        mailallclients.Show()
    End Sub


    Private Sub FullListToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FullListToolStripMenuItem.Click
        mailallclients.SendToList.SelectedIndex = 2
        mailallclients.Show()
    End Sub

    Private Sub EmailToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        mailallclients.SendToList.SelectedIndex = 0
        mailallclients.Show()
    End Sub

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        Call OpenMailFile()
    End Sub

    ''' <summary>
    ''' Single-file opener for .mcf/.html files. It clears the grid and loads through myclients once
    ''' csfilename is set.
    ''' </summary>
    Public Sub OpenEmailFile()
        OpenFileDialog1.DefaultExt = "mcf"
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Title = "Open Mailing Center Email File"
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Email files (*.mcf)|*.mcf|html files (*.htm *.html)|*.htm;*.html"
        Dim theDialog As DialogResult = OpenFileDialog1.ShowDialog()
        If theDialog = Windows.Forms.DialogResult.OK Then
            workspaceToolStripButton1.Image = My.Resources.Resources.bookmark_book
            MailingClients.Rows.Clear()
            Dim filename As String
            For Each filename In OpenFileDialog1.FileNames
                csfilename = filename
                Dim fileOnly As String = FileIO.FileSystem.GetName(csfilename)
                Me.Text = "Mail Center Clients - " & fileOnly
                Call myclients()
            Next

        End If
    End Sub

    Public Sub OpenMailFile()
        OpenFileDialog1.FileName = "NewMailList"
        OpenFileDialog1.DefaultExt = "bmc"
        OpenFileDialog1.AddExtension = True
        ' Several lists may be picked. The grid is cleared once before the loop, not between
        ' files, and csfilename is updated before each myclients call, so the title ends up
        ' showing the last file.
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.Title = "Open Mailing Center List File"
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.Filter = "Mail Center files (*.bmc *.txt)|*.bmc;*.txt|" & _
            "Email List files (*.raw)|*.raw|" & _
            "All files (*.*)|*.*"

        Dim theDialog As DialogResult = OpenFileDialog1.ShowDialog()
        If theDialog = Windows.Forms.DialogResult.OK Then
            workspaceToolStripButton1.Image = My.Resources.Resources.bookmark_book
            MailingClients.Rows.Clear()
            Dim filename As String
            For Each filename In OpenFileDialog1.FileNames
                csfilename = filename
                Dim fileOnly As String = FileIO.FileSystem.GetName(csfilename)
                Me.Text = "Mail Center Clients - " & fileOnly
                Call myclients()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Each line holds '~'-separated fields for the block columns, e.g. "a~b~c", the date fourth
    ''' when present. A missing file or a line without a "~" stops loading with no message. Rows
    ''' read before that stay.
    ''' </summary>
    Private Sub btnWorkSpace_Click(sender As System.Object, e As System.EventArgs) Handles btnWorkSpace.Click
        'default block list
        BlockMailClients.Rows.Clear()

        Dim bfile As String
        bfile = Application.StartupPath & "\data\maillist.txt"
        Try
            Using reader As StreamReader = New StreamReader(bfile)
                Dim line As String
                Dim emls() As String
                Do
                    line = reader.ReadLine
                    If line Is Nothing Then
                        Exit Do
                    End If
                    emls = Split(line, "~")
                    If UBound(emls) < 3 Then ReDim Preserve emls(3)
                    Dim newblock() As String
                    newblock = New String() {emls(0), emls(1), emls(2), emls(3)}
                    BlockMailClients.Rows.Add(newblock)
                Loop While line IsNot Nothing

            End Using

        Catch e2 As Exception
        End Try

        ' The grid now matches the stored list, so saves skip writing the block list until
        ' something sets SaveBlock again.
        SaveBlock = False

    End Sub

    Private Sub btnTrashcan_Click(sender As System.Object, e As System.EventArgs) Handles btnTrashcan.Click
        'Load blocklist
        BlockMailClients.Rows.Clear()
        ' The block grid is emptied first so that getBlocklist fills it from nothing; emptying the
        ' bin is allowed only after this view is shown.
        getBlocklist()
        btnEmptyBin.Enabled = True

    End Sub

    Private Sub workspaceToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles workspaceToolStripButton1.Click

        ' if not save Check
        If btnSave.Enabled Then

            Dim save As MsgBoxResult
            ' The style values add up to YesNoCancel plus Question (1 + 2 + 32 = 35), which is why
            ' the result is checked for Yes and Cancel.
            save = MsgBox("Changes have not been saved! Save Now?", _
                          MsgBoxStyle.OkCancel + _
                          MsgBoxStyle.AbortRetryIgnore + _
                          MsgBoxStyle.Question, "Mailing Center")

            ' Yes saves first and Cancel keeps the current list; No falls through and the unsaved
            ' changes are dropped.
            If save = MsgBoxResult.Yes Then
                Call UpdateMailList()
                If SaveBlock Then
                    Call UpdateBlockList()
                End If
            ElseIf save = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            btnSave.Enabled = False
        End If

        ' Switches back to the default list in the application's data folder and reloads it into
        ' the emptied grid.
        csfilename = Application.StartupPath & "\data\maillist.txt"
        workspaceToolStripButton1.Image = My.Resources.Resources.bookmark_book_open
        Me.Text = "Mail Center Clients - " & "maillist.txt"
        MailingClients.Rows.Clear()
        Call getMaillist(csfilename)

    End Sub

    Private Sub BlockMailClients_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles BlockMailClients.CellContentClick
        ' Clicking in one grid clears the selection in the other, so only one grid shows selected
        ' rows at a time.
        MailingClients.ClearSelection()
    End Sub
    Private Sub MailingClients_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MailingClients.CellContentClick
        BlockMailClients.ClearSelection()
    End Sub
    Private Sub CheckListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CheckListToolStripMenuItem.Click
        CheckList()
    End Sub

    Private Sub CheckList()
        ' BadList holds one entry per line of the bad file, so a missing file leaves a single
        ' Nothing entry.
        Dim BadList = getBadEmail()
        Dim i As Integer
        MailingClients.ClearSelection()

        For Each row As DataGridViewRow In MailingClients.Rows
            For i = 0 To UBound(BadList)
                ' Exact compare against the address column; Exit For stops scanning the bad list
                ' once a row is marked.
                If row.Cells(1).Value = BadList(i) Then
                    row.Cells(1).Selected = True
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub ChangeMailListToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ChangeMailListToolStripMenuItem.Click
        MergeFilter()
    End Sub

    Private Sub MergeFilter()
        ' add filtered list to List
        With OpenFileDialog1
            ' The dialog is shared, so properties not set here, such as Multiselect and Title,
            ' keep the values the last opener left.
            .FileName = "*.bmf"
            .DefaultExt = "bmf"
            .AddExtension = True
            .InitialDirectory = FileIO.SpecialDirectories.MyDocuments
            .Filter = "Filtered Files (*.bmf)|*.bmf;*.txt"
            Dim Result As DialogResult = .ShowDialog()

            If (Result = Windows.Forms.DialogResult.OK) Then


                ' FLstmails holds the chosen file's lines and PLstmails the current known-bad
                ' list; new entries are appended to the latter.
                Dim FLstmails = getBadEmailFile(.FileName)
                Dim PLstmails = getBadEmail()
                Dim i, j As Integer
                Dim cntr As Integer = 0

                For i = 0 To UBound(FLstmails)
                    Dim found As Boolean = False
                    For j = 0 To UBound(PLstmails)
                        ' Each candidate is compared against the growing list, so a duplicate
                        ' inside the chosen file is added only once.
                        If PLstmails(j) = FLstmails(i) Then
                            found = True
                            Exit For
                        End If
                    Next

                    If Not found Then
                        ReDim Preserve PLstmails(UBound(PLstmails) + 1)
                        PLstmails(UBound(PLstmails)) = FLstmails(i)
                        cntr += 1
                    End If

                Next

                ' Save in BadEmail list
                Dim myFileStrm As New System.IO.FileStream(befilename, IO.FileMode.Create, IO.FileAccess.Write)
                Dim myFileWI As New System.IO.StreamWriter(myFileStrm)

                Try
                    For j = 0 To UBound(PLstmails)
                        myFileWI.WriteLine(PLstmails(j))
                    Next
                    mcstatus.Text = cntr & " of " & UBound(PLstmails) & " added successfully"

                Catch ex As Exception
                    mcstatus.Text = ex.Message
                Finally
                    ' The writer is closed in Finally, which also closes the stream beneath it
                    ' even when a write fails.
                    myFileWI.Close()
                    myFileWI = Nothing
                    myFileStrm = Nothing
                End Try

            End If
        End With
    End Sub


    Private Sub EmailSelectedToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles EmailSelectedToolStripMenuItem1.Click
        mailallclients.SendToList.SelectedIndex = 1
        mailallclients.Show()
    End Sub


    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Call OpenMailFile()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Call UpdateMailList()
        ' Unlike the other handlers, this one puts the full path in the title, not just the file
        ' name.
        Me.Text = "Mail Center - " & csfilename
        If SaveBlock Then
            Call UpdateBlockList()
        End If
        btnSave.Enabled = False
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        SaveFileDialog1.FileName = csfilename
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MailCenter"
        SaveFileDialog1.Filter = "Email list files (*.raw)|*.raw|" &
            "Mail Center files (*.bmc *.txt)|*.bmc;*.txt|" &
            "All files (*.*)|*.*"
        SaveFileDialog1.DefaultExt = "bmc"
        SaveFileDialog1.CreatePrompt = True
        Dim theDialog As DialogResult = SaveFileDialog1.ShowDialog()
        ' Only Cancel aborts; any other result adopts the chosen path before NewMailList writes
        ' the list.
        If theDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            csfilename = SaveFileDialog1.FileName
            Dim fileOnly As String = FileIO.FileSystem.GetName(csfilename)
            Me.Text = "Mail Center Clients - " & fileOnly
            Call NewMailList()
            btnSave.Enabled = False
        End If

    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged

        BlockMailClients.ClearSelection()
        ' Maps the combo index to the tag in column 2: index 1 is "err", 2 is "rep" and 3 is
        ' "bad". Index 0 selects every row without looking at tags.
        Dim blok As String() = {"all", "err", "rep", "bad"}
        If ToolStripComboBox1.SelectedIndex = 0 Then
            BlockMailClients.SelectAll()
        Else
            For Each row As DataGridViewRow In BlockMailClients.Rows
                If row.Cells(2).Value = blok(ToolStripComboBox1.SelectedIndex) Then
                    ' Whole rows are selected, not single cells, so row-level actions take the
                    ' entire entry.
                    row.Selected = True
                End If
            Next
        End If
        BlockMailClients.Select()
    End Sub
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        deleterows()
    End Sub

    Private Sub btnClrBlock_Click(sender As System.Object, e As System.EventArgs) Handles btnClrBlock.Click
        ' Clear All rows
        BlockMailClients.Rows.Clear()
    End Sub

    Private Sub btnAddToFilter_Click(sender As System.Object, e As System.EventArgs) Handles btnAddToFilter.Click
        Call AddToFilter()
    End Sub

End Class
