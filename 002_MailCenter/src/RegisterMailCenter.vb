''' <summary>
''' Registration dialog that collects a new member's details, checks them locally and with the
''' member web service, then creates the account and its mail host. Load prefills the fields from
''' the zenroRioReg instance, splitting its stored phone and address strings. Submit_Click runs
''' ValidForm, sends a member record to AddNewMember, and writes the same details back to that
''' instance in the joined formats PopulateForm parses. After an "ok" reply it calls CreateMCHost.
''' The dialog returns OK only when both calls reply "ok"; the SplitContainer panels swap between
''' the input form and a short progress view while the calls run.
''' </summary>
Public Class RegisterMailCenter
    ''' <summary>
    ''' Service client shared by ValidForm's uniqueness checks and Submit_Click's AddNewMember call.
    ''' </summary>
    Dim zenrorio_mem As New MailCenterMembers.McMembersSoapClient
    ''' <summary>
    ''' Saved registration details: read by PopulateForm on load, and overwritten in Submit_Click
    ''' before the server call, whatever that call returns.
    ''' </summary>
    Dim mcr As New zenroRioReg
    Private Sub RegisterMailCenter_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Start on the input panel; Panel1 holds the progress view shown during submission.
        SplitContainer1.Panel1Collapsed = True
        SplitContainer1.Panel2Collapsed = False
        Me.Height = 472
        PopulateForm()
    End Sub
    Public Sub PopulateForm()
        UserName.Text = mcr.UserName
        EmailAddress.Text = mcr.EmailAddress
        FirstName.Text = mcr.FirstName
        LastName.Text = mcr.LastName
        If mcr.Phone IsNot Nothing Then
            ' Phone is "area-number" as built in Submit_Click: "555-123-4567" gives area "555" and
            ' number "123-4567", because only the leading "555-" is stripped.
            Dim ph() As String = mcr.Phone.Split("-"c)
            AreaCode.Text = ph(0)
            PhoneNum.Text = mcr.Phone.Replace(ph(0) & "-", "")
        End If
        If mcr.Address IsNot Nothing Then
            ' Address is stored as "unit-street~city~province~zip~country" (built in
            ' Submit_Click), so five parts are expected. The first dash in the first part is read as
            ' the unit/street separator.
            Dim add() As String = mcr.Address.Split("~"c)
            If add(0).Contains("-") Then
                ' A limit of 2 keeps later dashes in the street: "12-Main-St" gives unit "12" and
                ' street "Main-St".
                Dim aptstr() As String = add(0).Split({"-"c}, 2)
                Apt.Text = aptstr(0)
                StreetName.Text = aptstr(1)
            Else
                StreetName.Text = add(0)
            End If
            city.Text = add(1)
            province.Text = add(2)
            zipcode.Text = add(3)
            country.Text = add(4)
        End If
    End Sub
    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure, setting ErrMsg and focusing
    ''' that field. Local checks run first, so the server is asked about username and email only
    ''' when the rest pass. A service exception also returns False, after a message box.
    ''' </summary>
    Public Function ValidForm() As Boolean
        If FirstName.Text.Length = 0 Then
            ErrMsg.Text = "Enter Firstname!"
            FirstName.Focus()
            Return False
        End If
        If LastName.Text.Length = 0 Then
            ErrMsg.Text = "Enter Lastname!"
            LastName.Focus()
            Return False
        End If
        ' Minimum of 6 characters, matching the hint in PasswordTextBox_LostFocus.
        If PasswordTextBox.Text.Length < 6 Then
            ErrMsg.Text = "Type in Password!"
            PasswordTextBox.Focus()
            Return False
        End If
        If PasswordTextBox.Text <> VerifyPassword.Text Then
            ErrMsg.Text = "Password and Verify password must be the same!"
            PasswordTextBox.Focus()
            Return False
        End If
        If UserName.Text.Length < 3 Then
            ErrMsg.Text = "Enter Username!"
            UserName.Focus()
            Return False
        End If
        If EmailAddress.Text.Length < 5 Then
            ErrMsg.Text = "Enter EmailAddress!"
            EmailAddress.Focus()
            Return False
        End If
        Try
            ' Email is checked only when the username is free, so at most one uniqueness error is
            ' shown.
            If zenrorio_mem.UserExist(UserName.Text) Then
                ErrMsg.Text = "Username already Used"
                UserName.Focus()
                Return False
            ElseIf zenrorio_mem.EmailExist(EmailAddress.Text) Then
                ErrMsg.Text = "EmailAddress already Used"
                EmailAddress.Focus()
                Return False
            End If
        Catch ex As Exception
            MsgBox("Cannot connect to server! Check if internet working." & vbCr & "Or server probably busy", MsgBoxStyle.OkOnly, "ZENMEZO Mail Center")
            Return False
        End Try

        Return True
    End Function

    Private Sub Submit_Click(sender As System.Object, e As System.EventArgs) Handles Submit.Click
        If ValidForm() = False Then Exit Sub
        ' Switch to the progress panel while the server calls run. Height 472 restores the full
        ' form, as in Load and the failure branches below.
        SplitContainer1.Panel1Collapsed = False
        SplitContainer1.Panel2Collapsed = True
        Me.Height = 115
        Dim memc As New ZALTEREX_User.ZENRORIO_Member
        memc.Name = UserName.Text
        memc.EmailAdress = EmailAddress.Text
        memc.Password = PasswordTextBox.Text
        memc.FirstName = FirstName.Text
        memc.LastName = LastName.Text
        memc.Street = StreetName.Text
        memc.City = city.Text
        memc.Province = province.Text
        memc.CountryFlag = country.Text
        memc.ZipCode = zipcode.Text
        memc.NumOfLogins = 1
        ' Joined with a dash, the form PopulateForm splits on its first part.
        memc.Phone = AreaCode.Text & "-" & PhoneNum.Text
        memc.MailMe = "yes"
        ' Level is set only when activation reports true; otherwise it keeps the member type's
        ' default.
        If MailCenterSettings.CSMS_RegInfo.zenrorioActivate() Then
            memc.Level = 1
        End If

        mcr.UserName = UserName.Text
        mcr.EmailAddress = EmailAddress.Text
        mcr.FirstName = FirstName.Text
        mcr.LastName = LastName.Text
        mcr.Phone = memc.Phone
        Dim sAdd As String
        ' The unit is joined with a dash only when one is given; PopulateForm reads the first dash
        ' as that separator.
        If Apt.Text.Length > 0 Then
            sAdd = Apt.Text & "-" & StreetName.Text
        Else
            sAdd = StreetName.Text
        End If
        sAdd &= "~" & city.Text & "~" & province.Text & "~" & zipcode.Text & "~" & country.Text

        mcr.Address = sAdd
        ' Only the exact string "ok" counts as success. Any other reply, or no reply, is treated
        ' as a server error and the form is restored.
        Dim madd As String
        Try
            madd = zenrorio_mem.AddNewMember(memc)
        Catch ex As Exception
            madd = ex.Message
        End Try
        If madd = "ok" Then
            Dim mchost As New MailCenterHost.mcImageHost
            ' Host type passed to CreateMCHost: "host" for activated copies, "mchosttrial"
            ' otherwise.
            Dim servr As String = "host"
            If Not MailCenterSettings.CSMS_RegInfo.zenrorioActivate() Then
                Dim trialx As MailCenterSettings.TrialVersion = MailCenterSettings.CSMS_RegInfo.GetTrial()

                ' A trial whose Duration is above 16 goes straight to the trial host; at 16 or
                ' less the licence dialog is shown first.
                If trialx.Duration > 16 Then
                    servr = "mchosttrial"
                Else
                    My.Forms.LicenceKeyDialog.TextBox1.Text = "LICENCE-KEY-PLACEHOLDER"

                    Dim xz As DialogResult = My.Forms.LicenceKeyDialog.ShowDialog()
                    If xz = Windows.Forms.DialogResult.Cancel Then
                        Me.DialogResult = Windows.Forms.DialogResult.Cancel
                        Me.Close()
                    End If
                    servr = "mchosttrial"
                End If

            End If
            Try
                madd = mchost.CreateMCHost(UserName.Text, servr)
            Catch ex As Exception
                ' Here the exception text is shown to the user by the message box below, whereas
                ' an AddNewMember failure shows a fixed message.
                madd = ex.Message
            End Try
            ' Only this path returns OK to the caller; each failure restores the full form so the
            ' user can retry.
            If madd = "ok" Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            End If
            MsgBox(madd, MsgBoxStyle.OkOnly, "ZENMEZO Mail Center Registration")
            SplitContainer1.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
            Me.Height = 472
        Else
            MsgBox("Server Error try again later", MsgBoxStyle.OkOnly, "ZENMEZO Mail Center Registration")
            SplitContainer1.Panel1Collapsed = True
            SplitContainer1.Panel2Collapsed = False
            Me.Height = 472
        End If
    End Sub

    ''' <summary>
    ''' A Cancel result lets the caller tell a dismissed dialog from a completed registration.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Live hint only; Submit still rechecks everything through ValidForm.
    ''' </summary>
    Private Sub VerifyPassword_LostFocus(sender As Object, e As System.EventArgs) Handles VerifyPassword.LostFocus
        If PasswordTextBox.Text <> VerifyPassword.Text Then
            ErrMsg.Text = "password and verify password must be the same"
        Else
            ErrMsg.Text = String.Empty
        End If
    End Sub

    Private Sub PasswordTextBox_LostFocus(sender As Object, e As System.EventArgs) Handles PasswordTextBox.LostFocus
        ' Length is checked before the match, so a short password reports only the length rule.
        If PasswordTextBox.Text.Length < 6 Then
            ErrMsg.Text = "Password must be minimum 6 characters!"
        ElseIf PasswordTextBox.Text <> VerifyPassword.Text Then
            ErrMsg.Text = "Password and Verify password must be the same!"
        Else
            ErrMsg.Text = String.Empty
        End If
    End Sub
End Class
