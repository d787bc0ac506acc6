<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputTagProperty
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Style = New System.Windows.Forms.Button
        Me.tbStyle = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.align = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.iValue = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ichecked = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.inptagID = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.iname = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.itype = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.Label9 = New System.Windows.Forms.Label
        Me.tgclass = New System.Windows.Forms.ComboBox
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(230, 219)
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
        'Style
        '
        Me.Style.FlatAppearance.BorderSize = 0
        Me.Style.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Style.Image = My.Resources.Resources.style
        Me.Style.Location = New System.Drawing.Point(306, 132)
        Me.Style.Name = "Style"
        Me.Style.Size = New System.Drawing.Size(17, 23)
        Me.Style.TabIndex = 33
        Me.Style.UseVisualStyleBackColor = True
        '
        'tbStyle
        '
        Me.tbStyle.Location = New System.Drawing.Point(47, 134)
        Me.tbStyle.Name = "tbStyle"
        Me.tbStyle.Size = New System.Drawing.Size(253, 20)
        Me.tbStyle.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(7, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Style:"
        '
        'align
        '
        Me.align.FormattingEnabled = True
        Me.align.Items.AddRange(New Object() {"center", "left", "right", "justify"})
        Me.align.Location = New System.Drawing.Point(300, 88)
        Me.align.Name = "align"
        Me.align.Size = New System.Drawing.Size(73, 21)
        Me.align.TabIndex = 30
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(124, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Class:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(261, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Align:"
        '
        'iValue
        '
        Me.iValue.Location = New System.Drawing.Point(47, 48)
        Me.iValue.MaxLength = 30
        Me.iValue.Name = "iValue"
        Me.iValue.Size = New System.Drawing.Size(110, 20)
        Me.iValue.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Value:"
        '
        'ichecked
        '
        Me.ichecked.AutoCompleteCustomSource.AddRange(New String() {"checked"})
        Me.ichecked.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ichecked.Location = New System.Drawing.Point(258, 48)
        Me.ichecked.MaxLength = 30
        Me.ichecked.Name = "ichecked"
        Me.ichecked.Size = New System.Drawing.Size(87, 20)
        Me.ichecked.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(199, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Checked:"
        '
        'inptagID
        '
        Me.inptagID.Location = New System.Drawing.Point(47, 12)
        Me.inptagID.MaxLength = 30
        Me.inptagID.Name = "inptagID"
        Me.inptagID.Size = New System.Drawing.Size(120, 20)
        Me.inptagID.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "ID:"
        '
        'iname
        '
        Me.iname.Location = New System.Drawing.Point(258, 12)
        Me.iname.MaxLength = 30
        Me.iname.Name = "iname"
        Me.iname.Size = New System.Drawing.Size(118, 20)
        Me.iname.TabIndex = 42
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(217, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Name:"
        '
        'itype
        '
        Me.itype.Enabled = False
        Me.itype.Location = New System.Drawing.Point(47, 87)
        Me.itype.MaxLength = 30
        Me.itype.Name = "itype"
        Me.itype.Size = New System.Drawing.Size(64, 20)
        Me.itype.TabIndex = 44
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Type:"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Location = New System.Drawing.Point(61, 161)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(312, 48)
        Me.WebBrowser1.TabIndex = 45
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Preview:"
        '
        'tgclass
        '
        Me.tgclass.FormattingEnabled = True
        Me.tgclass.Location = New System.Drawing.Point(165, 87)
        Me.tgclass.Name = "tgclass"
        Me.tgclass.Size = New System.Drawing.Size(84, 21)
        Me.tgclass.TabIndex = 61
        '
        'InputTagProperty
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(388, 260)
        Me.Controls.Add(Me.tgclass)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.itype)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.iname)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.inptagID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ichecked)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.iValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Style)
        Me.Controls.Add(Me.tbStyle)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.align)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputTagProperty"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "InputTagProperty"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Style As System.Windows.Forms.Button
    Friend WithEvents tbStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents align As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents iValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ichecked As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents inptagID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents iname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents itype As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tgclass As System.Windows.Forms.ComboBox

End Class
