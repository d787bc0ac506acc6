' A Windows Forms window that lists campaign files (*.mcc) from a Campaigns folder under the
' user's My Documents as large folder icons. It can also switch the same ListView to detail tables
' of send logs or per-mail status, fetched from MCHost for rgi.UserName. On load it creates the
' folder tree if it is missing, sets a one-image list, then fills the campaign view. Handlers
' create, open or delete campaigns and re-read the folder afterward, so the list matches the disk.
' Report menus open LogStatusFolder windows instead of changing the list.
Imports Microsoft.VisualBasic.FileIO
Public Class CampaignsFolder
    Dim CampaignName As String
    ''' <summary>
    ''' Shared by every server call in this form; each call passes rgi.UserName as its user
    ''' argument.
    ''' </summary>
    Dim MCHost As New MailCenterHost.mcImageHost
    Dim rgi As New zenroRioReg
    Private Sub CampaignsFolder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckFolder()
        Dim list As New ImageList
        ' The list holds a single image, so every item in every view is created with image index
        ' 0.
        list.Images.Add(My.Resources.folder)
        list.ImageSize = New Size(32, 32)
        ListView1.LargeImageList = list
        FolderView()
    End Sub
    Public Sub FolderView()
        ' Clear removes columns as well as items, so icon view carries no leftover headers from
        ' LogFolders or StatusFolder.
        ListView1.Clear()
        ListView1.View = View.LargeIcon
        PopCampaign()
    End Sub
    Public Sub LogFolders()
        ListView1.Clear()
        ' The six headers line up with row columns 0 to 5: column 0 becomes the item text and the
        ' rest become subitems. A row with fewer than six columns throws inside the Try.
        Dim cols(5) As String
        cols(0) = "MailID"
        cols(1) = "Sender Name"
        cols(2) = "Count"
        cols(3) = "EventName"
        cols(4) = "Date"
        cols(5) = "Time"
        Dim item1 As String
        For Each item1 In cols
            ListView1.Columns.Add(item1)
        Next
        ListView1.View = View.Details
        Dim tbl As DataTable = MCHost.GetLogStatus(rgi.UserName)
        ' Any row failure, including a Nothing table, ends the loop with a message; rows added
        ' before it stay in the list.
        Try
            For Each row As DataRow In tbl.Rows

                Dim Itm As New ListViewItem(CStr(row.Item(0)), 0)
                Itm.SubItems.Add(CStr(row.Item(1)))
                Itm.SubItems.Add(CStr(row.Item(2)))
                Itm.SubItems.Add(CStr(row.Item(3)))
                Itm.SubItems.Add(CStr(row.Item(4)))
                Itm.SubItems.Add(CStr(row.Item(5)))
                ListView1.Items.Add(Itm)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub StatusFolder(ByVal MailID As String)
        ListView1.Clear()
        Dim cols(5) As String
        cols(0) = "Sender Name"
        cols(1) = "MailID"
        cols(2) = "EmailAddress"
        cols(3) = "IP"
        cols(4) = "Date"
        cols(5) = "Time"
        Dim item1 As String
        For Each item1 In cols
            ListView1.Columns.Add(item1)
        Next
        ListView1.View = View.Details
        Dim tbl As DataTable = MCHost.GetMailStatus(rgi.UserName, MailID)
        Try
            For Each row As DataRow In tbl.Rows
                Dim Itm As New ListViewItem(CStr(row.Item(0)), 0)
                ' The tooltip reuses row column 2, the same value shown under the third header.
                Itm.ToolTipText = "List Count=" & row.Item(2)
                Itm.SubItems.Add(CStr(row.Item(1)))
                Itm.SubItems.Add(CStr(row.Item(2)))
                Itm.SubItems.Add(CStr(row.Item(3)))
                Itm.SubItems.Add(CStr(row.Item(4)))
                Itm.SubItems.Add(CStr(row.Item(5)))
                ListView1.Items.Add(Itm)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Public Sub CheckFolder()
        ' The three folders are created together only when Campaigns itself is missing. If
        ' Campaigns exists, Emails and MailList are not checked.
        If FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns") = False Then
            FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns")
            FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\Emails")
            FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\MailList")
        End If
    End Sub
    Public Sub PopCampaign()
        Dim folder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\"
        ListView1.Items.Clear()
        Dim CampaignList As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim pathParts() As String
        Dim item As ListViewItem
        Try
            ' Only files directly in Campaigns are listed. If the folder cannot be read, the
            ' message box shows, the list stays empty and the status label is not updated.
            CampaignList = FileIO.FileSystem.GetFiles(folder, FileIO.SearchOption.SearchTopLevelOnly, "*.mcc")
            Dim campaignFile As String
            For Each campaignFile In CampaignList 'read DB file names
                ' Splitting the path on the folder separator and reversing puts the file name
                ' first, e.g. "...\Campaigns\Summer.mcc" gives pathParts(0) = "Summer.mcc".
                pathParts = campaignFile.Split(IO.Path.DirectorySeparatorChar)
                System.Array.Reverse(pathParts)
                ' The item text is the file name without its extension, so "Summer.mcc" shows as
                ' "Summer" and "Spring 2.0.mcc" as "Spring 2.0".
                Dim baseName As String = IO.Path.GetFileNameWithoutExtension(pathParts(0))
                item = New ListViewItem(baseName, 0)
                item.ToolTipText = (baseName & " Campaigns")
                ' The hidden subitem keeps the full file name with its extension, e.g.
                ' "Summer.mcc", while the visible text is "Summer".
                item.SubItems.Add(pathParts(0))
                ListView1.Items.Add(item)
            Next
            ToolStripStatusLabel1.Text = (CStr(ListView1.Items.Count) & " Campaigns")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub NewCampaignsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewCampaignsToolStripMenuItem.Click, NewCampaignFolderToolStripMenuItem.Click, btnNew.Click
        ' The list is re-read only when the dialog returns OK; a cancelled dialog leaves it
        ' unchanged.
        If CreateCampaign.ShowDialog = Windows.Forms.DialogResult.OK Then
            PopCampaign()
        End If

    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick, OpenCampaignsToolStripMenuItem.Click, OpenToolStripMenuItem.Click, btnOpen.Click
        ' Each selected item opens its own MyCampaign window, passed the name without extension.
        ' With no selection, nothing opens.
        For Each lv As ListViewItem In ListView1.SelectedItems
            Dim mycam As New MyCampaign(lv.Text)
            mycam.Show()
        Next
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click, DeleteCampaignsToolStripMenuItem.Click, btnDelete.Click
        Dim k As MsgBoxResult
        ' One confirmation covers all selected items; answering No leaves files and list
        ' untouched.
        k = MsgBox("Selected folders and all its content will pernamently deleted!" & vbLf & "Continue?", MsgBoxStyle.YesNo, "ZENMEZO Mailcenter Campaign")
        If k = MsgBoxResult.Yes Then
            For Each o As ListViewItem In ListView1.SelectedItems
                Try
                    ' The path is rebuilt as item text plus ".mcc", reversing the stripping in
                    ' PopCampaign, and the file goes to the Recycle Bin. A failure on one item is
                    ' reported and the loop moves on, so the label shows the outcome of the last
                    ' item.
                    FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\" & o.Text & ".mcc", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    ToolStripStatusLabel1.Text = "Campaign Deleted"
                Catch ex As Exception
                    MsgBox(ex.Message)
                    ToolStripStatusLabel1.Text = "Campaign Deleted failed!"
                End Try
            Next
            ' Reloading once after the loop drops every deleted item and resets the label to the
            ' campaign count.
            PopCampaign()
        End If
    End Sub

    Private Sub ListView1_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        ' This event fires for each item whose state changes, so the label is rewritten with the
        ' current selected count each time.
        ToolStripStatusLabel1.Text = (CStr(ListView1.SelectedItems.Count) & " of " & CStr(ListView1.Items.Count) & " Campaign Selected")
    End Sub

    Private Sub StatusReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusReportToolStripMenuItem.Click
        ' The table goes straight to a new LogStatusFolder window; this form's ListView and label
        ' are not changed.
        Dim tbl As DataTable = MCHost.GetLogStatus(rgi.UserName)
        Dim lg As New LogStatusFolder(tbl)
        lg.Show()
    End Sub

    Private Sub CampaignsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CampaignsToolStripMenuItem.Click
        FolderView()
    End Sub

    Private Sub UnsubscribesFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnsubscribesFolderToolStripMenuItem.Click
        Dim tbl As DataTable = MCHost.GetUnSubscribe(rgi.UserName)
        Dim lg As New LogStatusFolder(tbl)
        lg.Show()
    End Sub
End Class
