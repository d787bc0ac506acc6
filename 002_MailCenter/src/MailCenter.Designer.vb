Partial Class MailCenter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MailCenter))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SendEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailSelectedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToCCAddressToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAddFiles = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.workspaceToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cntct_name = New System.Windows.Forms.ToolStripTextBox()
        Me.lblemail = New System.Windows.Forms.ToolStripLabel()
        Me.cntct_email = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAddtocntct = New System.Windows.Forms.ToolStripButton()
        Me.MailingClients = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EmailSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToCCAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveFromListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnWorkSpace = New System.Windows.Forms.ToolStripButton()
        Me.btnTrashcan = New System.Windows.Forms.ToolStripButton()
        Me.btnEmptyBin = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.btnClrBlock = New System.Windows.Forms.ToolStripButton()
        Me.btnAddToFilter = New System.Windows.Forms.ToolStripButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BlockMailClients = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToMailingListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.mcstatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mcPgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ConnectStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMailMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CombineListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveFromListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNewContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailSenderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailSelectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailFullListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToCcAddressToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyCampaignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckMailListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MergeFilterFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewFilterListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportFilterListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateFilterListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSelectionToFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReturnToSenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivateMailcenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegisterMailcenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.searchtext = New System.Windows.Forms.ToolStripTextBox()
        Me.btnFind = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBadEmail = New System.Windows.Forms.ToolStripSplitButton()
        Me.CheckListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeMailListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewFilteredMailListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MailCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailSenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MyCampaignsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsersGuideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.MailingClients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        CType(Me.BlockMailClients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gold
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(432, 31)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(29, 452)
        Me.Panel3.TabIndex = 12
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.arrow_right
        Me.PictureBox1.Location = New System.Drawing.Point(3, 150)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 18)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.arrow_left
        Me.PictureBox2.Location = New System.Drawing.Point(3, 174)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.white_blue_fade_background753x600
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.btnAddFiles, Me.ToolStripSeparator3, Me.workspaceToolStripButton1, Me.ToolStripSeparator6, Me.ToolStripLabel1, Me.cntct_name, Me.lblemail, Me.cntct_email, Me.ToolStripSeparator7, Me.btnAddtocntct})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(429, 28)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendEmailToolStripMenuItem, Me.AddToCCAddressToolStripMenuItem1})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.email
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 25)
        Me.ToolStripDropDownButton1.Text = "Email"
        '
        'SendEmailToolStripMenuItem
        '
        Me.SendEmailToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmailToolStripMenuItem, Me.FullListToolStripMenuItem, Me.EmailSelectedToolStripMenuItem1})
        Me.SendEmailToolStripMenuItem.Image = My.Resources.Resources.email_open_image
        Me.SendEmailToolStripMenuItem.Name = "SendEmailToolStripMenuItem"
        Me.SendEmailToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.SendEmailToolStripMenuItem.Text = "Send Email"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EmailToolStripMenuItem.Text = "Email"
        '
        'FullListToolStripMenuItem
        '
        Me.FullListToolStripMenuItem.Name = "FullListToolStripMenuItem"
        Me.FullListToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.FullListToolStripMenuItem.Text = "Full List"
        '
        'EmailSelectedToolStripMenuItem1
        '
        Me.EmailSelectedToolStripMenuItem1.Image = My.Resources.Resources.writenew
        Me.EmailSelectedToolStripMenuItem1.Name = "EmailSelectedToolStripMenuItem1"
        Me.EmailSelectedToolStripMenuItem1.Size = New System.Drawing.Size(117, 22)
        Me.EmailSelectedToolStripMenuItem1.Text = "Selection"
        '
        'AddToCCAddressToolStripMenuItem1
        '
        Me.AddToCCAddressToolStripMenuItem1.Name = "AddToCCAddressToolStripMenuItem1"
        Me.AddToCCAddressToolStripMenuItem1.Size = New System.Drawing.Size(165, 22)
        Me.AddToCCAddressToolStripMenuItem1.Text = "Add to CC Address"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'btnAddFiles
        '
        Me.btnAddFiles.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddFiles.Image = My.Resources.Resources.Plus1
        Me.btnAddFiles.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddFiles.Name = "btnAddFiles"
        Me.btnAddFiles.Size = New System.Drawing.Size(23, 25)
        Me.btnAddFiles.Text = "Add files"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'workspaceToolStripButton1
        '
        Me.workspaceToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.workspaceToolStripButton1.Image = My.Resources.Resources.bookmark_book
        Me.workspaceToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.workspaceToolStripButton1.Name = "workspaceToolStripButton1"
        Me.workspaceToolStripButton1.Size = New System.Drawing.Size(23, 25)
        Me.workspaceToolStripButton1.Text = "Work Space"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(38, 25)
        Me.ToolStripLabel1.Text = "Name:"
        '
        'cntct_name
        '
        Me.cntct_name.Name = "cntct_name"
        Me.cntct_name.Size = New System.Drawing.Size(100, 28)
        Me.cntct_name.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'lblemail
        '
        Me.lblemail.Name = "lblemail"
        Me.lblemail.Size = New System.Drawing.Size(31, 25)
        Me.lblemail.Text = "Email"
        '
        'cntct_email
        '
        Me.cntct_email.Name = "cntct_email"
        Me.cntct_email.Size = New System.Drawing.Size(120, 28)
        Me.cntct_email.TextBox.MinimumSize = New System.Drawing.Size(120, 0)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 28)
        '
        'btnAddtocntct
        '
        Me.btnAddtocntct.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddtocntct.Image = My.Resources.Resources.application_add
        Me.btnAddtocntct.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddtocntct.Name = "btnAddtocntct"
        Me.btnAddtocntct.Size = New System.Drawing.Size(23, 25)
        Me.btnAddtocntct.Text = "Add Email"
        Me.btnAddtocntct.ToolTipText = "Add Email"
        '
        'MailingClients
        '
        Me.MailingClients.AllowDrop = True
        Me.MailingClients.AllowUserToAddRows = False
        Me.MailingClients.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MailingClients.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.MailingClients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MailingClients.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.MailingClients.ContextMenuStrip = Me.ContextMenuStrip1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MailingClients.DefaultCellStyle = DataGridViewCellStyle2
        Me.MailingClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MailingClients.Location = New System.Drawing.Point(3, 31)
        Me.MailingClients.Name = "MailingClients"
        Me.MailingClients.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MailingClients.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.MailingClients.RowHeadersVisible = False
        Me.MailingClients.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MailingClients.Size = New System.Drawing.Size(423, 452)
        Me.MailingClients.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Username"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 140
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Email Address"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "NOL"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 54
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmailSelectedToolStripMenuItem, Me.AddToCCAddressToolStripMenuItem, Me.RemoveFromListToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(166, 70)
        '
        'EmailSelectedToolStripMenuItem
        '
        Me.EmailSelectedToolStripMenuItem.Name = "EmailSelectedToolStripMenuItem"
        Me.EmailSelectedToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.EmailSelectedToolStripMenuItem.Text = "Email Selected"
        '
        'AddToCCAddressToolStripMenuItem
        '
        Me.AddToCCAddressToolStripMenuItem.Name = "AddToCCAddressToolStripMenuItem"
        Me.AddToCCAddressToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.AddToCCAddressToolStripMenuItem.Text = "Add to CC Address"
        '
        'RemoveFromListToolStripMenuItem
        '
        Me.RemoveFromListToolStripMenuItem.Name = "RemoveFromListToolStripMenuItem"
        Me.RemoveFromListToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.RemoveFromListToolStripMenuItem.Text = "Remove from list"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(83, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(128, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Label4"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Mailing Clients"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(125, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Label5"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackgroundImage = My.Resources.Resources.white_blue_fade_background753x600
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnWorkSpace, Me.btnTrashcan, Me.btnEmptyBin, Me.ToolStripComboBox1, Me.btnDelete, Me.btnClrBlock, Me.btnAddToFilter})
        Me.ToolStrip2.Location = New System.Drawing.Point(464, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(430, 28)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'btnWorkSpace
        '
        Me.btnWorkSpace.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnWorkSpace.Image = My.Resources.Resources.book_open
        Me.btnWorkSpace.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnWorkSpace.Name = "btnWorkSpace"
        Me.btnWorkSpace.Size = New System.Drawing.Size(23, 25)
        Me.btnWorkSpace.Text = "View Work Space"
        '
        'btnTrashcan
        '
        Me.btnTrashcan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTrashcan.Image = My.Resources.Resources.bin_closed
        Me.btnTrashcan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTrashcan.Name = "btnTrashcan"
        Me.btnTrashcan.Size = New System.Drawing.Size(23, 25)
        Me.btnTrashcan.Text = "Open Trashcan"
        '
        'btnEmptyBin
        '
        Me.btnEmptyBin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEmptyBin.Enabled = False
        Me.btnEmptyBin.Image = My.Resources.Resources.trash_C
        Me.btnEmptyBin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEmptyBin.Name = "btnEmptyBin"
        Me.btnEmptyBin.Size = New System.Drawing.Size(23, 25)
        Me.btnEmptyBin.Text = "Empty Bin"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Items.AddRange(New Object() {"All", "Error", "Repeat", "Block"})
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(90, 28)
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDelete.Enabled = False
        Me.btnDelete.Image = My.Resources.Resources.delete
        Me.btnDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(23, 25)
        Me.btnDelete.Text = "Delete"
        '
        'btnClrBlock
        '
        Me.btnClrBlock.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClrBlock.Image = My.Resources.Resources.page_2
        Me.btnClrBlock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClrBlock.Name = "btnClrBlock"
        Me.btnClrBlock.Size = New System.Drawing.Size(23, 25)
        Me.btnClrBlock.Text = "Clear List"
        '
        'btnAddToFilter
        '
        Me.btnAddToFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAddToFilter.Image = My.Resources.Resources.layout_join
        Me.btnAddToFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAddToFilter.Name = "btnAddToFilter"
        Me.btnAddToFilter.Size = New System.Drawing.Size(23, 25)
        Me.btnAddToFilter.Text = "Add to Filter"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(170, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Label6"
        '
        'BlockMailClients
        '
        Me.BlockMailClients.AllowUserToAddRows = False
        Me.BlockMailClients.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BlockMailClients.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.BlockMailClients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BlockMailClients.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.BlockMailClients.ContextMenuStrip = Me.ContextMenuStrip2
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BlockMailClients.DefaultCellStyle = DataGridViewCellStyle5
        Me.BlockMailClients.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlockMailClients.Location = New System.Drawing.Point(467, 31)
        Me.BlockMailClients.Name = "BlockMailClients"
        Me.BlockMailClients.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BlockMailClients.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.BlockMailClients.RowHeadersVisible = False
        Me.BlockMailClients.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.BlockMailClients.Size = New System.Drawing.Size(424, 452)
        Me.BlockMailClients.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 78.43137!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Username"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 140
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.FillWeight = 131.3785!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Email Address"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 84.83558!
        Me.DataGridViewTextBoxColumn3.HeaderText = "NOL"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 54
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToMailingListToolStripMenuItem, Me.DeleteSelectedToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(161, 48)
        '
        'AddToMailingListToolStripMenuItem
        '
        Me.AddToMailingListToolStripMenuItem.Name = "AddToMailingListToolStripMenuItem"
        Me.AddToMailingListToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AddToMailingListToolStripMenuItem.Text = "Add to Mailing List"
        '
        'DeleteSelectedToolStripMenuItem
        '
        Me.DeleteSelectedToolStripMenuItem.Name = "DeleteSelectedToolStripMenuItem"
        Me.DeleteSelectedToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DeleteSelectedToolStripMenuItem.Text = "Delete Selected"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Block From Mailing LIst"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mcstatus, Me.mcPgBar, Me.ConnectStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 555)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(894, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'mcstatus
        '
        Me.mcstatus.AutoSize = False
        Me.mcstatus.BackColor = System.Drawing.Color.Transparent
        Me.mcstatus.Name = "mcstatus"
        Me.mcstatus.Size = New System.Drawing.Size(250, 17)
        Me.mcstatus.Text = "Ready"
        Me.mcstatus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'mcPgBar
        '
        Me.mcPgBar.Name = "mcPgBar"
        Me.mcPgBar.Size = New System.Drawing.Size(100, 16)
        '
        'ConnectStatus
        '
        Me.ConnectStatus.BackColor = System.Drawing.Color.Transparent
        Me.ConnectStatus.Image = My.Resources.Resources.disconnect
        Me.ConnectStatus.Name = "ConnectStatus"
        Me.ConnectStatus.Size = New System.Drawing.Size(75, 17)
        Me.ConnectStatus.Text = "Disconnect"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.MailSenderToolStripMenuItem1, Me.MyCampaignToolStripMenuItem, Me.MailFilterToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(894, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewMessageToolStripMenuItem, Me.OpenMailMessageToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewMessageToolStripMenuItem
        '
        Me.NewMessageToolStripMenuItem.Image = My.Resources.Resources.writenew
        Me.NewMessageToolStripMenuItem.Name = "NewMessageToolStripMenuItem"
        Me.NewMessageToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.NewMessageToolStripMenuItem.Text = "&New Mail Message"
        '
        'OpenMailMessageToolStripMenuItem
        '
        Me.OpenMailMessageToolStripMenuItem.Image = My.Resources.Resources.email_open_image
        Me.OpenMailMessageToolStripMenuItem.Name = "OpenMailMessageToolStripMenuItem"
        Me.OpenMailMessageToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OpenMailMessageToolStripMenuItem.Text = "Open &Mail Message"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = My.Resources.Resources.desktop
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OpenToolStripMenuItem.Text = "&Open Mail List"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = My.Resources.Resources.disk
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Image = My.Resources.Resources.drive_disk
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.cross_octagon_fram
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CombineListToolStripMenuItem, Me.RemoveFromListToolStripMenuItem1, Me.SelectAllToolStripMenuItem, Me.AddNewContactsToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        '
        'CombineListToolStripMenuItem
        '
        Me.CombineListToolStripMenuItem.Image = My.Resources.Resources.Plus1
        Me.CombineListToolStripMenuItem.Name = "CombineListToolStripMenuItem"
        Me.CombineListToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.CombineListToolStripMenuItem.Text = "&Combine List"
        '
        'RemoveFromListToolStripMenuItem1
        '
        Me.RemoveFromListToolStripMenuItem1.Image = My.Resources.Resources.layout_split
        Me.RemoveFromListToolStripMenuItem1.Name = "RemoveFromListToolStripMenuItem1"
        Me.RemoveFromListToolStripMenuItem1.Size = New System.Drawing.Size(163, 22)
        Me.RemoveFromListToolStripMenuItem1.Text = "&Remove from list"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = My.Resources.Resources.selection
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SelectAllToolStripMenuItem.Text = "&Select All"
        '
        'AddNewContactsToolStripMenuItem
        '
        Me.AddNewContactsToolStripMenuItem.Name = "AddNewContactsToolStripMenuItem"
        Me.AddNewContactsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.AddNewContactsToolStripMenuItem.Text = "Add New Contacts"
        '
        'MailSenderToolStripMenuItem1
        '
        Me.MailSenderToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmailClientToolStripMenuItem, Me.EmailSelectionsToolStripMenuItem, Me.EmailFullListToolStripMenuItem, Me.AddToCcAddressToolStripMenuItem2})
        Me.MailSenderToolStripMenuItem1.Name = "MailSenderToolStripMenuItem1"
        Me.MailSenderToolStripMenuItem1.Size = New System.Drawing.Size(74, 20)
        Me.MailSenderToolStripMenuItem1.Text = "&Mail Sender"
        '
        'EmailClientToolStripMenuItem
        '
        Me.EmailClientToolStripMenuItem.Image = My.Resources.Resources.group
        Me.EmailClientToolStripMenuItem.Name = "EmailClientToolStripMenuItem"
        Me.EmailClientToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.EmailClientToolStripMenuItem.Text = "open Email Sender"
        '
        'EmailSelectionsToolStripMenuItem
        '
        Me.EmailSelectionsToolStripMenuItem.Image = My.Resources.Resources.selection_select
        Me.EmailSelectionsToolStripMenuItem.Name = "EmailSelectionsToolStripMenuItem"
        Me.EmailSelectionsToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.EmailSelectionsToolStripMenuItem.Text = "Email Selections"
        '
        'EmailFullListToolStripMenuItem
        '
        Me.EmailFullListToolStripMenuItem.Image = My.Resources.Resources.layout_select_left
        Me.EmailFullListToolStripMenuItem.Name = "EmailFullListToolStripMenuItem"
        Me.EmailFullListToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.EmailFullListToolStripMenuItem.Text = "Email Full List"
        '
        'AddToCcAddressToolStripMenuItem2
        '
        Me.AddToCcAddressToolStripMenuItem2.Image = My.Resources.Resources.PLUS
        Me.AddToCcAddressToolStripMenuItem2.Name = "AddToCcAddressToolStripMenuItem2"
        Me.AddToCcAddressToolStripMenuItem2.Size = New System.Drawing.Size(163, 22)
        Me.AddToCcAddressToolStripMenuItem2.Text = "Add to Cc Address"
        '
        'MyCampaignToolStripMenuItem
        '
        Me.MyCampaignToolStripMenuItem.Name = "MyCampaignToolStripMenuItem"
        Me.MyCampaignToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.MyCampaignToolStripMenuItem.Text = "My &Campaigns"
        '
        'MailFilterToolStripMenuItem
        '
        Me.MailFilterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckMailListToolStripMenuItem, Me.MergeFilterFileToolStripMenuItem, Me.ViewFilterListToolStripMenuItem, Me.ExportFilterListToolStripMenuItem, Me.UpdateFilterListToolStripMenuItem, Me.AddSelectionToFilterToolStripMenuItem, Me.ReturnToSenderToolStripMenuItem})
        Me.MailFilterToolStripMenuItem.Name = "MailFilterToolStripMenuItem"
        Me.MailFilterToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.MailFilterToolStripMenuItem.Text = "Mail Fil&ter"
        '
        'CheckMailListToolStripMenuItem
        '
        Me.CheckMailListToolStripMenuItem.Image = My.Resources.Resources.funnel
        Me.CheckMailListToolStripMenuItem.Name = "CheckMailListToolStripMenuItem"
        Me.CheckMailListToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.CheckMailListToolStripMenuItem.Text = "Check mail list"
        '
        'MergeFilterFileToolStripMenuItem
        '
        Me.MergeFilterFileToolStripMenuItem.Image = My.Resources.Resources.layout_join_vertical
        Me.MergeFilterFileToolStripMenuItem.Name = "MergeFilterFileToolStripMenuItem"
        Me.MergeFilterFileToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.MergeFilterFileToolStripMenuItem.Text = "Merge filter &list"
        '
        'ViewFilterListToolStripMenuItem
        '
        Me.ViewFilterListToolStripMenuItem.Image = My.Resources.Resources.application_view_list
        Me.ViewFilterListToolStripMenuItem.Name = "ViewFilterListToolStripMenuItem"
        Me.ViewFilterListToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ViewFilterListToolStripMenuItem.Text = "&View filter list"
        '
        'ExportFilterListToolStripMenuItem
        '
        Me.ExportFilterListToolStripMenuItem.Image = My.Resources.Resources.doc_convert
        Me.ExportFilterListToolStripMenuItem.Name = "ExportFilterListToolStripMenuItem"
        Me.ExportFilterListToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ExportFilterListToolStripMenuItem.Text = "&Export Filter list"
        '
        'UpdateFilterListToolStripMenuItem
        '
        Me.UpdateFilterListToolStripMenuItem.Image = My.Resources.Resources.page
        Me.UpdateFilterListToolStripMenuItem.Name = "UpdateFilterListToolStripMenuItem"
        Me.UpdateFilterListToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.UpdateFilterListToolStripMenuItem.Text = "&Update Filter list"
        '
        'AddSelectionToFilterToolStripMenuItem
        '
        Me.AddSelectionToFilterToolStripMenuItem.Image = My.Resources.Resources.layout_join
        Me.AddSelectionToFilterToolStripMenuItem.Name = "AddSelectionToFilterToolStripMenuItem"
        Me.AddSelectionToFilterToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.AddSelectionToFilterToolStripMenuItem.Text = "Add Selection to filter"
        '
        'ReturnToSenderToolStripMenuItem
        '
        Me.ReturnToSenderToolStripMenuItem.Name = "ReturnToSenderToolStripMenuItem"
        Me.ReturnToSenderToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.ReturnToSenderToolStripMenuItem.Text = "Return To Sender"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = My.Resources.Resources.hammer_screwdriver
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserGuideToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ActivateMailcenterToolStripMenuItem, Me.RegisterMailcenterToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'UserGuideToolStripMenuItem
        '
        Me.UserGuideToolStripMenuItem.Image = My.Resources.Resources.help
        Me.UserGuideToolStripMenuItem.Name = "UserGuideToolStripMenuItem"
        Me.UserGuideToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.UserGuideToolStripMenuItem.Text = "&User Guide"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.citylogo
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AboutToolStripMenuItem.Text = "A&bout"
        '
        'ActivateMailcenterToolStripMenuItem
        '
        Me.ActivateMailcenterToolStripMenuItem.Name = "ActivateMailcenterToolStripMenuItem"
        Me.ActivateMailcenterToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ActivateMailcenterToolStripMenuItem.Text = "Activate Key"
        '
        'RegisterMailcenterToolStripMenuItem
        '
        Me.RegisterMailcenterToolStripMenuItem.Name = "RegisterMailcenterToolStripMenuItem"
        Me.RegisterMailcenterToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.RegisterMailcenterToolStripMenuItem.Text = "Register Mailcenter"
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackgroundImage = My.Resources.Resources.white_blue_fade_background753x600
        Me.ToolStrip3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.ToolStripSeparator2, Me.btnSave, Me.ToolStripSeparator4, Me.ToolStripLabel2, Me.searchtext, Me.btnFind, Me.ToolStripSeparator5, Me.btnBadEmail, Me.btnHelp})
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(894, 25)
        Me.ToolStrip3.TabIndex = 3
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'btnNew
        '
        Me.btnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNew.Image = My.Resources.Resources.desktop
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(23, 22)
        Me.btnNew.Text = "New List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = My.Resources.Resources.drive_disk
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Save"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(27, 22)
        Me.ToolStripLabel2.Text = "Find"
        '
        'searchtext
        '
        Me.searchtext.Name = "searchtext"
        Me.searchtext.Size = New System.Drawing.Size(200, 25)
        Me.searchtext.TextBox.MinimumSize = New System.Drawing.Size(200, 0)
        '
        'btnFind
        '
        Me.btnFind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFind.Image = My.Resources.Resources.page_white_find
        Me.btnFind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(23, 22)
        Me.btnFind.Text = "Find"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'btnBadEmail
        '
        Me.btnBadEmail.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBadEmail.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckListToolStripMenuItem, Me.ChangeMailListToolStripMenuItem, Me.ViewFilteredMailListToolStripMenuItem, Me.ExportFilterToolStripMenuItem, Me.UpdateListToolStripMenuItem})
        Me.btnBadEmail.Image = My.Resources.Resources.link_break
        Me.btnBadEmail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBadEmail.Name = "btnBadEmail"
        Me.btnBadEmail.Size = New System.Drawing.Size(32, 22)
        Me.btnBadEmail.Text = "Filter Bad Email"
        '
        'CheckListToolStripMenuItem
        '
        Me.CheckListToolStripMenuItem.Image = My.Resources.Resources.funnel
        Me.CheckListToolStripMenuItem.Name = "CheckListToolStripMenuItem"
        Me.CheckListToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.CheckListToolStripMenuItem.Text = "Check List"
        '
        'ChangeMailListToolStripMenuItem
        '
        Me.ChangeMailListToolStripMenuItem.Image = My.Resources.Resources.layout_join_vertical
        Me.ChangeMailListToolStripMenuItem.Name = "ChangeMailListToolStripMenuItem"
        Me.ChangeMailListToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ChangeMailListToolStripMenuItem.Text = "Add file to bad mail list"
        '
        'ViewFilteredMailListToolStripMenuItem
        '
        Me.ViewFilteredMailListToolStripMenuItem.Image = My.Resources.Resources.application_view_list
        Me.ViewFilteredMailListToolStripMenuItem.Name = "ViewFilteredMailListToolStripMenuItem"
        Me.ViewFilteredMailListToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ViewFilteredMailListToolStripMenuItem.Text = "View Filtered Mail list"
        '
        'ExportFilterToolStripMenuItem
        '
        Me.ExportFilterToolStripMenuItem.Image = My.Resources.Resources.doc_convert
        Me.ExportFilterToolStripMenuItem.Name = "ExportFilterToolStripMenuItem"
        Me.ExportFilterToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ExportFilterToolStripMenuItem.Text = "Export Filter"
        '
        'UpdateListToolStripMenuItem
        '
        Me.UpdateListToolStripMenuItem.Image = My.Resources.Resources.page
        Me.UpdateListToolStripMenuItem.Name = "UpdateListToolStripMenuItem"
        Me.UpdateListToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.UpdateListToolStripMenuItem.Text = "Update List"
        '
        'btnHelp
        '
        Me.btnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnHelp.Image = My.Resources.Resources.help
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(23, 22)
        Me.btnHelp.Text = "User's Manual"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.CheckFileExists = False
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipTitle = "The Mail Center"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "The Mail Center"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MailCenterToolStripMenuItem, Me.MailSenderToolStripMenuItem, Me.MyCampaignsToolStripMenuItem1, Me.LogoutToolStripMenuItem, Me.UsersGuideToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(144, 136)
        '
        'MailCenterToolStripMenuItem
        '
        Me.MailCenterToolStripMenuItem.Image = My.Resources.Resources.email
        Me.MailCenterToolStripMenuItem.Name = "MailCenterToolStripMenuItem"
        Me.MailCenterToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.MailCenterToolStripMenuItem.Text = "Mail Center"
        '
        'MailSenderToolStripMenuItem
        '
        Me.MailSenderToolStripMenuItem.Image = My.Resources.Resources.delivery
        Me.MailSenderToolStripMenuItem.Name = "MailSenderToolStripMenuItem"
        Me.MailSenderToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.MailSenderToolStripMenuItem.Text = "Mail Sender"
        '
        'MyCampaignsToolStripMenuItem1
        '
        Me.MyCampaignsToolStripMenuItem1.Image = My.Resources.Resources.folder_classic_opened
        Me.MyCampaignsToolStripMenuItem1.Name = "MyCampaignsToolStripMenuItem1"
        Me.MyCampaignsToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.MyCampaignsToolStripMenuItem1.Text = "My Campaigns"
        '
        'LogoutToolStripMenuItem
        '
        Me.LogoutToolStripMenuItem.Image = My.Resources.Resources.door_in
        Me.LogoutToolStripMenuItem.Name = "LogoutToolStripMenuItem"
        Me.LogoutToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.LogoutToolStripMenuItem.Text = "Logout"
        '
        'UsersGuideToolStripMenuItem
        '
        Me.UsersGuideToolStripMenuItem.Image = My.Resources.Resources.help
        Me.UsersGuideToolStripMenuItem.Name = "UsersGuideToolStripMenuItem"
        Me.UsersGuideToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.UsersGuideToolStripMenuItem.Text = "User's Guide"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Image = My.Resources.Resources.cross_octagon_fram
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackgroundImage = My.Resources.Resources.white_blue_fade_background753x600
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.BlockMailClients, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.MailingClients, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(894, 506)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BackColor = System.Drawing.Color.Gold
        Me.FlowLayoutPanel2.Controls.Add(Me.Label2)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label6)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(467, 489)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(424, 14)
        Me.FlowLayoutPanel2.TabIndex = 13
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Gold
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 489)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(423, 14)
        Me.FlowLayoutPanel1.TabIndex = 9
        '
        'MailCenter
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.white_blue_fade_background753x600
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(894, 577)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MailCenter"
        Me.Text = "Ixleza Mailing Center"
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.MailingClients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.BlockMailClients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
