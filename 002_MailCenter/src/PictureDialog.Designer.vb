<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PictureDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PictureDialog))
        Me.ImageUrl = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.imagewidth = New System.Windows.Forms.TextBox()
        Me.imageheight = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ImageAlt = New System.Windows.Forms.TextBox()
        Me.imageborder = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.btnStyle = New System.Windows.Forms.Button()
        Me.Style = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.iname = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ImageID = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.imgclass = New System.Windows.Forms.ComboBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageUrl
        '
        Me.ImageUrl.Location = New System.Drawing.Point(67, 10)
        Me.ImageUrl.Name = "ImageUrl"
        Me.ImageUrl.Size = New System.Drawing.Size(258, 20)
        Me.ImageUrl.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Image Url:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(114, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Width:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(214, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Height:"
        '
        'imagewidth
        '
        Me.imagewidth.Location = New System.Drawing.Point(158, 114)
        Me.imagewidth.Name = "imagewidth"
        Me.imagewidth.Size = New System.Drawing.Size(45, 20)
        Me.imagewidth.TabIndex = 4
        '
        'imageheight
        '
        Me.imageheight.Location = New System.Drawing.Point(254, 114)
        Me.imageheight.Name = "imageheight"
        Me.imageheight.Size = New System.Drawing.Size(45, 20)
        Me.imageheight.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(-2, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Description:"
        '
        'ImageAlt
        '
        Me.ImageAlt.Location = New System.Drawing.Point(67, 40)
        Me.ImageAlt.Name = "ImageAlt"
        Me.ImageAlt.Size = New System.Drawing.Size(318, 20)
        Me.ImageAlt.TabIndex = 6
        '
        'imageborder
        '
        Me.imageborder.Location = New System.Drawing.Point(362, 114)
        Me.imageborder.Name = "imageborder"
        Me.imageborder.Size = New System.Drawing.Size(23, 20)
        Me.imageborder.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(315, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Border:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(280, 191)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(35, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(331, 191)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(54, 23)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(331, 7)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(54, 23)
        Me.btnBrowse.TabIndex = 12
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'btnStyle
        '
        Me.btnStyle.Location = New System.Drawing.Point(339, 153)
        Me.btnStyle.Name = "btnStyle"
        Me.btnStyle.Size = New System.Drawing.Size(46, 23)
        Me.btnStyle.TabIndex = 27
        Me.btnStyle.Text = "Style"
        Me.btnStyle.UseVisualStyleBackColor = True
        '
        'Style
        '
        Me.Style.BackColor = System.Drawing.Color.White
        Me.Style.Enabled = False
        Me.Style.Location = New System.Drawing.Point(112, 156)
        Me.Style.Name = "Style"
        Me.Style.Size = New System.Drawing.Size(221, 20)
        Me.Style.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(264, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Class:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.citylogo
        Me.PictureBox1.Location = New System.Drawing.Point(1, 102)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(107, 112)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'iname
        '
        Me.iname.Location = New System.Drawing.Point(179, 76)
        Me.iname.MaxLength = 30
        Me.iname.Name = "iname"
        Me.iname.Size = New System.Drawing.Size(76, 20)
        Me.iname.TabIndex = 59
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(138, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Name:"
        '
        'ImageID
        '
        Me.ImageID.Location = New System.Drawing.Point(38, 76)
        Me.ImageID.MaxLength = 30
        Me.ImageID.Name = "ImageID"
        Me.ImageID.Size = New System.Drawing.Size(85, 20)
        Me.ImageID.TabIndex = 57
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 13)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "ID:"
        '
        'imgclass
        '
        Me.imgclass.FormattingEnabled = True
        Me.imgclass.Location = New System.Drawing.Point(301, 76)
        Me.imgclass.Name = "imgclass"
        Me.imgclass.Size = New System.Drawing.Size(84, 21)
        Me.imgclass.TabIndex = 61
        '
        'PictureDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(397, 226)
        Me.Controls.Add(Me.imgclass)
        Me.Controls.Add(Me.iname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ImageID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnStyle)
        Me.Controls.Add(Me.Style)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.imageborder)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ImageAlt)
        Me.Controls.Add(Me.imageheight)
        Me.Controls.Add(Me.imagewidth)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ImageUrl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PictureDialog"
        Me.Text = "PictureDialog"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageUrl As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents imagewidth As System.Windows.Forms.TextBox
    Friend WithEvents imageheight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ImageAlt As System.Windows.Forms.TextBox
    Friend WithEvents imageborder As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents btnStyle As System.Windows.Forms.Button
    Friend WithEvents Style As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents iname As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ImageID As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents imgclass As System.Windows.Forms.ComboBox
End Class
