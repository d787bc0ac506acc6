''' <summary>
''' An MDI parent window that lists mail campaigns and unsubscribed addresses in grids built at run
''' time and fed by the mcImageHost service. Load creates two child forms in a fixed order:
''' "Campaign" first and "Unsubscribe" second. The toolbar handlers later reach them by position
''' through MdiChildren(0) and MdiChildren(1). MDI_FormClosing hides these two forms instead of
''' closing them, so those positions stay filled. Double-clicking a campaign row opens a separate
''' status window. AddtoMailFilter merges the unsubscribed addresses into the filtered-mail file.
''' </summary>
Public Class CampaignBox
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies the DataTables for campaign mail status and for unsubscribed addresses, both here
    ''' and in the double-click handler.
    ''' </summary>
    Dim MCHost As New MailCenterHost.mcImageHost
    ''' <summary>
    ''' Raised for every child form created, but it is read only to number the titles in
    ''' ShowNewForm.
    ''' </summary>
    Private m_ChildFormNumber As Integer
    ''' <summary>
    ''' The starting value is replaced in Load by the registered name, or by "guest" when the
    ''' product is neither activated nor trial-registered.
    ''' </summary>
    Private UserName As String = "zenrorio_user"

    Private Sub MDI_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Dim menuForm As Form = CType(sender, Form)
        ' Only the user's own close request on the Campaign or Unsubscribe form is cancelled.
        ' Hiding instead of disposing keeps both forms at their MdiChildren positions for the
        ' toolbar handlers.
        If e.CloseReason = CloseReason.UserClosing AndAlso (menuForm.Text = "Campaign" Or menuForm.Text = "Unsubscribe") Then
            e.Cancel = True
            menuForm.Hide()
        End If
    End Sub

    Private Sub Campaign_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' A header-cell double-click reports RowIndex -1, and there is no data row to read.
        If e.RowIndex < 0 Then Exit Sub
        If MailCenterSettings.CSMS_RegInfo.zenrorioActivate = True Then

            Dim dg As DataGridView = sender
            ' Load fills cell 0 from campaigns(1,i) and cell 1 from campaigns(0,i), so passing
            ' cell 1 then cell 0 repeats the argument order that Load gives GetMailStatus.
            Dim dt As DataTable = MCHost.GetMailStatus(CType(dg.Rows(e.RowIndex).Cells(1).Value, String), CType(dg.Rows(e.RowIndex).Cells(0).Value, String))
            Dim MDI As New Form
            MDI.MdiParent = Me
            m_ChildFormNumber += 1
            MDI.Text = "Campaign #" & dg.Rows(e.RowIndex).Cells(0).Value & " Status"
            Dim dgv As New DataGridView
            Dim strHeaders As String()
            strHeaders = New String() {"Campaign ID", "Sender Name", "Email Address", "Date", "Time"}
            For Each strHeader As String In strHeaders
                dgv.Columns.Add(strHeader.Replace(" ", "_"), strHeader)
            Next
            dgv.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            For Each dr As DataRow In dt.Rows
                ' The table's columns are reordered for display, and column 3 is left out. The
                ' same mapping is used in Load and btnUnsubscribe_Click.
                dgv.Rows.Add(dr(1), dr(0), dr(2), dr(4), dr(5))
            Next
            dgv.RowHeadersVisible = False
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv.Dock = DockStyle.Fill
            MDI.Controls.Add(dgv)
            MDI.WindowState = FormWindowState.Maximized
            MDI.Show()
        End If
    End Sub

    Private Sub CampaignBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim config As New ZENRORIO_Config
        Dim zenroRio As New zenroRioReg
        UserName = zenroRio.UserName
        ' Falls back to "guest" only when both the activation flag and the trial registration are
        ' false.
        If Not MailCenterSettings.CSMS_RegInfo.zenrorioActivate Then
            If Not MailCenterSettings.CSMS_RegInfo.GetTrial.IsRegistered Then

                UserName = "guest"

            End If
        End If
        Dim MDI As Form

        MDI = New Form
        MDI.MdiParent = Me
        m_ChildFormNumber += 1
        MDI.Name = "Campaign"
        MDI.Text = "Campaign"
        Dim dgv As New DataGridView
        Dim strHeaders As String()
        Dim dtMailStatus As DataTable

        strHeaders = New String() {"Campaign ID", "Sender Name", "Subject", "Count", "Date", "Time"}
        For Each strHeader As String In strHeaders
            dgv.Columns.Add(strHeader.Replace(" ", "_"), strHeader)
        Next
        dgv.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dgv.ReadOnly = True
        dgv.AllowUserToAddRows = False
        Dim campaigns(,) As String
        ' The array is indexed as (field, campaign): field 0 to 4 along the first dimension and
        ' one campaign per position along the second.
        campaigns = MailCenterSettings.MC_EmailAccount.getCampaign

        Try
            ' The loop starts at position 1, so the campaign slot at position 0 is never shown.
            For i As Integer = 1 To UBound(campaigns, 2)
                dtMailStatus = MCHost.GetMailStatus(campaigns(0, i), campaigns(1, i))
                ' Sent rows as a share of the planned count: 25 status rows against a count of
                ' "200" gives 12.5, shown under "Count". Floating division turns a count of 0 into
                ' Infinity rather than an error.
                Dim percent As Double = dtMailStatus.Rows.Count / CType(campaigns(3, i), Integer) * 100
                dgv.Rows.Add(campaigns(1, i), campaigns(0, i), campaigns(2, i), percent, campaigns(4, i))
            Next
        Catch ex As Exception

        End Try

        dgv.RowHeadersVisible = False
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.Dock = DockStyle.Fill
        AddHandler dgv.CellDoubleClick, AddressOf Campaign_CellDoubleClick
        MDI.Controls.Add(dgv)
        AddHandler MDI.FormClosing, AddressOf MDI_FormClosing
        MDI.WindowState = FormWindowState.Maximized
        MDI.Show()
        ' This second child must be created after the Campaign form, because other handlers take
        ' it as MdiChildren(1). It is not shown here; btnUnsubscribe_Click shows it.
        MDI = New Form
        MDI.MdiParent = Me
        m_ChildFormNumber += 1
        MDI.Name = "Unsubscribe"
        MDI.Text = "Unsubscribe"
        dgv = New DataGridView

        strHeaders = New String() {"Campaign ID", "Sender Name", "Email Address", "Date", "Time"}
        For Each strHeader As String In strHeaders
            dgv.Columns.Add(strHeader.Replace(" ", "_"), strHeader)
        Next
        dgv.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Try
            ' Lists the unsubscribes for the user chosen above, so a guest session asks the host
            ' for "guest".
            Dim dtMailStatus1 As DataTable = MCHost.GetUnSubscribe(UserName)
            For Each dr As DataRow In dtMailStatus1.Rows
                dgv.Rows.Add(dr(1), dr(0), dr(2), dr(4), dr(5))
            Next
        Catch ex As Exception
        End Try

        dgv.RowHeadersVisible = False
        dgv.Dock = DockStyle.Fill
        dgv.ReadOnly = True
        dgv.AllowUserToAddRows = False
        MDI.Controls.Add(dgv)
        AddHandler MDI.FormClosing, AddressOf MDI_FormClosing
        MDI.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub ShowNewForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewWindowToolStripMenuItem.Click
        Dim ChildForm As Form

        ChildForm = New Form
        ChildForm.MdiParent = Me
        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber

        ChildForm.Show()
    End Sub

    Private Sub btnUnsubscribe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnsubscribe.Click, UnsubscribeEmailsToolStripMenuItem.Click
        Dim myActiveMdiChild As Form
        myActiveMdiChild = Me.ActiveMdiChild
        ' The Unsubscribe form is never closed here. Any other active child is closed first, so
        ' the refreshed list comes forward.
        If myActiveMdiChild IsNot Nothing AndAlso myActiveMdiChild.Name <> "Unsubscribe" Then
            myActiveMdiChild.Close()
        End If
        Dim myForm As Form

        ' Expects the Unsubscribe form created second in Load.
        myForm = Me.MdiChildren(1)
        For i As Integer = 0 To myForm.Controls.Count - 1
            If TypeOf myForm.Controls(i) Is DataGridView Then
                Dim dg As DataGridView = CType(myForm.Controls(i), DataGridView)
                ' Clears the old rows before reloading, so repeated clicks do not duplicate
                ' entries.
                dg.Rows.Clear()
                Try
                    Dim dtMailStatus1 As DataTable = MCHost.GetUnSubscribe(Me.UserName)
                    For Each dr As DataRow In dtMailStatus1.Rows
                        dg.Rows.Add(dr(1), dr(0), dr(2), dr(4), dr(5))
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "ZENMEZO Mailcenter Campaign")
                End Try
            End If
        Next i

        myForm.Show()

    End Sub

