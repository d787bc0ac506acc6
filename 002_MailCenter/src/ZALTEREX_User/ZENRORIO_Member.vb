Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System


Namespace ZALTEREX_User
''' <summary>
''' Data shape exchanged with the member service. The XmlType namespace must match the service's
''' namespace, or the fields will not bind on either side.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://bradetro.ixleza.net/")>  _
Public Class ZENRORIO_Member
    
    ''' <summary>
    ''' ID, Level and NumOfLogins are value types. An element missing from a response leaves them at
    ''' 0, so 0 cannot be told apart from "not sent".
    ''' </summary>
    Private idField As Integer
    
    ''' <summary>
    ''' Holds one member record as a plain property bag. Each public property reads or writes its
    ''' private backing field directly, with no checks, defaults or conversion. XML serialization
    ''' reaches the data through these public get/set pairs and writes each one as an element named
    ''' after its property, inside the namespace set on the class. Empty strings, null strings and
    ''' zero integers pass through unchanged, so any validation has to happen in the calling code.
    ''' </summary>
    Private nameField As String
    
    ''' <summary>
    ''' Password is serialized with every other field, so it is part of each AddNewMember and
    ''' UpdateMember request body.
    ''' </summary>
    Private passwordField As String
    
    Private emailAdressField As String
    
    Private firstNameField As String
    
    Private lastNameField As String
    
    Private streetField As String
    
    Private cityField As String
    
    Private provinceField As String
    
    Private zipCodeField As String
    
    Private phoneField As String
    
    Private levelField As Integer
    
    ''' <summary>
    ''' MailMe is a String rather than a Boolean, so no true/false parsing applies, and any text,
    ''' including an empty string, is kept exactly as given.
    ''' </summary>
    Private mailMeField As String
    
    Private userIPField As String
    
    ''' <summary>
    ''' LoginDate and LoginTime stay as strings. Nothing here parses them, so their format is
    ''' whatever the service supplies.
    ''' </summary>
    Private loginDateField As String
    
    Private loginTimeField As String
    
    ''' <summary>
    ''' The login count is only stored here. Nothing in this class increments it, so it holds
    ''' whatever the caller or the service last assigned.
    ''' </summary>
    Private numOfLoginsField As Integer
    
    Private countryFlagField As String
    
    ''' <summary>
    ''' Message is carried in the same record as the member data and is serialized in both
    ''' directions like every other field.
    ''' </summary>
    Private messageField As String
    
    Public Property ID() As Integer
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The getter hands back the password exactly as it was stored. No hashing, masking or trimming
    ''' happens at this layer.
    ''' </summary>
    Public Property Password() As String
        Get
            Return Me.passwordField
        End Get
        Set
            Me.passwordField = value
        End Set
    End Property
    
    ''' <summary>
    ''' By default the serializer uses the property name as the element name. Changing the spelling
    ''' of EmailAdress therefore changes the element it reads and writes, and the value would stop
    ''' binding.
    ''' </summary>
    Public Property EmailAdress() As String
        Get
            Return Me.emailAdressField
        End Get
        Set
            Me.emailAdressField = value
        End Set
    End Property
    
    Public Property FirstName() As String
        Get
            Return Me.firstNameField
        End Get
        Set
            Me.firstNameField = value
        End Set
    End Property
    
    Public Property LastName() As String
        Get
            Return Me.lastNameField
        End Get
        Set
            Me.lastNameField = value
        End Set
    End Property
    
    Public Property Street() As String
        Get
            Return Me.streetField
        End Get
        Set
            Me.streetField = value
        End Set
    End Property
    
    Public Property City() As String
        Get
            Return Me.cityField
        End Get
        Set
            Me.cityField = value
        End Set
    End Property
    
    Public Property Province() As String
        Get
            Return Me.provinceField
        End Get
        Set
            Me.provinceField = value
        End Set
    End Property
    
    Public Property ZipCode() As String
        Get
            Return Me.zipCodeField
        End Get
        Set
            Me.zipCodeField = value
        End Set
    End Property
    
    Public Property Phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Level accepts any Integer, including negative values, because no range is enforced here.
    ''' </summary>
    Public Property Level() As Integer
        Get
            Return Me.levelField
        End Get
        Set
            Me.levelField = value
        End Set
    End Property
    
    Public Property MailMe() As String
        Get
            Return Me.mailMeField
        End Get
        Set
            Me.mailMeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike the other properties, userIP starts with a lowercase letter. XML element names are
    ''' case-sensitive, so this casing is part of the wire format and must not be normalised.
    ''' </summary>
    Public Property userIP() As String
        Get
            Return Me.userIPField
        End Get
        Set
            Me.userIPField = value
        End Set
    End Property
    
    Public Property LoginDate() As String
        Get
            Return Me.loginDateField
        End Get
        Set
            Me.loginDateField = value
        End Set
    End Property
    
    Public Property LoginTime() As String
        Get
            Return Me.loginTimeField
        End Get
        Set
            Me.loginTimeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Because NumOfLogins is an Integer, a response that leaves out the element reads as 0 logins.
    ''' </summary>
    Public Property NumOfLogins() As Integer
        Get
            Return Me.numOfLoginsField
        End Get
        Set
            Me.numOfLoginsField = value
        End Set
    End Property
    
    Public Property CountryFlag() As String
        Get
            Return Me.countryFlagField
        End Get
        Set
            Me.countryFlagField = value
        End Set
    End Property
    
    Public Property Message() As String
        Get
            Return Me.messageField
        End Get
        Set
            Me.messageField = value
        End Set
    End Property
End Class
End Namespace
