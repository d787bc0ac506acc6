<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TagProperty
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tborder = New System.Windows.Forms.TextBox()
        Me.tgwidth = New System.Windows.Forms.TextBox()
        Me.tgheight = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.align = New System.Windows.Forms.ComboBox()
        Me.valign = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Style = New System.Windows.Forms.Button()
        Me.tbStyle = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FormID = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tgbgcolor = New System.Windows.Forms.ComboBox()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(214, 147)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Background Color:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(271, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Border:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Width:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(124, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Height:"
        '
        'tborder
        '
        Me.tborder.Location = New System.Drawing.Point(321, 6)
        Me.tborder.MaxLength = 8
        Me.tborder.Name = "tborder"
        Me.tborder.Size = New System.Drawing.Size(39, 20)
        Me.tborder.TabIndex = 6
        '
        'tgwidth
        '
        Me.tgwidth.Location = New System.Drawing.Point(60, 76)
        Me.tgwidth.MaxLength = 8
        Me.tgwidth.Name = "tgwidth"
        Me.tgwidth.Size = New System.Drawing.Size(58, 20)
        Me.tgwidth.TabIndex = 7
        '
        'tgheight
        '
        Me.tgheight.Location = New System.Drawing.Point(171, 76)
        Me.tgheight.MaxLength = 8
        Me.tgheight.Name = "tgheight"
        Me.tgheight.Size = New System.Drawing.Size(55, 20)
        Me.tgheight.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(130, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Class:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(244, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "VAlign:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(253, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Align:"
        '
        'align
        '
        Me.align.FormattingEnabled = True
        Me.align.Items.AddRange(New Object() {"center", "left", "right", "justify"})
        Me.align.Location = New System.Drawing.Point(290, 40)
        Me.align.Name = "align"
        Me.align.Size = New System.Drawing.Size(70, 21)
        Me.align.TabIndex = 13
        '
        'valign
        '
        Me.valign.FormattingEnabled = True
        Me.valign.Items.AddRange(New Object() {"middle", "top", "bottom"})
        Me.valign.Location = New System.Drawing.Point(290, 76)
        Me.valign.Name = "valign"
        Me.valign.Size = New System.Drawing.Size(70, 21)
        Me.valign.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Image = My.Resources.Resources.palette
        Me.Button1.Location = New System.Drawing.Point(232, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 20)
        Me.Button1.TabIndex = 15
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Style
        '
        Me.Style.FlatAppearance.BorderSize = 0
        Me.Style.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Style.Image = My.Resources.Resources.style
        Me.Style.Location = New System.Drawing.Point(304, 111)
        Me.Style.Name = "Style"
        Me.Style.Size = New System.Drawing.Size(17, 23)
        Me.Style.TabIndex = 27
        Me.Style.UseVisualStyleBackColor = True
        '
        'tbStyle
        '
        Me.tbStyle.Location = New System.Drawing.Point(45, 113)
        Me.tbStyle.Name = "tbStyle"
        Me.tbStyle.Size = New System.Drawing.Size(253, 20)
        Me.tbStyle.TabIndex = 26
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Style:"
        '
        'FormID
        '
        Me.FormID.Location = New System.Drawing.Point(36, 40)
        Me.FormID.MaxLength = 30
        Me.FormID.Name = "FormID"
        Me.FormID.Size = New System.Drawing.Size(84, 20)
        Me.FormID.TabIndex = 55
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "ID:"
        '
        'tgbgcolor
        '
        Me.tgbgcolor.FormattingEnabled = True
        Me.tgbgcolor.Items.AddRange(New Object() {"aqua", "black", "blue", "brown", "cyan", "fuchsia", "gray", "green", "magenta", "maroon", "navy", "olive", "orange", "pink", "purple", "red", "silver", "tan", "teal", "white", "yellow"})
        Me.tgbgcolor.Location = New System.Drawing.Point(113, 6)
        Me.tgbgcolor.Name = "tgbgcolor"
        Me.tgbgcolor.Size = New System.Drawing.Size(113, 21)
        Me.tgbgcolor.TabIndex = 56
        '
        'tgclass
        '
        Me.tgclass.FormattingEnabled = True
        Me.tgclass.Location = New System.Drawing.Point(163, 40)
        Me.tgclass.Name = "tgclass"
        Me.tgclass.Size = New System.Drawing.Size(84, 21)
        Me.tgclass.TabIndex = 61
        '
        'TagProperty
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(372, 188)
        Me.Controls.Add(Me.tgclass)
        Me.Controls.Add(Me.tgbgcolor)
        Me.Controls.Add(Me.FormID)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Style)
        Me.Controls.Add(Me.tbStyle)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.valign)
        Me.Controls.Add(Me.align)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tgheight)
        Me.Controls.Add(Me.tgwidth)
        Me.Controls.Add(Me.tborder)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TagProperty"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TagProperty"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tborder As System.Windows.Forms.TextBox
    Friend WithEvents tgwidth As System.Windows.Forms.TextBox
    Friend WithEvents tgheight As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents align As System.Windows.Forms.ComboBox
    Friend WithEvents valign As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Style As System.Windows.Forms.Button
    Friend WithEvents tbStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents FormID As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tgbgcolor As System.Windows.Forms.ComboBox
    Friend WithEvents tgclass As System.Windows.Forms.ComboBox
End Class