#Region "File MenuTools Event"
    ''' <summary>
    ''' Opens the dialog in My Documents with text files as the first filter choice. A file is
    ''' chosen only when the dialog returns OK.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim OpenFileDialog As New OpenFileDialog

        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        OpenFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = OpenFileDialog.FileName

        End If
    End Sub

    ''' <summary>
    ''' Like OpenFile, this starts in My Documents with a text-file filter.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim SaveFileDialog As New SaveFileDialog

        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

        SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If (SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String = SaveFileDialog.FileName

        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
#End Region

#Region "Edit MenuTools Event"
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region

#Region "View MenuTools Event"
    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' The toolbar's visibility follows the menu item's checked state.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        ' The status bar's visibility follows the menu item's checked state.
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub
#End Region

#Region "Windows MenuTools Event"
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub
#End Region

    Private Sub ShowCampaigns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCampaigns.Click, CampaignsToolStripMenuItem.Click
        Dim myActiveMdiChild As Form
        myActiveMdiChild = Me.ActiveMdiChild
        If myActiveMdiChild IsNot Nothing AndAlso myActiveMdiChild.Name <> "Campaign" Then
            myActiveMdiChild.Close()
        End If

        ' Expects the Campaign form created first in Load.
        Me.MdiChildren(0).Show()


    End Sub

    Private Sub AddtoMailFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddtoMailFilter.Click
        Dim myForm As Form
        Dim myGrid As DataGridView = Nothing
        ' Takes the first DataGridView on the Unsubscribe form. Column 2 of that grid holds the
        ' email address.
        myForm = Me.MdiChildren(1)
        For i As Integer = 0 To myForm.Controls.Count - 1
            If TypeOf myForm.Controls(i) Is DataGridView Then
                myGrid = myForm.Controls(i)
                Exit For

            End If
        Next
        ' Late-bound array of addresses already filtered. Each grid address is compared with every
        ' entry, and only unmatched ones are appended.
        Dim allemail As Object = My.Forms.MailCenter.getBadEmail
        Dim cont As Integer = 0
        Dim listed As Boolean
        For Each row As DataGridViewRow In myGrid.Rows
            listed = False
            For ep As Integer = 0 To UBound(allemail, 1)
                If allemail(ep) = row.Cells(2).Value Then
                    listed = True
                    Exit For
                End If
            Next
            If listed = False Then
                ' Grows the array by one slot per new address and keeps the existing entries.
                ReDim Preserve allemail(UBound(allemail, 1) + 1)
                allemail(UBound(allemail, 1)) = row.Cells(2).Value
                cont = cont + 1
            End If
        Next

        Dim sFile As String
        sFile = Application.StartupPath + "\data\filteredMail.bmf"
        ' FileMode.Create truncates any existing file, so the full merged list, old and new
        ' entries, is written back.
        Dim FS = New IO.FileStream(sFile, IO.FileMode.Create, IO.FileAccess.Write)
        Dim SW = New IO.StreamWriter(FS)

        Try

            For i As Integer = 0 To UBound(allemail, 1)
                SW.WriteLine(allemail(i))

            Next
            ' Reports cont against the array's upper bound. With three existing entries and two
            ' new addresses the message reads "2 of 4 added successfully".
            MsgBox(cont & " of " & UBound(allemail, 1) & " added successfully")
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Closing the StreamWriter also closes the FileStream beneath it, and this runs even
            ' when a write fails.
            SW.Close()
            SW = Nothing
            FS = Nothing
        End Try

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' The toolbar button, Index and Contents all open the same help form.
        ZALTEREXHelp.Show()
    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        ZALTEREXHelp.Show()
    End Sub

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click
        ZALTEREXHelp.Show()
    End Sub
End Class
