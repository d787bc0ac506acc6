Imports System.Text.RegularExpressions

''' <summary>
''' Writes a mail's HTML and sends it with MailSender through an SMTP account: "Email" sends one
''' message to the addresses in ccs, "Selection" and "Full List" one message to each selected row
''' or each row of MailCenter's MailingClients, with the addresses in ccs as CC.
''' </summary>
Public Class mailallclients
    ''' <summary>
    ''' The .mcf or .htm file PopulateMail loads into MailBody.
    ''' </summary>
    Public MailFileName As String = String.Empty

    Private Sub mailallclients_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SendToList.SelectedIndex < 0 Then SendToList.SelectedIndex = 0
        LoadSenders()
    End Sub

    ''' <summary>
    ''' One sender "SendName&lt;SendEmail&gt;" a row of the SMTP accounts, so the item index is the
    ''' account index MailSender reads. Filled again each time the list opens.
    ''' </summary>
    Private Sub LoadSenders() Handles MailFrom.DropDown
        Dim selected As Integer = Math.Max(MailFrom.SelectedIndex, 0)
        MailFrom.Items.Clear()
        For Each account As DataRow In MailCenterSettings.MC_EmailAccount.MailServersDT().Rows
            MailFrom.Items.Add(account("SendName") & "<" & account("AccName") & ">")
        Next
        If MailFrom.Items.Count > 0 Then MailFrom.SelectedIndex = Math.Min(selected, MailFrom.Items.Count - 1)
    End Sub

    Private Sub SendToList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendToList.SelectedIndexChanged
        ' For "Email" ccs holds the recipients; otherwise it is the CC, shown once it has addresses.
        ccLabel.Text = If(SendToList.SelectedIndex = 0, "To:", "CC:")
        SplitContainer3.Visible = SendToList.SelectedIndex = 0 OrElse ccs.Text.Length > 0
    End Sub

    Public Sub PopulateMail()
        MailBody.Text = My.Computer.FileSystem.ReadAllText(MailFileName)
    End Sub

    Public Sub openMail()
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            MailFileName = OpenFileDialog1.FileName
            PopulateMail()
        End If
    End Sub

    ''' <summary>
    ''' Starts a new message from the template chosen in CreateNewMail; it is saved under a new name.
    ''' </summary>
    Public Sub NewMail()
        If CreateNewMail.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            MailFileName = String.Empty
            MailBody.Text = My.Computer.FileSystem.ReadAllText(CreateNewMail.TempFile)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveFileDialog1.FileName = IO.Path.GetFileNameWithoutExtension(MailFileName)
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            MailFileName = SaveFileDialog1.FileName
            My.Computer.FileSystem.WriteAllText(MailFileName, MailBody.Text, False)
        End If
    End Sub

    ''' <summary>
    ''' The class selectors of the style blocks in MailBody, each once as ".name", after an empty
    ''' element 0.
    ''' </summary>
    Public Function GetCssClass() As String()
        Dim classes As New List(Of String) From {String.Empty}
        For Each block As Match In Regex.Matches(MailBody.Text, "<style[^>]*>(.*?)</style>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            ' Declarations are cut out first, so numbers such as "1.5em" are not read as classes.
            Dim selectors As String = Regex.Replace(block.Groups(1).Value, "\{[^}]*\}", " ")
            For Each cssClass As Match In Regex.Matches(selectors, "\.[A-Za-z_][\w-]*")
                If Not classes.Contains(cssClass.Value) Then classes.Add(cssClass.Value)
            Next
        Next
        Return classes.ToArray
    End Function

    ''' <summary>
    ''' The prefix with the first number from 1 not yet in MailBody as a whole name: "Td_" gives
    ''' "Td_3" when Td_1 and Td_2 are taken.
    ''' </summary>
    Public Function GetIdName(ByVal prefix As String) As String
        Dim number As Integer = 1
        Do While Regex.IsMatch(MailBody.Text, "\b" & Regex.Escape(prefix & number) & "\b")
            number += 1
        Loop
        Return prefix & number
    End Function

    ''' <summary>
    ''' The attributes of a tag's text, split at the spaces outside quotes, so class='a b' stays one.
    ''' </summary>
    Public Shared Function SplitAttributes(ByVal attributes As String) As String()
        Return Regex.Split(attributes, "\s+(?=(?:[^'""]|'[^']*'|""[^""]*"")*$)")
    End Function

    ' Each tag dialog opens on the text selected in MailBody; after OK its result replaces it.
    Private Sub btnTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTag.Click
        If Not MailBody.SelectedText.Trim.StartsWith("<") Then Exit Sub
        Dim dlg As New TagProperty(MailBody.SelectedText)
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then MailBody.SelectedText = dlg.seltxt
    End Sub

    Private Sub btnTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTable.Click
        Dim dlg As New TableDialog(MailBody.SelectedText)
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then MailBody.SelectedText = dlg.mTable
    End Sub

    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click
        Dim dlg As New LinkDialog(MailBody.SelectedText)
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then MailBody.SelectedText = dlg.htmlAnchor
    End Sub

    Private Sub btnPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPicture.Click
        Dim dlg As New PictureDialog
        dlg.Picture = MailBody.SelectedText
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then MailBody.SelectedText = dlg.Picture
    End Sub

    Private Sub btnForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForm.Click
        Dim dlg As New FormTagProperty(MailBody.SelectedText)
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then MailBody.SelectedText = dlg.FormTag
    End Sub

    Private Sub btnInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInput.Click
        Dim dlg As New InputTagProperty(MailBody.SelectedText)
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then MailBody.SelectedText = dlg.seltxt
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        NewMail()
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        openMail()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        MailPreview.Show()
    End Sub

    Private Sub btnCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCampaign.Click
        CampaignBox.Show()
    End Sub

    Private Sub btnSmtp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmtp.Click
        mc_ConfigPanel.ShowDialog()
    End Sub

    ''' <summary>
    ''' The list MailSender reads: subject at (0,0), body at (1,0), sender at (2,0), CC at (3,0) and
    ''' a recipient "Name&lt;address&gt;" at each (1,1..n). For "Email" the one recipient entry is
    ''' all the addresses in ccs.
    ''' </summary>
    Public Function SendList() As String(,)
        Dim recipients As New List(Of String)
        Dim cc As String = String.Empty
        If SendToList.SelectedIndex = 0 Then
            recipients.Add(JoinAddresses(ccs.Text))
        Else
            cc = JoinAddresses(ccs.Text)
            For Each row As DataGridViewRow In MailCenter.MailingClients.Rows
                If row.Selected OrElse SendToList.SelectedIndex = 2 Then recipients.Add(row.Cells(0).Value & "<" & row.Cells(1).Value & ">")
            Next
        End If
        Dim list(3, recipients.Count) As String
        list(0, 0) = mailsubject.Text
        list(1, 0) = MailBody.Text
        list(2, 0) = MailFrom.Text
        list(3, 0) = cc
        For i As Integer = 1 To recipients.Count
            list(1, i) = recipients(i - 1)
        Next
        Return list
    End Function

    ''' <summary>
    ''' The addresses typed apart by ";" or new lines, joined by ";" with no empty entry.
    ''' </summary>
    Private Function JoinAddresses(ByVal addresses As String) As String
        Return String.Join(";", addresses.Split(New Char() {";"c, ControlChars.Cr, ControlChars.Lf}).Select(Function(a) a.Trim).Where(Function(a) a.Length > 0))
    End Function

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' MailSender tells when there is no SMTP account; it is shown once a sender is chosen.
        LoadSenders()
        Dim mailing As New MailSender(SendList(), New System.Net.Mail.MailMessage().Attachments, MailFrom.SelectedIndex, True, System.Net.Mail.MailPriority.Normal)
        If MailFrom.SelectedIndex >= 0 Then mailing.ShowDialog(Me)
    End Sub
End Class
