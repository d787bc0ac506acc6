Imports Microsoft.Win32

''' <summary>
''' Unlike the account classes, every getter rereads the registry, so a value written through
''' another instance is seen at once; the fields only hold the last value read or written.
''' </summary>
Public Class MailUser
    Private regkey As RegistryKey
    Private _UserName As String
    Private _PassID As String
    Private _remember As Boolean
    Private _Autologin As Boolean
    Private _UserStatus As String

    Public Sub New()
        ' The key is created if absent, so getters on a fresh profile return Nothing or the
        ' defaults.
        regkey = Registry.CurrentUser.CreateSubKey("Software\Dralaria Enterprise\ZENMEZO Mail Center\User")
    End Sub

    Public Property UserName() As String
        Get
            _UserName = regkey.GetValue("Name")
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value
            regkey.SetValue("Name", _UserName)
        End Set
    End Property

    Public Property PassID() As String
        Get
            _PassID = regkey.GetValue("Password")
            Return _PassID
        End Get
        Set(ByVal value As String)
            _PassID = value
            regkey.SetValue("Password", _PassID)
        End Set
    End Property

    Public Property Remember() As Boolean
        Get
            ' The default 0 converts to False when the value is absent; SetValue stores a Boolean
            ' as the string "True" or "False", which this read converts back.
            _remember = regkey.GetValue("Remember", 0)
            Return _remember
        End Get
        Set(ByVal value As Boolean)
            _remember = value
            regkey.SetValue("Remember", _remember)
        End Set
    End Property

    Public Property Autologin() As Boolean
        Get
            _Autologin = regkey.GetValue("Autologin", 0)
            ' Same conversion as Remember: absent reads False, and a stored "True" or "False"
            ' string converts back.
            Return _Autologin
        End Get
        Set(ByVal value As Boolean)
            _Autologin = value
            regkey.SetValue("Autologin", _Autologin)
        End Set
    End Property

    Public Property UserStatus() As String
        Get
            ' Returns Nothing until a status has been written.
            _UserStatus = regkey.GetValue("UserStatus")
            Return _UserStatus
        End Get
        Set(ByVal value As String)
            _UserStatus = value
            regkey.SetValue("UserStatus", _UserStatus)
        End Set
    End Property
End Class
