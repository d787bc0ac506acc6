Partial Class MailSender

    Private progressStatusStrip As System.Windows.Forms.StatusStrip
    Private toolStripProgressBar As System.Windows.Forms.ToolStripProgressBar
    Private goButton As System.Windows.Forms.Button
    Private stopButton As System.Windows.Forms.Button
    Private outputTextBox As System.Windows.Forms.TextBox
    Private backgroundWorker As System.ComponentModel.BackgroundWorker
    Private toolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'MailSender
        '
        Me.BackgroundImage = My.Resources.white_blue_fade_background753x600
        Me.ClientSize = New System.Drawing.Size(350, 250)
        Me.Name = "MailSender"
        Me.ResumeLayout(False)

    End Sub

End Class
