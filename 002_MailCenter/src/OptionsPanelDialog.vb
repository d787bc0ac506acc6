' Edits the program's outgoing email accounts and its mail host web and image addresses in a
' dialog that is opened more than once. Accounts come from MC_EmailAccount and are listed as
' "ID-name" under a leading "new account" entry. Picking an entry fills the text boxes, and the
' addacount and editaccount flags record whether those fields hold a new account or a changed
' stored one. Apply and OK validate the fields, save the account through Add_Click or Edit_Click
' and store the host settings; moving to another entry while Apply is on first asks whether to
' save.
Imports MailCenter.MailCenterClients
Imports MailCenter.MailCenterSettings
Public Class OptionsPanelDialog
    Dim mcdb As New MailCenterDS
    Dim mcds As New DataSet
    Dim mcdt As SqlClient.SqlDataAdapter
    ''' <summary>
    ''' List index selected when the dialog loads: 1 is the first stored account, because index 0
    ''' holds the "new account" entry.
    ''' </summary>
    Dim SelectedServer As Integer = 1
    ''' <summary>
    ''' Host addresses loaded in Load, changed by the host boxes and CheckBox2, and written back by
    ''' OK and Apply.
    ''' </summary>
    Private _mchost As mcMailHost
    ''' <summary>
    ''' Account that Add_Click and Edit_Click send. Selecting a stored entry replaces it with the
    ''' fetched record, and fillaccount overwrites its fields from the text boxes.
    ''' </summary>
    Private Account As New mcAccounts
    ''' <summary>
    ''' Mode flags: add while the "new account" entry is being filled, edit once a stored account's
    ''' fields change. The handlers here always set them as a pair, so at most one is True.
    ''' </summary>
    Dim addacount As Boolean
    Dim editaccount As Boolean
    ''' <summary>
    ''' The dialog is reused, so Apply goes off before the account is selected: TextChanged then
    ''' does not ask to apply what an earlier opening left pending. Selecting an account loads its
    ''' fields and sets the mode flags; the resets at the end of Load run after that, so the dialog
    ''' opens with Apply off and no pending add or edit.
    ''' </summary>
    Private Sub OptionsPanelDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Apply_Button.Enabled = False
        loadEmlAccnt()
        If MC_EmailAccount.MailServersDT().Rows.Count > 0 Then
            MailAccountsList.SelectedIndex = SelectedServer
        End If

        ' Clearing the list in loadEmlAccnt leaves no selection, so with no stored accounts the
        ' index stays -1 and the ID box is emptied.
        If MailAccountsList.SelectedIndex < 1 Then actid.Text = ""
        Dim tv As TrialVersion = CSMS_RegInfo.GetTrial

        ' Trial builds with a duration under 16 cannot switch to the default host addresses.
        If Not tv Is Nothing AndAlso tv.Duration < 16 Then
            CheckBox2.Enabled = False
        End If
        _mchost = EmailHostSettings.getMailHost()
        ' With no saved web site, the default host is used and the image folder follows
        ' activation. A saved site is kept only when activated; otherwise both addresses are
        ' forced to the trial ones.
        If String.IsNullOrEmpty(_mchost.WebSite) Then
            _mchost.WebSite = "http://mailhost.example/"
            If CSMS_RegInfo.zenrorioActivate Then
                _mchost.ImageUrl = "http://mailhost.example/host/"
            Else
                _mchost.ImageUrl = "http://mailhost.example/mchosttrial/"
            End If
        Else
            If Not CSMS_RegInfo.zenrorioActivate Then
                _mchost.ImageUrl = "http://mailhost.example/mchosttrial/"
                _mchost.WebSite = "http://mailhost.example/"
            End If
        End If

        loadMCHost()

        Apply_Button.Enabled = False

        addacount = False
        editaccount = False

    End Sub
    Sub loadMCHost()
        MailHost.Text = _mchost.WebSite
        PictureUrl.Text = _mchost.ImageUrl
    End Sub
    Sub loadEmlAccnt()
        MailAccountsList.Items.Clear()
        MailAccountsList.Items.Add("new account")
        ' Items read "ID-name", e.g. ID 7 with name Work gives "7-Work". List index n matches
        ' table row n-1.
        For Each row As DataRow In MC_EmailAccount.MailServersDT().Rows
            MailAccountsList.Items.Add(row("ID") & ("-" + row.Item(1)))
        Next
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Validation runs only when there is an account to save. Add_Click and Edit_Click check
        ' again, which then passes. Host settings are stored whether or not an account changed.
        If (editaccount Or addacount) AndAlso Not ValidAccount() Then Return
        If editaccount Then
            Edit_Click()
        ElseIf addacount Then
            Add_Click()
        End If

        EmailHostSettings.UpdateMailHost(_mchost)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub MailAccountsList_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailAccountsList.TextChanged
        ' The prompt shows only while Apply is enabled. Yes saves before the fields are replaced;
        ' Cancel, or Yes with a blank field, leaves the fields as they were.
        If editaccount And Apply_Button.Enabled Then
            Dim answer As MsgBoxResult = MsgBox("Changes will be be lost!" & Chr(13) & "Apply changes?", MsgBoxStyle.YesNoCancel, "Email account setting")
            If answer = vbYes AndAlso ValidAccount() Then
                Edit_Click()
            ElseIf answer <> vbNo Then
                Return
            End If
        ElseIf addacount And Apply_Button.Enabled Then
            Dim answer As MsgBoxResult = MsgBox("Changes will be be lost!" & Chr(13) & "Apply changes?", MsgBoxStyle.YesNoCancel, "Email account setting")
            If answer = vbYes AndAlso ValidAccount() Then
                Add_Click()
            ElseIf answer <> vbNo Then
                Return
            End If
        End If

        ' Index 0 or -1 starts a new account with blank fields and port 25. Apply goes on at once,
        ' so the empty form counts as pending.
        If MailAccountsList.SelectedIndex < 1 Then
            AccName.Text = String.Empty
            SendName.Text = String.Empty
            ACEmail.Text = String.Empty
            acPassword.Text = String.Empty
            SMPTServer.Text = String.Empty
            actid.Text = ""
            smtpPort.Text = 25
            Apply_Button.Enabled = True
            addacount = True
            editaccount = False
        ElseIf MailAccountsList.SelectedIndex > 0 Then
            ' The ID is the text before the first hyphen, so a hyphen in the name does not matter:
            ' "7-My-Work" yields 7.
            Dim names As String = MailAccountsList.Text
            Dim nameParts As String() = names.Split(New [Char]() {"-"c})

            Account = MC_EmailAccount.getMailServer(nameParts(0))
            AccName.Text = Account.SendEmail
            SendName.Text = Account.SendName
            ACEmail.Text = Account.LoginID
            acPassword.Text = Account.Password
            SMPTServer.Text = Account.SMTP_Server
            smtpPort.Text = Account.Port
            actid.Text = Account.ID
            ' Filling the boxes fired their TextChanged handler, which set edit mode. Clearing
            ' both flags here keeps a freshly loaded account from being treated as changed.
            editaccount = False
            addacount = False
        End If
    End Sub

