Imports Microsoft.Win32

Namespace EmailAccounts
''' <summary>
''' Each instance opens a per-user registry key and caches the three string values once, in the
''' constructor; every setter updates the cache and writes the new value to the key at once, so a
''' second instance created earlier keeps its own stale copy.
''' </summary>
Public Class MC_Accounts
    Private regkey As RegistryKey
    Private _smtpserver As String
    Private _UserName As String
    Private _Password As String

    Public Sub New()
        ' CreateSubKey opens the key if it exists and creates it otherwise, so the first run works
        ' with an empty key; the key comes back writable, which the setters need.
        regkey = Registry.CurrentUser.CreateSubKey("Software\Dralaria Enterprise\ZENMEZO Mail Center\Email Accounts")
        ' GetValue returns Nothing for a value never written, so each property reads Nothing until
        ' its setter has run once.
        _smtpserver = regkey.GetValue("SMTPServer")
        _UserName = regkey.GetValue("UserName")
        _Password = regkey.GetValue("Password")

    End Sub

    Public Property SMTPServer() As String
        Get
            Return _smtpserver
        End Get
        Set(ByVal value As String)
            _smtpserver = value
            ' The cache is updated before the write, so if SetValue throws, the getter still
            ' returns the new value for this instance.
            regkey.SetValue("SMTPServer", _smtpserver)
        End Set
    End Property


    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value
            regkey.SetValue("UserName", _UserName)
        End Set
    End Property

    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal value As String)
            _Password = value
            regkey.SetValue("Password", _Password)
        End Set
    End Property
End Class

''' <summary>
''' Same layout as MC_Accounts but on the separate SMTP subkey, so the two classes store independent
''' copies of the same three names.
''' </summary>
Public Class smtpServer
    Private regkey As RegistryKey
    Private _smtpserver As String
    Private _UserName As String
    Private _Password As String

    Public Sub New()
        regkey = Registry.CurrentUser.CreateSubKey("Software\Dralaria Enterprise\ZENMEZO Mail Center\SMTP")
        _smtpserver = regkey.GetValue("SMTPServer")
        _UserName = regkey.GetValue("UserName")
        _Password = regkey.GetValue("Password")
    End Sub

    Public Property SMTPServer() As String
        Get
            Return _smtpserver
        End Get
        Set(ByVal value As String)
            _smtpserver = value
            regkey.SetValue("SMTPServer", _smtpserver)
        End Set
    End Property


    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value
            regkey.SetValue("UserName", _UserName)
        End Set
    End Property

    Public Property Password() As String
        Get
            Return _Password
        End Get
        Set(ByVal value As String)
            _Password = value
            regkey.SetValue("Password", _Password)
        End Set
    End Property
End Class
End Namespace
