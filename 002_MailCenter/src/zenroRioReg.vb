' Stores registration details as string values under one Registration registry key. Each property
' getter calls GetReg, which reads the machine hive first and then the current user hive. Each
' setter calls SetReg, which writes to the machine hive and falls back to the current user hive if
' that write throws. The private fields only keep the last value read or written, so calls need no
' set order.
Imports Microsoft.Win32

Public Class zenroRioReg

    Private _FirstName As String
    Private _LastName As String
    Private _CompanyName As String
    Private _Address As String
    Private _UserName As String
    Private _EmailAddress As String
    Private _KeyNum As String
    Private _RegNum As String
    Private _phone As String
    ''' <summary>
    ''' Returns Nothing when neither hive has the value name. A value written only under the current
    ''' user is read back only while the machine hive lacks that name.
    ''' </summary>
    Public Function GetReg(ByVal rgname As String) As String
        Dim Reg As String
        Dim funReg As String

        ' The leading backslash joins onto the hive name to form the full key path that
        ' Registry.GetValue expects.
        Reg = "\SOFTWARE\Dralaria Enterprise\ZENMEZO Mail Center\Registration"
        funReg = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE" & Reg, rgname, Nothing)

        If funReg Is Nothing Then
            funReg = My.Computer.Registry.GetValue("HKEY_CURRENT_USER" & Reg, rgname, Nothing)

        End If

        Return funReg

    End Function
    Public Sub SetReg(ByVal rgname As String, ByVal rgvalue As String)
        Dim Reg As String

        ' No leading backslash here because CreateSubKey takes a path relative to the hive; the
        ' backslash is added when the full paths are built below.
        Reg = "SOFTWARE\Dralaria Enterprise\ZENMEZO Mail Center\Registration"


        ' Any exception from the machine-hive steps, such as missing write rights, sends both key
        ' creation and the write to the current user hive. An exception there goes to the caller.
        Try
            My.Computer.Registry.LocalMachine.CreateSubKey(Reg)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\" & Reg, rgname, rgvalue)
        Catch ex As Exception
            My.Computer.Registry.CurrentUser.CreateSubKey(Reg)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & Reg, rgname, rgvalue)
        End Try

    End Sub

    ''' <summary>
    ''' Every get reads the registry again, so changes made elsewhere show up, and the field is
    ''' overwritten each time.
    ''' </summary>
    Public Property FirstName() As String
        Get
            _FirstName = GetReg("FirstName")
            Return _FirstName
        End Get
        Set(ByVal value As String)
            _FirstName = value
            SetReg("FirstName", _FirstName)
        End Set
    End Property
    Public Property LastName() As String
        Get
            _LastName = GetReg("LastName")
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
            SetReg("LastName", _LastName)
        End Set
    End Property
    Public Property CompanyName() As String
        Get
            _CompanyName = GetReg("CompanyName")
            Return _CompanyName
        End Get
        Set(ByVal value As String)
            _CompanyName = value
            SetReg("CompanyName", _CompanyName)
        End Set
    End Property
    Public Property Address() As String
        Get
            _Address = GetReg("Address")
            Return _Address
        End Get
        Set(ByVal value As String)
            _Address = value
            SetReg("Address", _Address)
        End Set
    End Property

    Public Property UserName() As String
        Get
            _UserName = GetReg("UserName")
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value
            SetReg("UserName", _UserName)
        End Set
    End Property
    Public Property EmailAddress() As String
        Get
            _EmailAddress = GetReg("EmailAddress")
            Return _EmailAddress
        End Get
        Set(ByVal value As String)
            _EmailAddress = value
            SetReg("EmailAddress", _EmailAddress)
        End Set
    End Property
    Public Property KeyNum() As String
        Get
            _KeyNum = GetReg("KeyNum")
            Return _KeyNum
        End Get
        Set(ByVal value As String)
            _KeyNum = value
            SetReg("KeyNum", _KeyNum)
        End Set
    End Property
    ''' <summary>
    ''' Stored under the value name "Register", not "RegNum".
    ''' </summary>
    Public Property RegNum() As String
        Get
            _RegNum = GetReg("Register")
            Return _RegNum
        End Get
        Set(ByVal value As String)
            _RegNum = value
            SetReg("Register", _RegNum)
        End Set
    End Property
    ''' <summary>
    ''' The registry value name is lowercase "phone".
    ''' </summary>
    Public Property Phone() As String
        Get
            _phone = GetReg("phone")
            Return _phone
        End Get
        Set(ByVal value As String)
            _phone = value
            SetReg("phone", _phone)
        End Set
    End Property


End Class
