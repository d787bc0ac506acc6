''' <summary>
''' Plain data holder for one mail campaign. Nothing is validated or converted. Until a property
''' is set, strings and AttachList are Nothing, the Integer properties are 0 and IsHTML is
''' False.
''' </summary>
Public Class ZENMEZOCampaign
    Private _CampaignName As String
    Private _EventName As String
    Private _EmailFile As String
    Private _MailList As String
    Private _LaunchDate As String
    Private _LaunchTime As String
    Private _Status As String
    Private _Read As String
    Private _SenderName As String
    ''' <summary>
    ''' SenderEmail is typed Integer, not String, so it holds a number rather than an address
    ''' text.
    ''' </summary>
    Private _SenderEmail As Integer
    Private _ListSource As Integer
    Private _Subject As String
    Private _MailID As String
    Private _Priority As Integer
    Private _IsHTML As Boolean
    Private _AttachList() As String
    Private _McWebHost As String

    ''' <summary>
    ''' Leaves every field at its default, so callers must set each property they rely on.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Property CampaignName() As String
        Get
            Return _CampaignName
        End Get
        Set(ByVal value As String)
            _CampaignName = value
        End Set
    End Property

    Public Property EventName() As String
        Get
            Return _EventName
        End Get
        Set(ByVal value As String)
            _EventName = value
        End Set
    End Property

    Public Property EmailFile() As String
        Get
            Return _EmailFile
        End Get
        Set(ByVal value As String)
            _EmailFile = value
        End Set
    End Property

    Public Property MailList() As String
        Get
            Return _MailList
        End Get
        Set(ByVal value As String)
            _MailList = value
        End Set
    End Property

    ''' <summary>
    ''' LaunchDate and LaunchTime are plain strings. Their format is whatever the caller stores,
    ''' and nothing parses or compares them here.
    ''' </summary>
    Public Property LaunchDate() As String
        Get
            Return _LaunchDate
        End Get
        Set(ByVal value As String)
            _LaunchDate = value
        End Set
    End Property

    Public Property LaunchTime() As String
        Get
            Return _LaunchTime
        End Get
        Set(ByVal value As String)
            _LaunchTime = value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return _Status
        End Get
        Set(ByVal value As String)
            _Status = value
        End Set
    End Property

    Public Property Read() As String
        Get
            Return _Read
        End Get
        Set(ByVal value As String)
            _Read = value
        End Set
    End Property

    Public Property SenderName() As String
        Get
            Return _SenderName
        End Get
        Set(ByVal value As String)
            _SenderName = value
        End Set
    End Property

    Public Property SenderEmail() As Integer
        Get
            Return _SenderEmail
        End Get
        Set(ByVal value As Integer)
            _SenderEmail = value
        End Set
    End Property

    Public Property ListSource() As Integer
        Get
            Return _ListSource
        End Get
        Set(ByVal value As Integer)
            _ListSource = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return _Subject
        End Get
        Set(ByVal value As String)
            _Subject = value
        End Set
    End Property

    Public Property MailID() As String
        Get
            Return _MailID
        End Get
        Set(ByVal value As String)
            _MailID = value
        End Set
    End Property

    Public Property Priority() As Integer
        Get
            Return _Priority
        End Get
        Set(ByVal value As Integer)
            _Priority = value
        End Set
    End Property

    Public Property IsHTML() As Boolean
        Get
            Return _IsHTML
        End Get
        Set(ByVal value As Boolean)
            _IsHTML = value
        End Set
    End Property

    ''' <summary>
    ''' Arrays are reference types, so the getter returns the stored array itself. Changes a
    ''' caller makes to its elements are visible to every holder of this object.
    ''' </summary>
    Public Property AttachList() As String()
        Get
            Return _AttachList
        End Get
        Set(ByVal value As String())
            _AttachList = value
        End Set
    End Property

    Public Property McWebHost() As String
        Get
            Return _McWebHost
        End Get
        Set(ByVal value As String)
            _McWebHost = value
        End Set
    End Property
End Class
