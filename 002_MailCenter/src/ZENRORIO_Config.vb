' Stores the program's per-user settings as values under one registry key in HKEY_CURRENT_USER,
' which is opened or created when an instance is made. Each property reads the registry on every
' Get and writes it on every Set, so the private fields only mirror the last value seen. Setting
' AutoStart also adds the program to the user's Run key or removes it.
Imports Microsoft.Win32

Public Class ZENRORIO_Config
    Dim regUserkey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Dralaria Enterprise\ZENMEZO Mail Center\Settings")
    Dim _Installed, _Thanks As String
    Dim _UserName As String
    Dim _MailHostUrl As String
    Dim _InstallDate As String, _AutoStart As Integer

    Public Property Installed As String
        Get
            ' GetValue returns Nothing for a value never written, so an unset setting reads as
            ' Nothing.
            _Installed = regUserkey.GetValue("Installed")
            Return _Installed
        End Get
        Set(value As String)
            _Installed = value
            regUserkey.SetValue("Installed", _Installed)
        End Set
    End Property
    Public Property Thanks As String
        Get
            _Thanks = regUserkey.GetValue("Thanks")
            Return _Thanks
        End Get
        Set(value As String)
            _Thanks = value
            regUserkey.SetValue("Thanks", _Thanks)
        End Set
    End Property
    Public Property UserName() As String
        Get
            _UserName = regUserkey.GetValue("UserName")
            Return _UserName
        End Get
        Set(value As String)
            _UserName = value
            regUserkey.SetValue("UserName", _UserName)
        End Set
    End Property
    Public Property MailHostUrl() As String
        Get
            _MailHostUrl = regUserkey.GetValue("MailHostUrl")
            Return _MailHostUrl
        End Get
        Set(value As String)
            _MailHostUrl = value
            regUserkey.SetValue("MailHostUrl", _MailHostUrl)
        End Set
    End Property
    Public Property InstallDate() As String
        Get
            _InstallDate = regUserkey.GetValue("InstallDate")
            Return _InstallDate
        End Get
        Set(value As String)
            _InstallDate = value
            regUserkey.SetValue("InstallDate", _InstallDate)
        End Set
    End Property
    Public Property AutoStart As Integer
        Get
            ' A missing value comes back as Nothing and converts to 0, so auto start reads as off
            ' until it is set.
            _AutoStart = regUserkey.GetValue("AutoStart")
            Return _AutoStart
        End Get
        Set(value As Integer)
            _AutoStart = value
            ' Only 0 turns auto start off; any other number, such as 2, turns it on and is stored
            ' as given.
            If _AutoStart = 0 Then
                SetAutoStart(False)
            Else
                SetAutoStart(True)
            End If

            regUserkey.SetValue("AutoStart", _AutoStart)
        End Set
    End Property
    Public Sub SetAutoStart(ByVal strt As Boolean)
        ' Windows starts the programs listed under this Run key when the user logs on.
        Dim regRunkey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        If strt Then
            regRunkey.SetValue("ZENMEZOMailCenter", Application.ExecutablePath)
        Else
            ' Passing False stops DeleteValue from throwing when the entry is already absent.
            regRunkey.DeleteValue("ZENMEZOMailCenter", False)
        End If
        regRunkey.Close()
    End Sub
End Class