#Region "add/edit/removeaccount"
    Private Sub Add_Click()
        If ValidAccount() Then
            fillaccount()
            MC_EmailAccount.AddNewAccount(Account)
            ' chosen is the index before the reload. Reselecting 0 runs TextChanged again and
            ' reopens a blank new-account form with Apply on.
            Dim chosen As Integer = MailAccountsList.SelectedIndex
            loadEmlAccnt()
            ' The reload drops the selection. It is selected again with Apply off, as the change is saved.
            Apply_Button.Enabled = False
            MailAccountsList.SelectedIndex = chosen
        End If
    End Sub
    Private Sub fillaccount()

        Account.SendEmail = AccName.Text
        Account.SendName = SendName.Text
        Account.LoginID = ACEmail.Text
        Account.Password = acPassword.Text
        Account.SMTP_Server = SMPTServer.Text
        Account.Port = smtpPort.Text
        ' A new account's ID box is empty, so Account keeps whatever ID it already held.
        If IsNumeric(actid.Text) Then Account.ID = actid.Text
    End Sub
    Private Function ValidAccount() As Boolean

        ' Only TextBoxes placed directly in GroupBox2 are checked. The first empty one stops the
        ' check, and its control Name appears in the message; a box named SMPTServer would give
        ' "SMPTServer cannot be blank".
        For Each objctl As Control In GroupBox2.Controls
            If TypeOf objctl Is TextBox Then
                Dim txt As TextBox = objctl
                If txt.Text.Length = 0 Then
                    MsgBox(txt.Name + " cannot be blank", MsgBoxStyle.OkOnly, "Email Accounts")
                    Return False
                End If
            End If
        Next
        Return True
    End Function
    Private Sub Edit_Click()
        If ValidAccount() Then
            fillaccount()
            MC_EmailAccount.UpdateMailServers(Account)
            ' Reselecting the same index reloads that account from storage into the boxes. Apply
            ' is already off, so no prompt appears.
            Dim chosen As Integer = MailAccountsList.SelectedIndex
            loadEmlAccnt()
            Apply_Button.Enabled = False
            MailAccountsList.SelectedIndex = chosen
        End If
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Only a numeric ID is deleted, so the "new account" form deletes nothing.
        If IsNumeric(actid.Text) Then MC_EmailAccount.DeleteAccount(actid.Text)
        ' Selecting index 1 throws when the list has fewer than two items, and 0 is used instead.
        ' This runs on the old list; the reload after it clears both the items and the selection.
        Try
            MailAccountsList.SelectedIndex = 1
        Catch ex As Exception
            MailAccountsList.SelectedIndex = 0
        End Try
        loadEmlAccnt()
    End Sub

