<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactBookForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelContactName = New System.Windows.Forms.Label()
        Me.ContactNameTextBox = New System.Windows.Forms.TextBox()
        Me.LabelEmailAddress = New System.Windows.Forms.Label()
        Me.EmailAddressTextBox = New System.Windows.Forms.TextBox()
        Me.LabelStreet = New System.Windows.Forms.Label()
        Me.StreetTextBox = New System.Windows.Forms.TextBox()
        Me.LabelCity = New System.Windows.Forms.Label()
        Me.CityTextBox = New System.Windows.Forms.TextBox()
        Me.LabelProvince = New System.Windows.Forms.Label()
        Me.ProvinceTextBox = New System.Windows.Forms.TextBox()
        Me.LabelCountry = New System.Windows.Forms.Label()
        Me.CountryTextBox = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelContactName
        '
        Me.LabelContactName.Location = New System.Drawing.Point(12, 15)
        Me.LabelContactName.Name = "LabelContactName"
        Me.LabelContactName.Size = New System.Drawing.Size(90, 17)
        Me.LabelContactName.Text = "Name"
        '
        'ContactNameTextBox
        '
        Me.ContactNameTextBox.Location = New System.Drawing.Point(108, 12)
        Me.ContactNameTextBox.Name = "ContactNameTextBox"
        Me.ContactNameTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'LabelEmailAddress
        '
        Me.LabelEmailAddress.Location = New System.Drawing.Point(12, 43)
        Me.LabelEmailAddress.Name = "LabelEmailAddress"
        Me.LabelEmailAddress.Size = New System.Drawing.Size(90, 17)
        Me.LabelEmailAddress.Text = "Email Address"
        '
        'EmailAddressTextBox
        '
        Me.EmailAddressTextBox.Location = New System.Drawing.Point(108, 40)
        Me.EmailAddressTextBox.Name = "EmailAddressTextBox"
        Me.EmailAddressTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'LabelStreet
        '
        Me.LabelStreet.Location = New System.Drawing.Point(12, 71)
        Me.LabelStreet.Name = "LabelStreet"
        Me.LabelStreet.Size = New System.Drawing.Size(90, 17)
        Me.LabelStreet.Text = "Street"
        '
        'StreetTextBox
        '
        Me.StreetTextBox.Location = New System.Drawing.Point(108, 68)
        Me.StreetTextBox.Name = "StreetTextBox"
        Me.StreetTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'LabelCity
        '
        Me.LabelCity.Location = New System.Drawing.Point(12, 99)
        Me.LabelCity.Name = "LabelCity"
        Me.LabelCity.Size = New System.Drawing.Size(90, 17)
        Me.LabelCity.Text = "City"
        '
        'CityTextBox
        '
        Me.CityTextBox.Location = New System.Drawing.Point(108, 96)
        Me.CityTextBox.Name = "CityTextBox"
        Me.CityTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'LabelProvince
        '
        Me.LabelProvince.Location = New System.Drawing.Point(12, 127)
        Me.LabelProvince.Name = "LabelProvince"
        Me.LabelProvince.Size = New System.Drawing.Size(90, 17)
        Me.LabelProvince.Text = "Province"
        '
        'ProvinceTextBox
        '
        Me.ProvinceTextBox.Location = New System.Drawing.Point(108, 124)
        Me.ProvinceTextBox.Name = "ProvinceTextBox"
        Me.ProvinceTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'LabelCountry
        '
        Me.LabelCountry.Location = New System.Drawing.Point(12, 155)
        Me.LabelCountry.Name = "LabelCountry"
        Me.LabelCountry.Size = New System.Drawing.Size(90, 17)
        Me.LabelCountry.Text = "Country"
        '
        'CountryTextBox
        '
        Me.CountryTextBox.Location = New System.Drawing.Point(108, 152)
        Me.CountryTextBox.Name = "CountryTextBox"
        Me.CountryTextBox.Size = New System.Drawing.Size(220, 20)
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(172, 186)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(253, 186)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "Cancel"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'ContactBookForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 221)
        Me.Controls.Add(Me.LabelContactName)
        Me.Controls.Add(Me.ContactNameTextBox)
        Me.Controls.Add(Me.LabelEmailAddress)
        Me.Controls.Add(Me.EmailAddressTextBox)
        Me.Controls.Add(Me.LabelStreet)
        Me.Controls.Add(Me.StreetTextBox)
        Me.Controls.Add(Me.LabelCity)
        Me.Controls.Add(Me.CityTextBox)
        Me.Controls.Add(Me.LabelProvince)
        Me.Controls.Add(Me.ProvinceTextBox)
        Me.Controls.Add(Me.LabelCountry)
        Me.Controls.Add(Me.CountryTextBox)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ShowInTaskbar = False
        Me.Name = "ContactBookForm"
        Me.Text = "Add New Contact"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelContactName As System.Windows.Forms.Label
    Friend WithEvents ContactNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmailAddress As System.Windows.Forms.Label
    Friend WithEvents EmailAddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelStreet As System.Windows.Forms.Label
    Friend WithEvents StreetTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelCity As System.Windows.Forms.Label
    Friend WithEvents CityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelProvince As System.Windows.Forms.Label
    Friend WithEvents ProvinceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelCountry As System.Windows.Forms.Label
    Friend WithEvents CountryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
