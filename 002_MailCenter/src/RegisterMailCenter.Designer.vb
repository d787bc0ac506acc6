<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegisterMailCenter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegisterMailCenter))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ConnectStatuslabel = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ErrMsg = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Submit = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PhoneNum = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.AreaCode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.zipcode = New System.Windows.Forms.TextBox()
        Me.FirstName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LastName = New System.Windows.Forms.TextBox()
        Me.province = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StreetName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.country = New System.Windows.Forms.TextBox()
        Me.Apt = New System.Windows.Forms.TextBox()
        Me.Addresslabl = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.city = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.UserName = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.EmailAddress = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.VerifyPassword = New System.Windows.Forms.TextBox()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ConnectStatuslabel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ProgressBar1)
        Me.SplitContainer1.Panel1Collapsed = True
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ErrMsg)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(353, 439)
        Me.SplitContainer1.SplitterDistance = 78
        Me.SplitContainer1.TabIndex = 0
        '
        'ConnectStatuslabel
        '
        Me.ConnectStatuslabel.AutoSize = True
        Me.ConnectStatuslabel.Location = New System.Drawing.Point(65, 21)
        Me.ConnectStatuslabel.Name = "ConnectStatuslabel"
        Me.ConnectStatuslabel.Size = New System.Drawing.Size(77, 13)
        Me.ConnectStatuslabel.TabIndex = 2
        Me.ConnectStatuslabel.Text = "ConnectStatus"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(51, 47)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(231, 16)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 1
        '
        'ErrMsg
        '
        Me.ErrMsg.AutoSize = True
        Me.ErrMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ErrMsg.ForeColor = System.Drawing.Color.Red
        Me.ErrMsg.Location = New System.Drawing.Point(22, 25)
        Me.ErrMsg.Name = "ErrMsg"
        Me.ErrMsg.Size = New System.Drawing.Size(12, 13)
        Me.ErrMsg.TabIndex = 24
        Me.ErrMsg.Text = "*"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Submit, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnCancel, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(176, 399)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(165, 33)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Submit
        '
        Me.Submit.AccessibleDescription = "submit"
        Me.Submit.AccessibleName = "button"
        Me.Submit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Submit.Location = New System.Drawing.Point(3, 3)
        Me.Submit.Name = "Submit"
        Me.Submit.Size = New System.Drawing.Size(76, 27)
        Me.Submit.TabIndex = 14
        Me.Submit.Text = "Submit"
        Me.Submit.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = "cancel registration"
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCancel.Location = New System.Drawing.Point(85, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 27)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(229, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Fill in the Form and click Submit Button"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PhoneNum)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.AreaCode)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.zipcode)
        Me.GroupBox2.Controls.Add(Me.FirstName)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.LastName)
        Me.GroupBox2.Controls.Add(Me.province)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.StreetName)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.country)
        Me.GroupBox2.Controls.Add(Me.Apt)
        Me.GroupBox2.Controls.Add(Me.Addresslabl)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.city)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 157)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 236)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Account Information"
        '
        'PhoneNum
        '
        Me.PhoneNum.AccessibleDescription = "unit"
        Me.PhoneNum.Location = New System.Drawing.Point(54, 79)
        Me.PhoneNum.MaxLength = 7
        Me.PhoneNum.Name = "PhoneNum"
        Me.PhoneNum.Size = New System.Drawing.Size(90, 20)
        Me.PhoneNum.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 63)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Phone #"
        '
        'AreaCode
        '
        Me.AreaCode.AccessibleDescription = "phone area code"
        Me.AreaCode.Location = New System.Drawing.Point(15, 79)
        Me.AreaCode.MaxLength = 5
        Me.AreaCode.Name = "AreaCode"
        Me.AreaCode.Size = New System.Drawing.Size(33, 20)
        Me.AreaCode.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 189)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Zip Code"
        '
        'zipcode
        '
        Me.zipcode.AccessibleDescription = "city"
        Me.zipcode.Location = New System.Drawing.Point(15, 205)
        Me.zipcode.Name = "zipcode"
        Me.zipcode.Size = New System.Drawing.Size(70, 20)
        Me.zipcode.TabIndex = 12
        '
        'FirstName
        '
        Me.FirstName.AccessibleDescription = "First Name"
        Me.FirstName.Location = New System.Drawing.Point(15, 36)
        Me.FirstName.MaxLength = 25
        Me.FirstName.Name = "FirstName"
        Me.FirstName.Size = New System.Drawing.Size(141, 20)
        Me.FirstName.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(121, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Province/State"
        '
        'LastName
        '
        Me.LastName.AccessibleDescription = "Last Name"
        Me.LastName.Location = New System.Drawing.Point(172, 36)
        Me.LastName.MaxLength = 25
        Me.LastName.Name = "LastName"
        Me.LastName.Size = New System.Drawing.Size(137, 20)
        Me.LastName.TabIndex = 5
        '
        'province
        '
        Me.province.AccessibleDescription = "province"
        Me.province.Location = New System.Drawing.Point(124, 160)
        Me.province.Name = "province"
        Me.province.Size = New System.Drawing.Size(86, 20)
        Me.province.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "First Name*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(169, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Last Name*"
        '
        'StreetName
        '
        Me.StreetName.AccessibleDescription = "Street address"
        Me.StreetName.Location = New System.Drawing.Point(15, 118)
        Me.StreetName.Name = "StreetName"
        Me.StreetName.Size = New System.Drawing.Size(205, 20)
        Me.StreetName.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(121, 189)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Country"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Street Number Name"
        '
        'country
        '
        Me.country.AccessibleDescription = "country"
        Me.country.Location = New System.Drawing.Point(124, 205)
        Me.country.Name = "country"
        Me.country.Size = New System.Drawing.Size(141, 20)
        Me.country.TabIndex = 13
        '
        'Apt
        '
        Me.Apt.AccessibleDescription = "unit"
        Me.Apt.Location = New System.Drawing.Point(245, 118)
        Me.Apt.MaxLength = 5
        Me.Apt.Name = "Apt"
        Me.Apt.Size = New System.Drawing.Size(38, 20)
        Me.Apt.TabIndex = 9
        '
        'Addresslabl
        '
        Me.Addresslabl.AutoSize = True
        Me.Addresslabl.Location = New System.Drawing.Point(12, 144)
        Me.Addresslabl.Name = "Addresslabl"
        Me.Addresslabl.Size = New System.Drawing.Size(24, 13)
        Me.Addresslabl.TabIndex = 11
        Me.Addresslabl.Text = "City"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(242, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Unit"
        '
        'city
        '
        Me.city.AccessibleDescription = "city"
        Me.city.Location = New System.Drawing.Point(15, 160)
        Me.city.Name = "city"
        Me.city.Size = New System.Drawing.Size(103, 20)
        Me.city.TabIndex = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.UserName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.EmailAddress)
        Me.GroupBox1.Controls.Add(Me.PasswordTextBox)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.VerifyPassword)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 110)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Login Information"
        '
        'UserName
        '
        Me.UserName.AccessibleDescription = "UserName"
        Me.UserName.AccessibleName = "texbox"
        Me.UserName.Location = New System.Drawing.Point(13, 32)
        Me.UserName.MaxLength = 20
        Me.UserName.Name = "UserName"
        Me.UserName.Size = New System.Drawing.Size(124, 20)
        Me.UserName.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "UserName*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(57, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Password*"
        '
        'EmailAddress
        '
        Me.EmailAddress.Location = New System.Drawing.Point(156, 32)
        Me.EmailAddress.MaxLength = 256
        Me.EmailAddress.Name = "EmailAddress"
        Me.EmailAddress.Size = New System.Drawing.Size(154, 20)
        Me.EmailAddress.TabIndex = 1
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.AccessibleDescription = "Password"
        Me.PasswordTextBox.Location = New System.Drawing.Point(13, 70)
        Me.PasswordTextBox.MaxLength = 20
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.Size = New System.Drawing.Size(106, 20)
        Me.PasswordTextBox.TabIndex = 2
        Me.PasswordTextBox.UseSystemPasswordChar = True
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = "Email Address"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(153, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Email Address*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(153, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Verify Password*"
        '
        'VerifyPassword
        '
        Me.VerifyPassword.AccessibleDescription = "Verify Password"
        Me.VerifyPassword.Location = New System.Drawing.Point(156, 70)
        Me.VerifyPassword.MaxLength = 20
        Me.VerifyPassword.Name = "VerifyPassword"
        Me.VerifyPassword.Size = New System.Drawing.Size(110, 20)
        Me.VerifyPassword.TabIndex = 3
        Me.VerifyPassword.UseSystemPasswordChar = True
        '
        'RegisterMailCenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(353, 439)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "RegisterMailCenter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RegisterMailCenter"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UserName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LastName As System.Windows.Forms.TextBox
    Friend WithEvents FirstName As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Submit As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents country As System.Windows.Forms.TextBox
    Friend WithEvents Addresslabl As System.Windows.Forms.Label
    Friend WithEvents city As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Apt As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StreetName As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents province As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents EmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents VerifyPassword As System.Windows.Forms.TextBox
    Friend WithEvents ConnectStatuslabel As System.Windows.Forms.Label
    Friend WithEvents ErrMsg As System.Windows.Forms.Label
    Friend WithEvents PhoneNum As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents AreaCode As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents zipcode As System.Windows.Forms.TextBox
End Class
