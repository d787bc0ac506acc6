' Shows the events of one named email campaign in a list and lets the user create, edit, delete
' and launch them. The constructor stores the campaign name and builds a CampaignMethod for it. On
' load the list columns are set up and PopListview fills them from that object's event table,
' adding a read count fetched through mcImageHost for each row. Actions that change events go
' through a CampaignLauncher dialog or CampaignMethod, then call PopListview again so the list and
' status label show the new data.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data

Public Class MyCampaign
    Dim CmpnName As String
    Dim myEvents As DataTable
    Dim cmpf As CampaignMethod
    Dim mcHost As New MailCenterHost.mcImageHost
    Dim rgi As New zenroRioReg

    Public Sub New(ByVal cmpname As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CmpnName = cmpname
        Me.Text = cmpname & " Email Marketing Campaign"
        ' cmpf must exist before Load runs, because PopListview reads the events through it.
        cmpf = New CampaignMethod(CmpnName)
    End Sub


    Private Sub MyCampaign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim imgList As New ImageList
        ' The single image sits at index 0, which every item built in PopListview refers to. Only
        ' LargeImageList is set, so the icon shows in the large-icon and tile views.
        imgList.Images.Add(My.Resources.page_2_copy)
        imgList.ImageSize = New Size(24, 24)
        ListView1.LargeImageList = imgList

        ListView1.View = View.Details
        ' Seven headers are added, while PopListview adds a sub-item for every table column after
        ' the first. The table has at least eleven columns, since column 10 is read, so sub-items
        ' after the sixth have no header in details view.
        ListView1.Columns.Add("Event Name", 120, HorizontalAlignment.Center)
        ListView1.Columns.Add("Email File", 100, HorizontalAlignment.Center)
        ListView1.Columns.Add("Mail List", 100, HorizontalAlignment.Center)
        ListView1.Columns.Add("Date", 70, HorizontalAlignment.Center)
        ListView1.Columns.Add("Time", 70, HorizontalAlignment.Center)
        ListView1.Columns.Add("Status", 50, HorizontalAlignment.Center)
        ListView1.Columns.Add("Read", 50, HorizontalAlignment.Center)

        Me.PopListview()
    End Sub

    Public Overloads Sub PopListview()
        ' Clearing first keeps repeated refreshes from stacking duplicate rows.
        ListView1.Items.Clear()

        myEvents = cmpf.getCampaignEvents


        For Each dr As DataRow In myEvents.Rows
            ' Column 0 becomes the item text. Edit, delete and launch pass that text back to
            ' CampaignMethod to find the event.
            Dim lt As New ListViewItem(CStr(dr(0)), 0)
            ' Columns 1 and 2 show only the file name, 6 is replaced by a remote read count, and
            ' every other column is copied as text. If GetMailStatus returns Nothing, column 6 is
            ' copied as well.
            For a As Integer = 1 To myEvents.Columns.Count - 1
                If a < 3 Then
                    lt.SubItems.Add(IO.Path.GetFileName(CStr(dr(a))))
                ElseIf a = 6 Then 'read field
                    ' The registered user name and column 10 of the row are sent to the host. The
                    ' number of rows returned becomes the Read value, so 3 returned rows shows
                    ' "3".
                    Dim mtbl As DataTable = mcHost.GetMailStatus(rgi.UserName, CStr(dr(10)))
                    If mtbl IsNot Nothing Then
                        lt.SubItems.Add(CStr(mtbl.Rows.Count))
                    Else
                        lt.SubItems.Add(CStr(dr(a)))
                    End If
                Else
                    lt.SubItems.Add(CStr(dr(a)))
                End If
            Next
            ListView1.Items.Add(lt)
        Next

        ' For example, "4 Events in Spring Campaign".
        cmpStatusLabel.Text = ListView1.Items.Count & " Events in " & CmpnName & " Campaign"

    End Sub

    Private Sub btnCreateNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateNew.Click

        Dim campaign As New ZENMEZOCampaign
        campaign.CampaignName = CmpnName

        ' The list is refreshed only when the dialog returns OK; cancelling leaves it unchanged.
        Dim cline As New CampaignLauncher(campaign, "new")
        If cline.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.PopListview()
            cmpStatusLabel.Text = cline.cmpname.Text & " event created successfully"
        End If
        ' ShowDialog does not dispose the form, so it is released here.
        cline.Dispose()
    End Sub

    Private Sub LargeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeIconsToolStripMenuItem.Click
        ListView1.View = View.LargeIcon
        LargeIconsToolStripMenuItem.Checked = True
        TileIconsToolStripMenuItem.Checked = False
        DetailsToolStripMenuItem.Checked = False
    End Sub

    Private Sub TileIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileIconsToolStripMenuItem.Click
        ListView1.View = View.Tile
        LargeIconsToolStripMenuItem.Checked = False
        TileIconsToolStripMenuItem.Checked = True
        DetailsToolStripMenuItem.Checked = False
    End Sub

    Private Sub DetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsToolStripMenuItem.Click
        ListView1.View = View.Details
        LargeIconsToolStripMenuItem.Checked = False
        TileIconsToolStripMenuItem.Checked = False
        DetailsToolStripMenuItem.Checked = True
    End Sub

    Private Sub EditEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditEventToolStripMenuItem.Click
        ' Each selected event opens its own dialog in turn, and each OK triggers a refresh.
        For Each item As ListViewItem In ListView1.SelectedItems
            Dim campaign As ZENMEZOCampaign = cmpf.GetEvent(item.Text)
            Dim cline As New CampaignLauncher(campaign, "edit")
            If cline.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.PopListview()
                cmpStatusLabel.Text = "Edit Event ok"
            End If
            cline.Dispose()
        Next
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' One confirmation covers every selected item.
        Dim msg As MsgBoxResult = MsgBox("Event will be pernamently deleted!" & vbLf & "Do you want to Continue?", MsgBoxStyle.YesNo, "ZENMEZO Mail Center Campaign")
        If msg = MsgBoxResult.Yes Then
            Dim deleted As Integer = 0
            For Each item As ListViewItem In ListView1.SelectedItems
                ' DeleteEvent returns "ok" on success; any other string is shown to the user as
                ' the failure message.
                Dim ms As String = cmpf.DeleteEvent(item.Text)
                If ms <> "ok" Then
                    MsgBox(ms)
                Else
                    deleted += 1
                End If
            Next

            ' Only the events whose reply was "ok" are counted.
            Dim cmssg As String = deleted & " event deleted"
            Me.PopListview()
            cmpStatusLabel.Text = cmssg
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking the list also launches the selected events. No refresh follows a launch.
    ''' </summary>
    Private Sub LaunchEventToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchEventToolStripMenuItem.Click, ListView1.DoubleClick
        For Each item As ListViewItem In ListView1.SelectedItems
            Dim campaign As ZENMEZOCampaign = cmpf.GetEvent(item.Text)
            Dim cline As New CampaignLauncher(campaign, "launch")
            cline.ShowDialog()
            cline.Dispose()
        Next
    End Sub

    Private Sub ListView1_ItemSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.ItemSelectionChanged
        ' For example, "2 of 5 Events Selected".
        cmpStatusLabel.Text = ListView1.SelectedItems.Count & " of " & ListView1.Items.Count & " Events Selected"
    End Sub

End Class
