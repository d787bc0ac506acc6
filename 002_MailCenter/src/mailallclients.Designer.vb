<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mailallclients
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTag = New System.Windows.Forms.ToolStripButton()
        Me.btnTable = New System.Windows.Forms.ToolStripButton()
        Me.btnLink = New System.Windows.Forms.ToolStripButton()
        Me.btnPicture = New System.Windows.Forms.ToolStripButton()
        Me.btnForm = New System.Windows.Forms.ToolStripButton()
        Me.btnInput = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPreview = New System.Windows.Forms.ToolStripButton()
        Me.btnCampaign = New System.Windows.Forms.ToolStripButton()
        Me.btnSmtp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSend = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SendToList = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MailFrom = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mailsubject = New System.Windows.Forms.TextBox()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.ccLabel = New System.Windows.Forms.Label()
        Me.ccs = New System.Windows.Forms.TextBox()
        Me.MailBody = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnOpen, Me.btnSave, Me.ToolStripSeparator1, Me.btnTag, Me.btnTable, Me.btnLink, Me.btnPicture, Me.btnForm, Me.btnInput, Me.ToolStripSeparator2, Me.btnPreview, Me.btnCampaign, Me.btnSmtp, Me.ToolStripSeparator3, Me.btnSend})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(960, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btnNew
        '
        Me.btnNew.Image = My.Resources.Resources.writenew
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Text = "New"
        '
        'btnOpen
        '
        Me.btnOpen.Image = My.Resources.Resources.folder_classic_opened
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.Image = My.Resources.Resources.disk
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'btnTag
        '
        Me.btnTag.Image = My.Resources.Resources.selection
        Me.btnTag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTag.Name = "btnTag"
        Me.btnTag.Text = "Tag"
        '
        'btnTable
        '
        Me.btnTable.Image = My.Resources.Resources.layout_split
        Me.btnTable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTable.Name = "btnTable"
        Me.btnTable.Text = "Table"
        '
        'btnLink
        '
        Me.btnLink.Image = My.Resources.Resources.link_break
        Me.btnLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Text = "Link"
        '
        'btnPicture
        '
        Me.btnPicture.Image = My.Resources.Resources.picture
        Me.btnPicture.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPicture.Name = "btnPicture"
        Me.btnPicture.Text = "Picture"
        '
        'btnForm
        '
        Me.btnForm.Image = My.Resources.Resources.page_white_edit
        Me.btnForm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnForm.Name = "btnForm"
        Me.btnForm.Text = "Form"
        '
        'btnInput
        '
        Me.btnInput.Image = My.Resources.Resources.application_add
        Me.btnInput.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInput.Name = "btnInput"
        Me.btnInput.Text = "Input"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'btnPreview
        '
        Me.btnPreview.Image = My.Resources.Resources.preview
        Me.btnPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Text = "Preview"
        '
        'btnCampaign
        '
        Me.btnCampaign.Image = My.Resources.Resources.delivery
        Me.btnCampaign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCampaign.Name = "btnCampaign"
        Me.btnCampaign.Text = "Campaigns"
        '
        'btnSmtp
        '
        Me.btnSmtp.Image = My.Resources.Resources.hammer_screwdriver
        Me.btnSmtp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSmtp.Name = "btnSmtp"
        Me.btnSmtp.Text = "SMTP"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'btnSend
        '
        Me.btnSend.Image = My.Resources.Resources.email
        Me.btnSend.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Text = "Send"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.SendToList)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.MailFrom)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.mailsubject)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(960, 60)
        Me.Panel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Send to"
        '
        'SendToList
        '
        Me.SendToList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SendToList.Items.AddRange(New Object() {"Email", "Selection", "Full List"})
        Me.SendToList.Location = New System.Drawing.Point(60, 6)
        Me.SendToList.Name = "SendToList"
        Me.SendToList.Size = New System.Drawing.Size(110, 21)
        Me.SendToList.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(186, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "From"
        '
        'MailFrom
        '
        Me.MailFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MailFrom.Location = New System.Drawing.Point(222, 6)
        Me.MailFrom.Name = "MailFrom"
        Me.MailFrom.Size = New System.Drawing.Size(300, 21)
        Me.MailFrom.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Subject"
        '
        'mailsubject
        '
        Me.mailsubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mailsubject.Location = New System.Drawing.Point(60, 33)
        Me.mailsubject.Name = "mailsubject"
        Me.mailsubject.Size = New System.Drawing.Size(890, 20)
        Me.mailsubject.TabIndex = 5
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 85)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.ccLabel)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.ccs)
        Me.SplitContainer3.Size = New System.Drawing.Size(960, 46)
        Me.SplitContainer3.SplitterDistance = 54
        Me.SplitContainer3.TabIndex = 2
        '
        'ccLabel
        '
        Me.ccLabel.AutoSize = True
        Me.ccLabel.Location = New System.Drawing.Point(6, 4)
        Me.ccLabel.Name = "ccLabel"
        Me.ccLabel.Size = New System.Drawing.Size(23, 13)
        Me.ccLabel.TabIndex = 0
        Me.ccLabel.Text = "To:"
        '
        'ccs
        '
        Me.ccs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ccs.Location = New System.Drawing.Point(0, 0)
        Me.ccs.Multiline = True
        Me.ccs.Name = "ccs"
        Me.ccs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ccs.Size = New System.Drawing.Size(902, 46)
        Me.ccs.TabIndex = 0
        '
        'MailBody
        '
        Me.MailBody.AcceptsTab = True
        Me.MailBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MailBody.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.MailBody.HideSelection = False
        Me.MailBody.Location = New System.Drawing.Point(0, 131)
        Me.MailBody.MaxLength = 2147483647
        Me.MailBody.Multiline = True
        Me.MailBody.Name = "MailBody"
        Me.MailBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.MailBody.Size = New System.Drawing.Size(960, 429)
        Me.MailBody.TabIndex = 3
        Me.MailBody.WordWrap = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Mail (*.mcf;*.htm)|*.mcf;*.htm"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "mcf"
        Me.SaveFileDialog1.Filter = "Mail Center mail (*.mcf)|*.mcf"
        '
        'mailallclients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 560)
        Me.Controls.Add(Me.MailBody)
        Me.Controls.Add(Me.SplitContainer3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = My.Resources.Resources.favicon
        Me.Name = "mailallclients"
        Me.Text = "Mail Center - Compose"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnTag As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTable As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPicture As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnInput As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCampaign As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSmtp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnSend As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SendToList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MailFrom As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mailsubject As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents ccLabel As System.Windows.Forms.Label
    Friend WithEvents ccs As System.Windows.Forms.TextBox
    Friend WithEvents MailBody As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