#End Region

    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_Button.Click
        If (editaccount Or addacount) AndAlso Not ValidAccount() Then Return
        If editaccount Then
            Edit_Click()
        ElseIf addacount Then
            Add_Click()
        End If
        ' Unlike OK, the dialog stays open, so the mode flags and Apply are reset after saving.
        EmailHostSettings.UpdateMailHost(_mchost)
        Apply_Button.Enabled = False
        addacount = False
        editaccount = False
    End Sub

    Private Sub MailHost_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MailHost.LostFocus
        ' Focus leaving the box enables Apply even if the text did not change.
        _mchost.WebSite = MailHost.Text
        Apply_Button.Enabled = True
    End Sub

    Private Sub PictureUrl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureUrl.LostFocus
        _mchost.ImageUrl = PictureUrl.Text
        Apply_Button.Enabled = True
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim Config As New ZENRORIO_Config
        ' AutoStart is set to 1 or 0 on a ZENRORIO_Config created in this handler.
        If CheckBox1.Checked Then
            Config.AutoStart = 1
        Else
            Config.AutoStart = 0
        End If

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Checked fills the default host addresses, with the image folder depending on activation;
        ' cleared empties both. The values go straight into _mchost without enabling Apply and are
        ' saved at the next OK or Apply.
        If CheckBox2.Checked Then
            MailHost.Text = "http://mailcenter.example/"
            If CSMS_RegInfo.zenrorioActivate Then
                PictureUrl.Text = "http://mailcenter.example/host/"
            Else
                PictureUrl.Text = "http://mailcenter.example/mchosttrial/"
            End If
        Else
            MailHost.Text = String.Empty
            PictureUrl.Text = String.Empty
        End If
        _mchost.WebSite = MailHost.Text
        _mchost.ImageUrl = PictureUrl.Text
    End Sub

    Private Sub AccName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AccName.LostFocus, SendName.LostFocus, ACEmail.LostFocus, acPassword.LostFocus, SMPTServer.LostFocus, smtpPort.LostFocus
        ' Only edit mode enables Apply here; add mode already turned it on when the new-account
        ' entry was selected.
        If editaccount Then Apply_Button.Enabled = True
    End Sub

    Private Sub AccName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccName.TextChanged, SendName.TextChanged, ACEmail.TextChanged, acPassword.TextChanged, SMPTServer.TextChanged, smtpPort.TextChanged
        ' This also runs when the code fills the boxes, which is why TextChanged resets the flags
        ' after loading an account. With no selection (-1), the flags stay as they are.
        If MailAccountsList.SelectedIndex = 0 Then
            addacount = True
            editaccount = False
        ElseIf MailAccountsList.SelectedIndex > 0 Then
            editaccount = True
            addacount = False
        End If
    End Sub
End Class
