Imports System.Net.Mail

''' <summary>
''' MailList is a 2-D array: column 0 holds subject (row 0), body template (row 1), sender
''' "Name&lt;address&gt;" (row 2) and CC (row 3); each later column holds one recipient in row 1.
''' DoWork sends one message per recipient column on the BackgroundWorker while the UI thread shows
''' progress.
''' </summary>
Friend Class MailSender
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of recipient columns, taken once in the constructor; it is the divisor for the
    ''' progress percentage.
    ''' </summary>
    Private requestedCount As Integer

    Private MailList
    Private mcAttachment As System.Net.Mail.AttachmentCollection
    ''' <summary>
    ''' Set by stopButton on the UI thread and read by DoWork after each message; this, not
    ''' CancellationPending, is what stops the loop.
    ''' </summary>
    Private CancelProcess As Boolean
    Private mailHTML As Boolean
    Private priority As Integer
    ''' <summary>
    ''' Stays Nothing when the account lookup in the constructor throws.
    ''' </summary>
    Private selSMTP As MailCenterSettings.mcSMTPHost
    Private index As Integer

    ''' <summary>
    ''' Flips between 1 and 0 on every progress report to alternate the form icon.
    ''' </summary>
    Private icn = 1

    ''' <summary>
    ''' Leaves MailList and the send settings unset; Main goes through FromArguments, which uses the
    ''' five-argument constructor.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' mailsender.exe &lt;campaign&gt; &lt;event&gt;, spaces in each name written as "+", as CampaignLauncher starts it.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Dim sender As MailSender = FromArguments(args)
        If sender Is Nothing Then
            MsgBox("Usage: mailsender.exe <campaign> <event> of a saved event with an email account", MsgBoxStyle.Exclamation, "ZENMEZO MC Mail Sender")
            Exit Sub
        End If
        Application.Run(sender)
    End Sub

    ''' <summary>
    ''' Builds the sender of one saved event, or returns Nothing when the arguments, the event or its
    ''' account (SenderEmail, 1-based row of MailServersDT) are missing.
    ''' </summary>
    Public Shared Function FromArguments(ByVal args() As String) As MailSender
        If args.Length <> 2 Then Return Nothing
        ' "+" becomes a space in both names, so "Spring+Sale" opens the campaign "Spring Sale".
        Dim cmpEvent As ZENMEZOCampaign = New CampaignMethod(args(0).Replace("+", " ")).GetEvent(args(1).Replace("+", " "))
        Dim accounts As DataTable = MailCenterSettings.MC_EmailAccount.MailServersDT()
        ' A Nothing EventName is taken as "event not found"; SenderEmail is 1-based, so with 3
        ' account rows only 1 to 3 pass.
        If cmpEvent.EventName Is Nothing OrElse cmpEvent.SenderEmail < 1 OrElse cmpEvent.SenderEmail > accounts.Rows.Count Then Return Nothing
        Dim folder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\ZENMEZO MailCenter\Campaigns\"
        Dim clients As DataTable = New EmailFileMethod().GetMailListFile(folder & "MailList\" & cmpEvent.MailList)
        ' Column 0 holds subject, body, sender and CC; each later column one recipient.
        Dim list(3, clients.Rows.Count) As String
        list(0, 0) = cmpEvent.Subject
        list(1, 0) = My.Computer.FileSystem.ReadAllText(folder & "Emails\" & cmpEvent.EmailFile)
        list(2, 0) = cmpEvent.SenderName & "<" & accounts.Rows(cmpEvent.SenderEmail - 1)(1) & ">"
        ' An empty CC makes DoWork add no CC addresses.
        list(3, 0) = String.Empty
        For i As Integer = 1 To clients.Rows.Count
            ' Only row 1 is filled for recipient columns; rows 0, 2 and 3 there stay Nothing and
            ' are never read.
            list(1, i) = clients.Rows(i - 1)(0) & "<" & clients.Rows(i - 1)(1) & ">"
        Next
        ' A new MailMessage serves only as a source of an empty AttachmentCollection.
        Dim attachments As AttachmentCollection = New MailMessage().Attachments
        For Each attached As String In cmpEvent.AttachList
            ' Paths that no longer exist are skipped without notice.
            If IO.File.Exists(attached) Then attachments.Add(New Attachment(attached))
        Next
        Return New MailSender(list, attachments, cmpEvent.SenderEmail - 1, cmpEvent.IsHTML, cmpEvent.Priority)
    End Function

    Public Sub New(ByVal SenderList As Object, ByVal attch As AttachmentCollection, ByVal inx As Integer, ByVal mhtml As Boolean, ByVal prrty As Integer)
        ' Set the form text
        Me.Text = "Mail Sender"
        MailList = SenderList
        mcAttachment = attch
        ' UBound on dimension 2 gives the last column index, which equals the recipient count
        ' because column 0 is the header.
        requestedCount = UBound(MailList, 2)
        index = inx
        mailHTML = mhtml
        priority = prrty

        progressStatusStrip = New System.Windows.Forms.StatusStrip
        toolStripProgressBar = New System.Windows.Forms.ToolStripProgressBar
        ' Disabled until Go starts a run; RunWorkerCompleted disables it again.
        toolStripProgressBar.Enabled = False
        Me.toolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.progressStatusStrip.Items.Add(Me.toolStripProgressBar)
        Me.progressStatusStrip.Items.Add(Me.toolStripStatusLabel)

        ' Create a FlowLayoutPanel that shows a "GO" button,
        ' cancel process button and Ok to close.
        Dim buttons As New System.Windows.Forms.FlowLayoutPanel()
        buttons.Height = 35
        buttons.Dock = DockStyle.Bottom


        ' Create a multiline TextBox.
        Me.outputTextBox = New TextBox
        outputTextBox.Multiline = True
        outputTextBox.ReadOnly = True
        outputTextBox.ScrollBars = ScrollBars.Vertical

        ' Set the size of the TextBox
        outputTextBox.Height = 200
        outputTextBox.Width = 400
        outputTextBox.Dock = DockStyle.Top

        ' Add the TextBox to the Form's Controls collection.
        Me.Controls.Add(outputTextBox)


        ' create and add the go Button to the FlowLayoutPanel.
        Me.goButton = New System.Windows.Forms.Button
        Me.goButton.Text = "&Go"
        AddHandler goButton.Click, AddressOf goButton_Click
        buttons.Controls.Add(Me.goButton)

        ' Create and add the cancel Button to the Panel.
        Me.stopButton = New System.Windows.Forms.Button
        Me.stopButton.Text = "&Close"
        AddHandler stopButton.Click, AddressOf stopButton_Click

        buttons.Controls.Add(Me.stopButton)

        ' Add the Panel to the Form's Control collection.
        Me.Controls.Add(buttons)

        'Add the progressBar on Status Bar.
        Me.Controls.Add(progressStatusStrip)

        ' Create an instance of a BackgroundWorker and attach
        ' required event handlers.
        Me.backgroundWorker = New System.ComponentModel.BackgroundWorker
        ' Needed because DoWork calls ReportProgress; without it each call throws
        ' InvalidOperationException.
        backgroundWorker.WorkerReportsProgress = True
        AddHandler backgroundWorker.DoWork, AddressOf backgroundWorker_DoWork
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf backgroundWorker_RunWorkerCompleted
        AddHandler backgroundWorker.ProgressChanged, AddressOf backgroundWorker_ProgressChanged
        Me.Icon = My.Resources.favicon
        Me.StartPosition = FormStartPosition.CenterParent

        ' With no control box, the Close button is the only way to shut the form.
        Me.ControlBox = False

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow

        ' A negative account index falls back to the first account.
        If index < 0 Then
            index = 0
        End If
        Try
            ' On failure only a message is shown; construction continues and selSMTP stays
            ' Nothing.
            selSMTP = MailCenterSettings.MC_EmailAccount.mcSMTP_Acc(index)
        Catch ex As Exception
            MsgBox("No SMTP Server found, go in option under setting to set up Email account.", MsgBoxStyle.Exclamation, "ZENMEZO MC Mail Sender")

        End Try

    End Sub


    Private Sub MailSender_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.outputTextBox.BackColor = Color.WhiteSmoke

        Dim TotalTime As Integer
        Dim snder As String()

        Dim sftxt As String = "***************************" & vbNewLine
        sftxt = sftxt & "* JOB TASK CONFIRMATION *" & vbNewLine
        sftxt = sftxt & "***************************" & vbNewLine

        snder = Split(MailList(2, 0), "<")
        sftxt = sftxt & "Sender Name: " & snder(0) & vbNewLine
        sftxt = sftxt & "Sender Email: " & Replace(snder(1), ">", "") & vbNewLine

        sftxt += "Email Subject: " + MailList(0, 0) + vbNewLine

        sftxt = sftxt & "Clients List: " & UBound(MailList, 2) & " email will be sent." & vbNewLine

        ' Three seconds per recipient, matching the Sleep in DoWork; 50 recipients give 2.5
        ' minutes, which the Integer assignment rounds to even, showing 2.
        TotalTime = UBound(MailList, 2) * 3000 * 0.001 / 60
        sftxt = sftxt & "Estimated Time: " & TotalTime & " minutes." & vbNewLine
        outputTextBox.Text = sftxt

    End Sub
    '================================================================================
    '=== Sends an email message. ====================================================
    '================================================================================
    Private Sub backgroundWorker_DoWork(ByVal sender As Object, _
       ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Do some time-consuming work on this thread.
        Dim e_list = e.Argument
        Dim mailBody As String
        ' Reset so a cancel from an earlier run does not stop this one at its first message.
        CancelProcess = False
        backgroundWorker.ReportProgress(0, "Working...")

        Dim i As Integer

        ' Starts at 1 because column 0 is the header.
        For i = 1 To UBound(e_list, 2)
            Dim MM As New MailMessage

            ' MailAddress parses the "Name<address>" form into display name and address.
            MM.From = New System.Net.Mail.MailAddress(e_list(2, 0))

            Dim attach As Attachment
            For Each attach In mcAttachment
                ' Every message reads the same streams again from their start.
                attach.ContentStream.Position = 0
                ' The same Attachment objects go into every message, which is why their streams
                ' are rewound above.
                MM.Attachments.Add(attach)
            Next


            ' One recipient cell may hold several addresses separated by ";", each added to To.
            If e_list(1, i).Trim.Length > 0 Then
                Dim address As String

                For Each address In e_list(1, i).Split(";"c)
                    MM.To.Add(New MailAddress(address))
                Next
            End If

            ' CC comes from the header column, so every message gets the same CC list.
            If e_list(3, 0).Trim.Length > 0 Then
                Dim address As String

                For Each address In e_list(3, 0).Split(";"c)
                    MM.CC.Add(New MailAddress(address))
                Next
            End If
            mailBody = e_list(1, i)

            If InStr(mailBody, ";") = 0 Then
                Dim nameAndAddress() As String = Split(e_list(1, i), "<")

                If nameAndAddress.Length > 1 Then
                    mailBody = Replace(e_list(1, 0), "cs_name", nameAndAddress(0))
                    mailBody = Replace(mailBody, "cs_email_add", nameAndAddress(1).Replace(">", ""))
                Else
                    Dim addressParts
                    addressParts = e_list(1, i).Split("@")

                    mailBody = Replace(e_list(1, 0), "cs_name", addressParts(0))
                    mailBody = Replace(mailBody, "cs_email_add", e_list(1, i))
                End If



            Else
                ' Cells with several addresses get the template unchanged, placeholders included.
                mailBody = e_list(1, 0)
            End If


            MM.Body = mailBody


            MM.Subject = e_list(0, 0)
            MM.IsBodyHtml = mailHTML
            ' The Integer is converted to MailPriority: 0 Normal, 1 Low, 2 High.
            MM.Priority = priority


            ' A new SendEmail per message, each pointed at the same selected host.
            Dim SndMail As New SendEmail
            SndMail.smtpMailHost = selSMTP
            Dim sndAs As String
            Try
                ' Send the mail message.

                SndMail.SendMessage(MM)
                ' The pause and the progress report happen only after a successful send; failures
                ' move straight to the next recipient.
                Threading.Thread.Sleep(3000)
                ' "/" divides as Double and the result is converted to Integer: recipient 1 of 3
                ' gives 33.
                backgroundWorker.ReportProgress(100 * i / requestedCount, e_list(1, i))
                sndAs = i & "-" & e_list(1, i) & " Sent ok"
                ' Append the text to the TextBox.
                AppendText(sndAs)

            Catch exp As Exception
                sndAs = i & "-" & e_list(1, i) & " Failed " & exp.Message
                AppendText(sndAs)
            End Try

            ' Checked only after a send finishes, so the message in progress still goes out;
            ' e.Cancel is not set, so RunWorkerCompleted reports "Completed List".
            If CancelProcess = True Then
                backgroundWorker.ReportProgress(100, "User Cancel!")
                Exit Sub
            End If
        Next

        backgroundWorker.ReportProgress(100, "Complete!")
    End Sub

    Delegate Sub AppendTextDelegate(ByVal line As String)

    ''' <summary>
    ''' DoWork runs on a pool thread, so the text is marshalled to the UI thread with a blocking
    ''' Invoke.
    ''' </summary>
    Private Sub AppendText(ByVal line As String)
        If Me.outputTextBox.InvokeRequired Then
            outputTextBox.Invoke( _
                New MailSender.AppendTextDelegate( _
                    AddressOf AppendText), _
                New Object() {line})
        Else
            outputTextBox.AppendText(line & Environment.NewLine)
        End If
    End Sub


    ''' <summary>
    ''' Raised on the UI thread because the worker was created there, so controls can be touched
    ''' directly.
    ''' </summary>
    Private Sub backgroundWorker_ProgressChanged(ByVal sender As Object, _
   ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' Step the progress bar.
        toolStripProgressBar.Value = e.ProgressPercentage
        toolStripStatusLabel.Text = "Processing " & e.UserState
        Me.Text = "Mail Center Progress: " + e.ProgressPercentage.ToString() + "% done."

        If icn = 1 Then
            icn = 0
            Me.Icon = My.Resources.lion32
        Else
            icn = 1
            Me.Icon = My.Resources.favicon
        End If
    End Sub

    ''' <summary>
    ''' SmtpException and every other error print the same way; with no error the list is marked
    ''' completed.
    ''' </summary>
    Private Sub backgroundWorker_RunWorkerCompleted(ByVal sender As Object, _
       ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        'Stop run worker will cause this function to fire

        If TypeOf (e.Error) Is SmtpException Then
            outputTextBox.AppendText(Environment.NewLine & "**" & e.Error.Message & "**")
        ElseIf e.Error IsNot Nothing Then
            outputTextBox.AppendText(Environment.NewLine & "**" & e.Error.Message & "**")
        Else
            outputTextBox.AppendText(Environment.NewLine & "**Completed List**")
        End If

        ' With the text back to "&Close", the next click on this button closes the form.
        stopButton.Text = "&Close"

        toolStripProgressBar.Enabled = False
        ' Re-enabled so the same list can be sent again.
        goButton.Enabled = True
        Me.Text = "Mail Center"
        Me.Icon = My.Resources.favicon
    End Sub

    Private Sub goButton_Click(ByVal sender As Object, _
       ByVal e As System.EventArgs)
        ' Start the BackgroundWorker.
        goButton.Enabled = False
        toolStripProgressBar.Enabled = True
        outputTextBox.Clear()
        stopButton.Text = "Cancel"

        ' Set before RunWorkerAsync because CancelAsync throws when cancellation is unsupported.
        backgroundWorker.WorkerSupportsCancellation = True

        ' DoWork reads MailList through e.Argument.
        backgroundWorker.RunWorkerAsync(MailList)

    End Sub

    Private Sub stopButton_Click(ByVal sender As Object, _
       ByVal e As System.EventArgs)
        ' The button text is the run state: "Cancel" only while a run is active.
        If stopButton.Text = "Cancel" Then
            stopButton.Text = "Close"
            ' DoWork never reads CancellationPending; the CancelProcess flag set next is what ends
            ' the loop.
            backgroundWorker.CancelAsync()
            CancelProcess = True
            ' Shows "Processing Cancelling" in the status label and flips the icon once more.
            backgroundWorker.ReportProgress(100, "Cancelling")
        Else
            Me.Close()
        End If

    End Sub
End Class
