<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTagProperty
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.iname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FormID = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FormAction = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Style = New System.Windows.Forms.Button()
        Me.tbStyle = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FormMethod = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tgclass = New System.Windows.Forms.ComboBox()
        Me.FormTarget = New System.Windows.Forms.ComboBox()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(228, 176)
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Method:"
        '
        'iname
        '
        Me.iname.Location = New System.Drawing.Point(247, 12)
        Me.iname.MaxLength = 30
        Me.iname.Name = "iname"
        Me.iname.Size = New System.Drawing.Size(129, 20)
        Me.iname.TabIndex = 55
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(206, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Name:"
        '
        'FormID
        '
        Me.FormID.Location = New System.Drawing.Point(36, 12)
        Me.FormID.MaxLength = 30
        Me.FormID.Name = "FormID"
        Me.FormID.Size = New System.Drawing.Size(120, 20)
        Me.FormID.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "ID:"
        '
        'FormAction
        '
        Me.FormAction.Location = New System.Drawing.Point(46, 101)
        Me.FormAction.MaxLength = 30
        Me.FormAction.Name = "FormAction"
        Me.FormAction.Size = New System.Drawing.Size(213, 20)
        Me.FormAction.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Action:"
        '
        'Style
        '
        Me.Style.FlatAppearance.BorderSize = 0
        Me.Style.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Style.Image = Global.MailCenter.My.Resources.Resources.style
        Me.Style.Location = New System.Drawing.Point(305, 142)
        Me.Style.Name = "Style"
        Me.Style.Size = New System.Drawing.Size(17, 23)
        Me.Style.TabIndex = 49
        Me.Style.UseVisualStyleBackColor = True
        '
        'tbStyle
        '
        Me.tbStyle.Location = New System.Drawing.Point(46, 144)
        Me.tbStyle.Name = "tbStyle"
        Me.tbStyle.Size = New System.Drawing.Size(253, 20)
        Me.tbStyle.TabIndex = 48
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Style:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(171, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Class:"
        '
        'FormMethod
        '
        Me.FormMethod.FormattingEnabled = True
        Me.FormMethod.Items.AddRange(New Object() {"get", "post"})
        Me.FormMethod.Location = New System.Drawing.Point(62, 53)
        Me.FormMethod.Name = "FormMethod"
        Me.FormMethod.Size = New System.Drawing.Size(82, 21)
        Me.FormMethod.TabIndex = 57
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(265, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Target:"
        '
        'tgclass
        '
        Me.tgclass.FormattingEnabled = True
        Me.tgclass.Location = New System.Drawing.Point(209, 53)
        Me.tgclass.Name = "tgclass"
        Me.tgclass.Size = New System.Drawing.Size(84, 21)
        Me.tgclass.TabIndex = 62
        '
        'FormTarget
        '
        Me.FormTarget.FormattingEnabled = True
        Me.FormTarget.Items.AddRange(New Object() {"_blank", "_top", "_self", "_parent"})
        Me.FormTarget.Location = New System.Drawing.Point(304, 101)
        Me.FormTarget.Name = "FormTarget"
        Me.FormTarget.Size = New System.Drawing.Size(78, 21)
        Me.FormTarget.TabIndex = 69
        '
        'FormTagProperty
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(386, 217)
        Me.Controls.Add(Me.FormTarget)
        Me.Controls.Add(Me.tgclass)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FormMethod)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.iname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FormID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FormAction)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Style)
        Me.Controls.Add(Me.tbStyle)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormTagProperty"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FormTagProperty"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents iname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FormID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FormAction As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Style As System.Windows.Forms.Button
    Friend WithEvents tbStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FormMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tgclass As System.Windows.Forms.ComboBox
    Friend WithEvents FormTarget As System.Windows.Forms.ComboBox
End Class
