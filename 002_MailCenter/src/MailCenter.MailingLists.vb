' Loads, edits and saves a mailing list shown in the MailingClients grid. A second grid,
' BlockMailClients, holds rows set aside as bad, invalid or removed. A file path reaches the
' shared field csfilename by drag-and-drop, by XOpenMailFile or before form load. myclients then
' reads that path: .bmc and .txt files go through getMaillist, and every other extension goes
' through LoadRaw. Rows move between the grids by selection, and deleted block rows are appended
' to data\trashbin.txt. UpdateMailList and NewMailList write the main grid back to csfilename in
' the layout that matches its extension.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Public Class MailCenter
    Inherits System.Windows.Forms.Form

    Private Sub MailCenter_DragDrop(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles _
            Me.DragDrop
        ' Only file drops are handled. The grid is cleared once before the loop, so the rows of
        ' every dropped file are appended one file after another, while the title shows only the
        ' first dropped path.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim filename() As String
            filename = e.Data.GetData(DataFormats.FileDrop)
            Me.Text = "Mail Center - " & filename(0)
            MailingClients.Rows.Clear()
            For i As Integer = 0 To filename.Length - 1
                ' csfilename is the shared input of myclients, so it must be set before each call.
                ' After the loop it holds the last dropped file, which later saves write to.
                csfilename = filename(i)
                myclients()
            Next
        End If

    End Sub

    Private Sub MailCenter_DragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles _
        Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Unless an effect is set here, the drop is refused and DragDrop never fires.
            e.Effect = DragDropEffects.All
        End If

    End Sub

    Private Sub MailCenter_DragOver(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles _
        Me.DragOver
        ' For data other than files the effect is forced to None, and the status bar tells the
        ' user why.
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.None
            mcstatus.Text = "Nothing to drop."
        Else
            mcstatus.Text = "Drag Files to Open"
        End If
    End Sub

    Private Sub MailCenter_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles _
        Me.FormClosing
        ' Only a user close is intercepted: the form hides to the notification icon and the close
        ' is cancelled. Closes for any other reason are not cancelled here.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            Me.showBaloonTip("Click here to access Mail Center Menu", "ZENMEZO Mail Center", ToolTipIcon.Info)
            e.Cancel = True
        End If
    End Sub

    Private Sub MailCenter_Load(sender As System.Object, e As System.EventArgs) Handles _
        MyBase.Load
        ' Save stays disabled until rows are moved or deleted; removefromlist, Addtolist and
        ' deleterows enable it.
        Me.btnSave.Enabled = False

        If My.Forms.BT_Login.MCLogin = True Then

            Me.LogoutToolStripMenuItem.Text = "Logout"
            Me.LogoutToolStripMenuItem.Image = My.Resources.door_in
        Else

            Me.LogoutToolStripMenuItem.Text = "Login"
            Me.LogoutToolStripMenuItem.Image = My.Resources.door
        End If
        Me.ToolStripComboBox1.SelectedIndex = 0

        NotifyIcon1.Visible = True
        Dim aa As String = "The Mailing Center"
        Dim ab As String = "Click here to access Mail Center"
        Dim trialInfo As MailCenterSettings.TrialVersion

        ' When not activated, the balloon title gets a " Trial" suffix. An expired trial disables
        ' both mail menus and shows the licence dialog modally: Cancel shuts down, and any other
        ' result re-enables the menus. A missing trial record keeps the default balloon text, and
        ' the buy menu item is added in every non-activated case.
        If MailCenterSettings.CSMS_RegInfo.zenrorioActivate = False Then
            aa &= " Trial"
            trialInfo = MailCenterSettings.CSMS_RegInfo.GetTrial
            If trialInfo IsNot Nothing Then
                If trialInfo.Expired Then
                    ab = vbCr & "The ZENRORIO evaluation period Expired!" & vbCr & _
                        "You must Activate MailCenter to continue using its rich features." & vbCr & _
                        "Click message to Active MailCenter now."
                    MailSenderToolStripMenuItem.Enabled = False
                    MailCenterToolStripMenuItem.Enabled = False
                    Dim dg = LicenceKeyDialog.ShowDialog
                    If dg = Windows.Forms.DialogResult.Cancel Then

                        Shutdown()
                    Else
                        MailSenderToolStripMenuItem.Enabled = True
                        MailCenterToolStripMenuItem.Enabled = True
                    End If
                Else
                    ab = vbCr & "You have " & trialInfo.TimeRemained & " days to activate ZENMEZO MailCenter" & vbCr & "Click message to Active MailCenter now."

                End If
            End If
            MenuStrip1.Items.Add("Buy ZENMEZO Mail Center", My.Resources.BuyNowGreenButton, AddressOf BuyClick)
        End If

        showBaloonTip(ab, aa, ToolTipIcon.Info)
        ' myclients reads csfilename, so that field must already hold a path when the form loads.
        myclients()


        ' Splitting on backslashes and reversing puts the last path segment first. For example,
        ' "C:\lists\club.bmc" reverses to {"club.bmc","lists","C:"}, so the title becomes "Mail
        ' Clients - club.bmc".
        Dim filename() As String = csfilename.Split("\")
        Array.Reverse(filename)

        Me.Text = "Mail Clients - " & filename(0)


        ' The connection icon reflects network availability only once, at load time.
        If My.Computer.Network.IsAvailable Then
            ConnectStatus.Image = My.Resources.connect
            ConnectStatus.Text = "Connect"
        Else
            ConnectStatus.Image = My.Resources.disconnect
            ConnectStatus.Text = "Disconnect"
        End If
        HelpProvider1.SetHelpString(Me.MailingClients, "Mail list load in this box")
        HelpProvider1.SetShowHelp(Me.MailingClients, True)
        HelpProvider1.SetHelpString(Me.BlockMailClients, "Temporary work space")
        HelpProvider1.SetShowHelp(Me.BlockMailClients, True)
        HelpProvider1.SetHelpString(Me.PictureBox1, "Remove selection from Mail list.")
        HelpProvider1.SetShowHelp(Me.PictureBox1, True)
        HelpProvider1.SetHelpString(Me.PictureBox2, "Add selection to Mail list")
        HelpProvider1.SetShowHelp(Me.PictureBox2, True)
        HelpProvider1.HelpNamespace = "mspaint.chm"


    End Sub
    Sub BuyClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim affliate As New TrackAffiliate
        ' TrackAffiliate supplies the purchase address. When it returns Nothing, a fixed store
        ' address is used, and Process.Start opens whichever address results with the shell's
        ' default handler.
        Dim url As String = affliate.regGetBuyURL("Dralaria Enterprise", "ZENMEZO Mail Center Email Marketing", "0")
        If url Is Nothing Then
            url = "https://www.regnow.com/softsell/nph-softsell.cgi?item=ITEM-ID"
        End If
        System.Diagnostics.Process.Start(url)
    End Sub
    ''' <summary>
    ''' Callers set csfilename before calling. Unlike drag-and-drop, the title shows the full path
    ''' rather than just the first dropped file.
    ''' </summary>
    Public Sub XOpenMailFile()
        Me.Text = "Mail Center - " & csfilename
        MailingClients.Rows.Clear()
        myclients()
    End Sub

    ''' <summary>
    ''' The icon parameter is an Int32, so the ToolTipIcon values callers pass convert implicitly to
    ''' BalloonTipIcon. The 5000 ms timeout is only a request to the system.
    ''' </summary>
    Sub showBaloonTip(ByVal txt As String, ByVal ttl As String, ByVal icon As Int32)
        NotifyIcon1.BalloonTipText = txt
        NotifyIcon1.BalloonTipTitle = ttl
        NotifyIcon1.BalloonTipIcon = icon
        NotifyIcon1.ShowBalloonTip(5000)
    End Sub

    ''' <summary>
    ''' The contact entry controls are shown first. Then the lowercase extension of csfilename picks
    ''' the reader, and a file with no extension falls to LoadRaw. getMaillist appends without
    ''' clearing MailingClients, which is why callers that want a fresh list clear it first.
    ''' </summary>
    Public Sub myclients()
        mailbook()
        Dim extens As String = System.IO.Path.GetExtension(csfilename)
        Select Case LCase(extens)
            Case ".bmc", ".txt"
                getMaillist(csfilename)
            Case Else
                LoadRaw(csfilename)
        End Select

    End Sub
    Public Sub mailbook()
        Me.cntct_name.Visible = True
        Me.cntct_email.Visible = True
        Me.btnAddtocntct.Visible = True
        Me.ToolStripLabel1.Visible = True
        Me.lblemail.Visible = True
    End Sub

    ''' <summary>
    ''' Only the first three cells of each selected row are copied into the block grid before the
    ''' row is removed, so a fourth cell such as the date is not carried over.
    ''' </summary>
    Public Sub removefromlist()
        Dim lrow As DataGridViewRow

        For Each lrow In MailingClients.SelectedRows
            BlockMailClients.Rows.Add(lrow.Cells(0).Value, lrow.Cells(1).Value, lrow.Cells(2).Value)
            MailingClients.Rows.Remove(lrow)
        Next
        mcPgBar.Value = 0
        btnSave.Enabled = True

    End Sub

    Public Sub Addtolist()
        Dim lrow As DataGridViewRow

        For Each lrow In BlockMailClients.SelectedRows
            MailingClients.Rows.Add(lrow.Cells(0).Value, lrow.Cells(1).Value, lrow.Cells(2).Value)
            BlockMailClients.Rows.Remove(lrow)

        Next

        btnSave.Enabled = True
    End Sub
    Public Sub deleterows()
        Dim filepath As String
        filepath = Application.StartupPath & "\data\trashbin.txt"
        Dim objfilestream As New System.IO.FileStream(filepath, IO.FileMode.Append, IO.FileAccess.Write)
        Dim objstreamwriter As New System.IO.StreamWriter(objfilestream)
        Dim lrow As DataGridViewRow
        For Each lrow In BlockMailClients.SelectedRows
            Dim xstring As String
            xstring = lrow.Cells(0).Value & "~" & lrow.Cells(1).Value & "~" & lrow.Cells(2).Value
            objstreamwriter.WriteLine(xstring)
            BlockMailClients.Rows.Remove(lrow)
        Next
        btnSave.Enabled = True
        ' Closing the writer flushes the buffered lines and closes the underlying file stream.
        objstreamwriter.Close()
        objstreamwriter = Nothing
        objfilestream = Nothing
    End Sub
    ''' <summary>
    ''' Deletes the trash file, recreates it empty with CreateNew, and clears the block grid only
    ''' after both steps succeed. Any exception is swallowed, such as a file in use or the
    ''' FileNotFoundException DeleteFile raises for a missing file, and the grid is then left as it
    ''' was.
    ''' </summary>
    Public Sub EmptyBin()
        ''commit and Empty Bin
        Dim filepath As String
        filepath = Application.StartupPath & "\data\trashbin.txt"

        Try
            ' This function throws an IOException if the file is in use.
            DeleteFile(filepath)
            Dim objfilestreamT As New System.IO.FileStream(filepath, IO.FileMode.CreateNew, IO.FileAccess.Write)
            Dim objstreamwriterT As New System.IO.StreamWriter(objfilestreamT)
            BlockMailClients.Rows.Clear()
            objstreamwriterT.Close()
            objfilestreamT = Nothing
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' getMaillist adds rows one at a time, so this count refresh runs once per added contact.
    ''' </summary>
    Private Sub MailingClients_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) _
        Handles MailingClients.RowsAdded
        Label4.Text = "Total = " & MailingClients.Rows.Count
        PictureBox1.Enabled = True
    End Sub
    Private Sub MailingClients_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) _
        Handles MailingClients.RowsRemoved
        Label4.Text = "Total = " & MailingClients.RowCount
        If MailingClients.RowCount = 0 Then
            PictureBox1.Enabled = False
        End If
        PictureBox1.Enabled = True
    End Sub

    Private Sub MailingClients_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles MailingClients.SelectionChanged
        ' The remove control, PictureBox1, is usable only while main-list rows are selected.
        Label3.Text = "Selected = " & MailingClients.SelectedRows.Count
        If MailingClients.SelectedRows.Count = 0 Then
            PictureBox1.Enabled = False
        Else
            PictureBox1.Enabled = True
        End If


    End Sub

    Private Sub BlockMailClients_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) _
        Handles BlockMailClients.RowsAdded
        Label6.Text = "Total = " & BlockMailClients.Rows.Count
        PictureBox2.Enabled = True
    End Sub

    Private Sub BlockMailClients_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) _
        Handles BlockMailClients.RowsRemoved
        Label6.Text = "Total = " & BlockMailClients.Rows.Count
        If BlockMailClients.RowCount = 0 Then
            PictureBox2.Enabled = False
        End If
        PictureBox2.Enabled = True
    End Sub

    Private Sub BlockMailClients_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BlockMailClients.SelectionChanged
        ' The add control and the delete button both follow the block grid's selection.
        Label5.Text = "Selected = " & BlockMailClients.SelectedRows.Count
        If BlockMailClients.SelectedRows.Count = 0 Then
            PictureBox2.Enabled = False
        Else
            PictureBox2.Enabled = True
        End If

        If BlockMailClients.SelectedRows.Count = 0 Then
            btnDelete.Enabled = False
        Else
            btnDelete.Enabled = True
        End If
    End Sub

    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles DeleteSelectedToolStripMenuItem.Click

        ' deleterows writes the selected block rows to the trash file as it removes them from the
        ' grid.
        deleterows()


        Dim lrow As DataGridViewRow

        For Each lrow In BlockMailClients.SelectedRows
            BlockMailClients.Rows.Remove(lrow)
            btnSave.Enabled = True
        Next
    End Sub

    Private Sub SendEmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles SendEmailToolStripMenuItem.Click
        mailallclients.Show()

    End Sub

    Private Sub btnAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnAddFiles.Click
        GetEmailContacts()

    End Sub
    ''' <summary>
    ''' One handler serves the picture and both remove menu items.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles PictureBox1.Click, RemoveFromListToolStripMenuItem.Click, RemoveFromListToolStripMenuItem1.Click
        removefromlist()

    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles PictureBox2.Click, AddToMailingListToolStripMenuItem.Click
        Addtolist()
    End Sub
    Private Sub btnEmptyBin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnEmptyBin.Click
        EmptyBin()
        ' The bin button is disabled after every attempt, whether or not EmptyBin succeeded.
        btnEmptyBin.Enabled = False
    End Sub
    ''' <summary>
    ''' FileMode.Create truncates data\badmail.txt, so after this call the file holds exactly the
    ''' block grid's rows in the three-field tilde layout; the path is then shown in the status bar.
    ''' </summary>
    Public Sub UpdateBlockList()
        Dim filepath As String = Application.StartupPath & "\data\badmail.txt"
        Dim objfilestream As New System.IO.FileStream(filepath, IO.FileMode.Create, IO.FileAccess.Write)
        Dim objstreamwriter As New System.IO.StreamWriter(objfilestream)
        Dim lrow As DataGridViewRow
        For Each lrow In BlockMailClients.Rows
            Dim xstring As String
            xstring = lrow.Cells(0).Value & "~" & lrow.Cells(1).Value & "~" & lrow.Cells(2).Value
            objstreamwriter.WriteLine(xstring)
        Next

        objstreamwriter.Close()
        objstreamwriter = Nothing
        objfilestream = Nothing
        mcstatus.Text = filepath
    End Sub
    Public Sub UpdateMailList()
        Dim extens As String = System.IO.Path.GetExtension(csfilename)
        ' myclients reads every extension but .bmc and .txt as raw, so such a list is written as raw.
        If LCase(extens) <> ".bmc" And LCase(extens) <> ".txt" Then extens = ".raw"
        ' FileMode.Create truncates csfilename before anything is written, so the file ends up
        ' holding only the current grid.
        Dim objfilestream As New System.IO.FileStream(csfilename, IO.FileMode.Create, IO.FileAccess.Write)
        Dim objstreamwriter As New System.IO.StreamWriter(objfilestream)
        Dim lrow As DataGridViewRow
        Select Case LCase(extens)
            Case ".raw"
                Dim xstring As String = ""
                For Each lrow In MailingClients.Rows
                    xstring &= (lrow.Cells(0).Value & "<" & lrow.Cells(1).Value & ">;")
                Next
                objstreamwriter.WriteLine(xstring)
            ' .bmc and .txt share the same three-field line layout, which getMaillist reads back.
            Case ".bmc"
                Dim xstring As String
                For Each lrow In MailingClients.Rows
                    xstring = lrow.Cells(0).Value & "~" & lrow.Cells(1).Value & "~" & lrow.Cells(2).Value
                    objstreamwriter.WriteLine(xstring)
                Next
            Case ".txt"
                Dim xstring As String
                For Each lrow In MailingClients.Rows
                    xstring = lrow.Cells(0).Value & "~" & lrow.Cells(1).Value & "~" & lrow.Cells(2).Value
                    objstreamwriter.WriteLine(xstring)
                Next
        End Select

        objstreamwriter.Close()
        objstreamwriter = Nothing
        objfilestream = Nothing
    End Sub
    ''' <summary>
    ''' Writes the same layouts as UpdateMailList and also drives the progress bar. getMaillist
    ''' calls it when the list file is missing, which creates that file from the current grid.
    ''' </summary>
    Public Sub NewMailList()
        Dim extens As String = System.IO.Path.GetExtension(csfilename)
        If LCase(extens) <> ".bmc" And LCase(extens) <> ".txt" Then extens = ".raw"
        Dim objfilestream As New System.IO.FileStream(csfilename, IO.FileMode.Create, IO.FileAccess.Write)
        Dim objstreamwriter As New System.IO.StreamWriter(objfilestream)
        Dim lrow As DataGridViewRow
        mcPgBar.Value = 0
        Select Case LCase(extens)
            Case ".raw"
                Dim xstring As String = ""
                For Each lrow In MailingClients.Rows
                    xstring &= (lrow.Cells(0).Value & "<" & lrow.Cells(1).Value & ">;")
                    ' The zero-based index is scaled before dividing, and the result is rounded to
                    ' Integer. With 4 rows the bar shows 0, 25, 50 and 75, then is reset after the
                    ' loop. An empty grid never enters the loop, so no division by zero occurs.
                    mcPgBar.Value = 100 * lrow.Index / MailingClients.RowCount
                Next
                objstreamwriter.WriteLine(xstring)
            Case ".bmc"
                Dim xstring As String
                For Each lrow In MailingClients.Rows
                    xstring = lrow.Cells(0).Value & "~" & lrow.Cells(1).Value & "~" & lrow.Cells(2).Value
                    mcPgBar.Value = 100 * lrow.Index / MailingClients.RowCount
                    objstreamwriter.WriteLine(xstring)
                Next
            Case ".txt"
                Dim xstring As String
                For Each lrow In MailingClients.Rows
                    xstring = lrow.Cells(0).Value & "~" & lrow.Cells(1).Value & "~" & lrow.Cells(2).Value
                    mcPgBar.Value = 100 * lrow.Index / MailingClients.RowCount
                    objstreamwriter.WriteLine(xstring)
                Next
        End Select

        objstreamwriter.Close()
        objstreamwriter = Nothing
        objfilestream = Nothing
        mcPgBar.Value = 0
    End Sub
    ''' <summary>
    ''' Reads the file line by line and splits each line on "~". Lines with at least two fields are
    ''' sorted: a valid email that is not bad and not yet listed goes to the main grid; a bad email
    ''' goes to the block grid marked "bad"; an invalid email goes there marked "err"; a repeat is
    ''' only counted. Lines without a tilde are skipped and not counted.
    ''' </summary>
    Public Sub getMaillist(ByVal filename As String)

        Dim rctr As Int32 = 0
        Dim tctr As Int32 = 0
        Dim errctr As Int32 = 0
        Dim addctr As Int32 = 0
        Dim badctr As Int32 = 0
        ' Clearing the block grid here drops any rows set aside earlier, so after several loads
        ' only the last file's rejects remain.
        BlockMailClients.Rows.Clear()
        Try
            Using objStreamReader As New System.IO.StreamReader(filename)
                Dim rline As String
                Do
                    rline = objStreamReader.ReadLine()
                    If rline Is Nothing Then
                        Exit Do
                    Else
                        Dim contactsplit() As String
                        contactsplit = Split(rline, "~")
                        If UBound(contactsplit) > 0 Then
                            ' Saved lists hold three fields a line; the fourth, the date, may be missing.
                            If UBound(contactsplit) < 3 Then ReDim Preserve contactsplit(3)
                            contactsplit(1) = Trim(contactsplit(1))

                            ' The checks run in a fixed order: validity, then the bad-address
                            ' test, then the duplicate test. Each address therefore lands in
                            ' exactly one bucket.
                            If IsValidEmail(contactsplit(1)) Then
                                If Not isBadEmail(contactsplit(1)) Then
                                    If Not EmailExist(contactsplit(1)) Then
                                        Dim column As String() = New String() {contactsplit(0), contactsplit(1), _
                                                                               contactsplit(2), contactsplit(3)}
                                        MailingClients.Rows.Add(column)
                                        addctr += 1

                                    Else
                                        rctr += 1
                                    End If
                                Else
                                    Dim badClient As String() = New String() {contactsplit(0), contactsplit(1), "bad", contactsplit(3)}
                                    BlockMailClients.Rows.Add(badClient)
                                    badctr += 1
                                End If

                            Else
                                Dim errClient As String() = New String() {contactsplit(0), contactsplit(1), "err", contactsplit(3)}
                                BlockMailClients.Rows.Add(errClient)
                                errctr += 1
                            End If



                            ' tctr counts every line that has a tilde, so Total equals Add + Err +
                            ' Bad + rep.
                            tctr += 1
                        End If
                    End If
                Loop While rline IsNot Nothing
            End Using
        Catch ex As Exception
            ' A missing file is recognised from the exception message text. NewMailList then
            ' writes the current main grid to csfilename, not to filename. Any other error is
            ' shown in a message box.
            If InStr(ex.Message, "Could not find file") > 0 Then
                NewMailList()

            Else
                MsgBox(ex.Message, , "GetMailList function")
            End If

        End Try
        mcstatus.Text = "Add = " & addctr & " Err = " & errctr & " Bad = " & badctr & " rep = " & rctr & " Total = " & tctr
        ' Clearing the selection leaves the remove control disabled until the user picks rows.
        MailingClients.ClearSelection()
    End Sub
    ''' <summary>
    ''' Appends the rows of the trash file that deleterows writes to BlockMailClients, without
    ''' clearing the grid first. Unlike getMaillist, every line is added without validation or
    ''' duplicate checks.
    ''' </summary>
    Public Sub getBlocklist()
        Dim filename As String = Application.StartupPath & "\data\trashbin.txt"
        Try
            Using objStreamReader As New System.IO.StreamReader(filename)
                Dim rline As String
                Do
                    rline = objStreamReader.ReadLine()
                    If rline Is Nothing Then
                        Exit Do
                    Else
                        Dim contactsplit() As String


                        contactsplit = Split(rline, "~")
                        ' Trash lines hold three fields; the fourth, the date, may be missing. Any
                        ' read error, including a missing trash file, ends loading silently and
                        ' keeps the rows added so far.
                        If UBound(contactsplit) < 3 Then ReDim Preserve contactsplit(3)
                        ' Padding to four fields means a line with no tilde still becomes a row,
                        ' with only its first cell filled.
                        Dim column As String() = New String() {contactsplit(0), contactsplit(1), _
                                                                   contactsplit(2), contactsplit(3)}
                        BlockMailClients.Rows.Add(column)
                    End If
                Loop While rline IsNot Nothing
            End Using
        Catch ex As Exception


        End Try
        BlockMailClients.ClearSelection()
    End Sub
    ''' <summary>
    ''' Lets the user pick several files and appends each one in turn by its extension. Unlike
    ''' myclients, it leaves csfilename unchanged, so later saves still write to the previously
    ''' opened list. Files with any other extension, selectable under All files, are skipped.
    ''' </summary>
    Public Sub GetEmailContacts()
        OpenFileDialog1.FileName = "contactlist"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MailCenter"
        OpenFileDialog1.Filter = "Email list files (*.raw)|*.raw|Mail Center files (*.bmc *.txt)|*.bmc;*.txt|All files (*.*)|*.*"
        Dim dr = OpenFileDialog1.ShowDialog

        ' Only Cancel stops here; any other dialog result goes on to load the chosen files.
        If dr = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim extens As String
        For Each fileName As String In OpenFileDialog1.FileNames
            extens = System.IO.Path.GetExtension(fileName)
            Select Case LCase(extens)
                Case ".raw"
                    LoadRaw(fileName)
                Case ".bmc"
                    getMaillist(fileName)
                Case ".txt"
                    getMaillist(fileName)
            End Select
        Next

    End Sub
End Class
