''' <summary>
''' A login dialog that checks credentials with the member SOAP service and, on success, saves them
''' to the user settings, fetches the member record and closes with DialogResult.OK. Progress text
''' and the yes/no result travel through two private events whose handlers are attached in Load, so
''' LoginValidate depends on Load having run. The first word of each status message also decides the
''' icon and whether the progress bar hides. A second class, btmail, keeps the SMTP server, user
''' name and password in a per-user registry key: it reads them in its constructor and writes each
''' one back when it is set.
''' </summary>
Public Class BT_Login
    Dim memberService As New MailCenterMembers.McMembersSoapClient
    Dim _online As New ZALTEREX_User.ZENRORIO_Member
    Dim mu As New MailUser
    Dim mcr As New zenroRioReg

    Private Event LoginProgress(ByVal Percent As Integer, ByVal Progress As String)
    Private Event CheckIfValid(ByVal valid As Boolean)

    Private Sub BT_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These handlers must be attached before anything is raised, because RaiseEvent with no
        ' handler does nothing. Without them the autologin call below would show no progress and
        ' would never finish the login.
        AddHandler LoginProgress, AddressOf ShowLoginProgress
        AddHandler CheckIfValid, AddressOf IsValidUser
        _mclogin = False
        Me.rememberme.Checked = mu.Remember
        Me.keeplogin.Checked = mu.Autologin
        ' Autologin is checked before Remember and validates straight from Load. On success,
        ' IsValidUser sets DialogResult and closes the form from inside Load.
        If mu.Autologin = True Then
            Me.Label1.Text = String.Empty
            Me.UsernameTextBox.Text = mu.UserName
            Me.PasswordTextBox.Text = mu.PassID
            Me.pgbar.Visible = True
            LoginValidate(mu.UserName, mu.PassID)
        ElseIf mu.Remember = True Then
            Me.UsernameTextBox.Text = mu.UserName
            Me.PasswordTextBox.Text = mu.PassID
        End If

        ' This runs on every path, including after a failed autologin, so the bar is hidden and
        ' any progress text is replaced by the prompt.
        Me.pgbar.Visible = False
        Me.lblLoginStatus.Text = "Type Email and Password"
    End Sub

    Public ReadOnly Property OnlineUser() As ZALTEREX_User.ZENRORIO_Member
        Get
            Return _online
        End Get
    End Property
    Dim _mclogin As Boolean
    Public Property MCLogin() As Boolean
        Get
            Return _mclogin
        End Get
        Set(ByVal value As Boolean)
            _mclogin = value
        End Set
    End Property

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Label1.Text = String.Empty
        Me.pgbar.Visible = True
        LoginValidate(Me.UsernameTextBox.Text, Me.PasswordTextBox.Text)
    End Sub
    ''' <summary>
    ''' On success, progress goes 10, 40, 100. Any exception from the service counts as a timeout:
    ''' progress is reported at 100 and then reset to 0. A false reply from the service ends at 100
    ''' with "Fail to Connect".
    ''' </summary>
    Public Sub LoginValidate(ByVal UserName As String, ByVal Password As String)
        RaiseEvent LoginProgress(10, "Connecting please wait")
        Dim valid As Boolean = False
        Try
            valid = memberService.LoginValidate(UserName, Password)
            RaiseEvent LoginProgress(40, "Connecting User")
        Catch ex As Exception
            RaiseEvent LoginProgress(100, "Fail Connection Timeout.")
            MsgBox("Connection Time out!" & vbCr & "Make sure your Internet working, and set your Firewall to allow mailcenter, or it maybe server down.", MsgBoxStyle.OkOnly, "CS Mail Center Login Error")
            RaiseEvent LoginProgress(0, "Connection Timeout.")
            RaiseEvent CheckIfValid(False)
            Exit Sub
        End Try

        If valid = True Then
            RaiseEvent LoginProgress(100, "Completed")
            RaiseEvent CheckIfValid(True)
            Exit Sub
        End If
        RaiseEvent LoginProgress(100, "Fail to Connect")
        RaiseEvent CheckIfValid(False)
    End Sub
    ''' <summary>
    ''' The stored values come from the text boxes, not from the arguments passed to LoginValidate.
    ''' In the autologin path, Load has already copied the saved values into the boxes, so they
    ''' match.
    ''' </summary>
    Public Sub IsValidUser(ByVal vld As Boolean)
        If vld = True Then
            mu.UserName = Me.UsernameTextBox.Text
            mu.PassID = Me.PasswordTextBox.Text
            mu.Remember = Me.rememberme.Checked
            mu.Autologin = Me.keeplogin.Checked
            _online = memberService.GetMember(Me.UsernameTextBox.Text)
            ' Load reset this flag, so MCLogin shows whether this dialog instance logged in.
            _mclogin = True
            mcr.UserName = mu.UserName
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Exit Sub
        End If

        Me.Label1.Text = "Wrong Username or Password"

    End Sub

    Public Sub ShowLoginProgress(ByVal Prcnt As Integer, ByVal statmsg As String)
        Me.pgbar.Value = Prcnt
        ' Only the first space-separated word is matched. For example, "Fail Connection Timeout."
        ' gives "Fail", which shows the disconnect icon and hides the bar. "Completed" matches no
        ' case, so the icon set by the earlier "Connecting" message stays.
        Dim msg() As String = statmsg.Split(" "c)
        Select Case msg(0)
            Case "Connecting"
                Me.lblLoginStatus.Image = My.Resources.connect
            Case "Fail"
                Me.lblLoginStatus.Image = My.Resources.disconnect
                Me.pgbar.Visible = False
            Case "Connection"
                Me.lblLoginStatus.Image = My.Resources.disconnect
                Me.pgbar.Visible = False
        End Select

        Me.lblLoginStatus.Text = statmsg

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub rememberme_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rememberme.CheckedChanged

    End Sub

    Private Sub keeplogin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles keeplogin.CheckedChanged

    End Sub
End Class

Public Class btmail
    ''' <summary>
    ''' CreateSubKey opens the key, or creates it if it is missing, so the constructor works on a
    ''' first run with nothing stored.
    ''' </summary>
    Private regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Dralaria\MailingCenter\SMTP")

    Private _smtpserver As String
    Public Property SMTPServer() As String
        Get
            Return _smtpserver
        End Get
        Set(ByVal value As String)
            _smtpserver = value
            ' Each setter writes straight to the registry, so the field and the stored value stay
            ' the same.
            regkey.SetValue("SMTPServer", _smtpserver)
        End Set
    End Property


    Private _UserName As String
    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value
            regkey.SetValue("UserName", _UserName)
        End Set
    End Property


    Private _Password As String
    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal value As String)
            _Password = value
            regkey.SetValue("Password", _Password)
        End Set
    End Property

    ''' <summary>
    ''' The constructor fills the backing fields directly instead of going through the setters, so
    ''' loading does not write anything back to the registry.
    ''' </summary>
    Public Sub New()
        _smtpserver = CStr(regkey.GetValue("SMTPServer"))
        _UserName = CStr(regkey.GetValue("UserName"))
        _Password = CStr(regkey.GetValue("Password"))
    End Sub
End Class
