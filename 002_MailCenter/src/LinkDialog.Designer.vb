<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LinkDialog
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.hlinkUrl = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.aID = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Style = New System.Windows.Forms.Button()
        Me.tbStyle = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.aTarget = New System.Windows.Forms.ComboBox()
        Me.aType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tgclass = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(227, 147)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Link Url:"
        '
        'hlinkUrl
        '
        Me.hlinkUrl.Location = New System.Drawing.Point(65, 44)
        Me.hlinkUrl.Name = "hlinkUrl"
        Me.hlinkUrl.Size = New System.Drawing.Size(310, 20)
        Me.hlinkUrl.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(258, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Target:"
        '
        'aID
        '
        Me.aID.Location = New System.Drawing.Point(36, 78)
        Me.aID.MaxLength = 30
        Me.aID.Name = "aID"
        Me.aID.Size = New System.Drawing.Size(82, 20)
        Me.aID.TabIndex = 66
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "ID:"
        '
        'Style
        '
        Me.Style.FlatAppearance.BorderSize = 0
        Me.Style.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Style.Image = Global.MailCenter.My.Resources.Resources.style
        Me.Style.Location = New System.Drawing.Point(342, 115)
        Me.Style.Name = "Style"
        Me.Style.Size = New System.Drawing.Size(17, 23)
        Me.Style.TabIndex = 64
        Me.Style.UseVisualStyleBackColor = True
        '
        'tbStyle
        '
        Me.tbStyle.Location = New System.Drawing.Point(49, 118)
        Me.tbStyle.Name = "tbStyle"
        Me.tbStyle.Size = New System.Drawing.Size(287, 20)
        Me.tbStyle.TabIndex = 63
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Style:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(132, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "Class:"
        '
        'aTarget
        '
        Me.aTarget.FormattingEnabled = True
        Me.aTarget.Items.AddRange(New Object() {"_blank", "_top", "_self", "_parent"})
        Me.aTarget.Location = New System.Drawing.Point(297, 78)
        Me.aTarget.Name = "aTarget"
        Me.aTarget.Size = New System.Drawing.Size(78, 21)
        Me.aTarget.TabIndex = 68
        '
        'aType
        '
        Me.aType.FormattingEnabled = True
        Me.aType.Items.AddRange(New Object() {"other", "file:", "ftp:", "ftps:", "gopher:", "http:", "https:", "mailto:", "news:"})
        Me.aType.Location = New System.Drawing.Point(65, 12)
        Me.aType.Name = "aType"
        Me.aType.Size = New System.Drawing.Size(76, 21)
        Me.aType.TabIndex = 69
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Type:"
        '
        'tgclass
        '
        Me.tgclass.FormattingEnabled = True
        Me.tgclass.Location = New System.Drawing.Point(168, 78)
        Me.tgclass.Name = "tgclass"
        Me.tgclass.Size = New System.Drawing.Size(84, 21)
        Me.tgclass.TabIndex = 71
        '
        'LinkDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(385, 188)
        Me.Controls.Add(Me.tgclass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.aType)
        Me.Controls.Add(Me.aTarget)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.aID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Style)
        Me.Controls.Add(Me.tbStyle)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.hlinkUrl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LinkDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LinkDialog"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents hlinkUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents aID As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Style As System.Windows.Forms.Button
    Friend WithEvents tbStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents aTarget As System.Windows.Forms.ComboBox
    Friend WithEvents aType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tgclass As System.Windows.Forms.ComboBox

End Class
