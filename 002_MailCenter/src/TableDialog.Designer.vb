<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableDialog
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbborder = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbheight = New System.Windows.Forms.TextBox()
        Me.tbwidth = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cellspace = New System.Windows.Forms.TextBox()
        Me.cellpad = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbStyle = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Style = New System.Windows.Forms.Button()
        Me.btnbgcolor = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tgbgcolor = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tgclass = New System.Windows.Forms.ComboBox()
        Me.FormID = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbrows = New System.Windows.Forms.NumericUpDown()
        Me.tbcolomns = New System.Windows.Forms.NumericUpDown()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.tbrows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbcolomns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(134, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Rows:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(235, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Colomns:"
        '
        'tbborder
        '
        Me.tbborder.Location = New System.Drawing.Point(322, 73)
        Me.tbborder.Name = "tbborder"
        Me.tbborder.Size = New System.Drawing.Size(23, 20)
        Me.tbborder.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(275, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Border:"
        '
        'tbheight
        '
        Me.tbheight.Location = New System.Drawing.Point(299, 10)
        Me.tbheight.Name = "tbheight"
        Me.tbheight.Size = New System.Drawing.Size(45, 20)
        Me.tbheight.TabIndex = 13
        '
        'tbwidth
        '
        Me.tbwidth.Location = New System.Drawing.Point(299, 41)
        Me.tbwidth.Name = "tbwidth"
        Me.tbwidth.Size = New System.Drawing.Size(45, 20)
        Me.tbwidth.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(252, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Height:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(259, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Width:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "CellSpacing:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(137, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "CellPadding:"
        '
        'cellspace
        '
        Me.cellspace.Location = New System.Drawing.Point(90, 41)
        Me.cellspace.Name = "cellspace"
        Me.cellspace.Size = New System.Drawing.Size(38, 20)
        Me.cellspace.TabIndex = 18
        '
        'cellpad
        '
        Me.cellpad.Location = New System.Drawing.Point(209, 41)
        Me.cellpad.Name = "cellpad"
        Me.cellpad.Size = New System.Drawing.Size(38, 20)
        Me.cellpad.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 115)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Style:"
        '
        'tbStyle
        '
        Me.tbStyle.Location = New System.Drawing.Point(40, 112)
        Me.tbStyle.Name = "tbStyle"
        Me.tbStyle.Size = New System.Drawing.Size(253, 20)
        Me.tbStyle.TabIndex = 21
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(291, 149)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(54, 23)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(239, 149)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 23)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Style
        '
        Me.Style.Location = New System.Drawing.Point(299, 110)
        Me.Style.Name = "Style"
        Me.Style.Size = New System.Drawing.Size(46, 23)
        Me.Style.TabIndex = 24
        Me.Style.Text = "Style"
        Me.Style.UseVisualStyleBackColor = True
        '
        'btnbgcolor
        '
        Me.btnbgcolor.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnbgcolor.Image = My.Resources.Resources.palette
        Me.btnbgcolor.Location = New System.Drawing.Point(225, 67)
        Me.btnbgcolor.Name = "btnbgcolor"
        Me.btnbgcolor.Size = New System.Drawing.Size(30, 30)
        Me.btnbgcolor.TabIndex = 27
        Me.btnbgcolor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnbgcolor.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Background Color:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(122, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Class:"
        '
        'tgbgcolor
        '
        Me.tgbgcolor.FormattingEnabled = True
        Me.tgbgcolor.Items.AddRange(New Object() {"aqua", "black", "blue", "brown", "cyan", "fuchsia", "gray", "green", "magenta", "maroon", "navy", "olive", "orange", "pink", "purple", "red", "silver", "tan", "teal", "white", "yellow"})
        Me.tgbgcolor.Location = New System.Drawing.Point(106, 73)
        Me.tgbgcolor.Name = "tgbgcolor"
        Me.tgbgcolor.Size = New System.Drawing.Size(113, 21)
        Me.tgbgcolor.TabIndex = 57
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbcolomns)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbrows)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.tgclass)
        Me.SplitContainer1.Panel2.Controls.Add(Me.FormID)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbwidth)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tgbgcolor)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnbgcolor)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbheight)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Style)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbborder)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cellspace)
        Me.SplitContainer1.Panel2.Controls.Add(Me.tbStyle)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cellpad)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Size = New System.Drawing.Size(363, 222)
        Me.SplitContainer1.SplitterDistance = 31
        Me.SplitContainer1.TabIndex = 58
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Create New Table"
        '
        'tgclass
        '
        Me.tgclass.FormattingEnabled = True
        Me.tgclass.Location = New System.Drawing.Point(162, 10)
        Me.tgclass.Name = "tgclass"
        Me.tgclass.Size = New System.Drawing.Size(84, 21)
        Me.tgclass.TabIndex = 60
        '
        'FormID
        '
        Me.FormID.Location = New System.Drawing.Point(34, 10)
        Me.FormID.MaxLength = 30
        Me.FormID.Name = "FormID"
        Me.FormID.Size = New System.Drawing.Size(71, 20)
        Me.FormID.TabIndex = 59
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "ID:"
        '
        'tbrows
        '
        Me.tbrows.Location = New System.Drawing.Point(177, 8)
        Me.tbrows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbrows.Name = "tbrows"
        Me.tbrows.Size = New System.Drawing.Size(52, 20)
        Me.tbrows.TabIndex = 5
        Me.tbrows.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'tbcolomns
        '
        Me.tbcolomns.Location = New System.Drawing.Point(291, 8)
        Me.tbcolomns.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.tbcolomns.Name = "tbcolomns"
        Me.tbcolomns.Size = New System.Drawing.Size(53, 20)
        Me.tbcolomns.TabIndex = 6
        Me.tbcolomns.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TableDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(363, 222)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TableDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TableDialog"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.tbrows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbcolomns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbborder As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbheight As System.Windows.Forms.TextBox
    Friend WithEvents tbwidth As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cellspace As System.Windows.Forms.TextBox
    Friend WithEvents cellpad As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbStyle As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Style As System.Windows.Forms.Button
    Friend WithEvents btnbgcolor As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tgbgcolor As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FormID As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tgclass As System.Windows.Forms.ComboBox
    Friend WithEvents tbcolomns As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbrows As System.Windows.Forms.NumericUpDown
End Class
