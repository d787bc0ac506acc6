' Client for a remote SOAP service that sends and receives mail-status, unsubscribe and image-list
' data. Each remote operation has a blocking method that calls Invoke and casts the first element
' of the reply array. It also has a pair of Async overloads that start InvokeAsync and later raise
' a typed Completed event. The constructor reads the endpoint from application settings. Url and
' UseDefaultCredentials are shadowed so that default credentials, switched on for a local
' endpoint, are switched off again when the endpoint moves elsewhere, unless the caller chose
' credentials explicitly. The event-args classes at the end keep the raw reply array and rethrow
' the call's error or cancellation when Result is read.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MailCenterHost
    
    ''' <summary>
    ''' Invoke pairs the values in the argument array with the parameters of the attributed method
    ''' of the same name, by position. Each array below must therefore list its arguments in the
    ''' same order as that method's signature.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="mcImageHostSoap", [Namespace]:="http://dralariamailcenter.com/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class mcImageHost
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for CreateMCHostAsync. It stays Nothing until the first async call,
        ''' then is reused. The other OperationCompleted fields below follow the same pattern for
        ''' their own operations.
        ''' </summary>
        Private CreateMCHostOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LogMailStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLogStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMailStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnSubscribeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImagesListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GuestImagesListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TryMCHostOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while default credentials were switched on by the constructor for a local
        ''' endpoint and the caller has not touched them. Only in that state may the Url setter turn
        ''' them off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.MailCenter_MailCenterHost_mcImageHost
            ' A local endpoint (host localhost, port 1024 or higher) gets default credentials, and
            ' the flag stays False so a later move away can undo them. Any other endpoint sets the
            ' flag True, so the Url setter never changes credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides: this logic runs only when the proxy is reached through an
        ''' mcImageHost-typed reference. A reference typed as the base class sets the base URL
        ''' directly and skips the credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: the proxy was built for a localhost URL on port 8080, and credentials
                ' were never set by the caller; it is then pointed at a remote host. All three
                ' tests pass, so default credentials are dropped. Local to local, or any move
                ' after the caller set UseDefaultCredentials, leaves credentials unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the test, because the condition reads the old URL from
                ' MyBase.Url. Assigning first would compare the new URL with itself.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even of the current value, counts as explicit. From then on the
                ' Url setter no longer changes credentials for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when the matching Async call finishes, and only if a handler is attached. Each of
        ''' the other Completed events follows the same rule for its own operation.
        ''' </summary>
        Public Event CreateMCHostCompleted As CreateMCHostCompletedEventHandler
        
        Public Event LogMailStatusCompleted As LogMailStatusCompletedEventHandler
        
        Public Event GetLogStatusCompleted As GetLogStatusCompletedEventHandler
        
        Public Event GetMailStatusCompleted As GetMailStatusCompletedEventHandler
        
        Public Event GetUnSubscribeCompleted As GetUnSubscribeCompletedEventHandler
        
        Public Event ImagesListCompleted As ImagesListCompletedEventHandler
        
        Public Event GuestImagesListCompleted As GuestImagesListCompletedEventHandler
        
        Public Event TryMCHostCompleted As TryMCHostCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/CreateMCHost", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateMCHost(ByVal MCuName As String, ByVal RegType As String) As String
            Dim results() As Object = Me.Invoke("CreateMCHost", New Object() {MCuName, RegType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state. Handlers of calls started through this overload therefore
        ''' cannot tell those calls apart by UserState.
        ''' </summary>
        Public Overloads Sub CreateMCHostAsync(ByVal MCuName As String, ByVal RegType As String)
            Me.CreateMCHostAsync(MCuName, RegType, Nothing)
        End Sub
        
        Public Overloads Sub CreateMCHostAsync(ByVal MCuName As String, ByVal RegType As String, ByVal userState As Object)
            ' The delegate is created on first use and cached in the field, so later calls pass
            ' the same delegate instead of building a new one.
            If (Me.CreateMCHostOperationCompleted Is Nothing) Then
                Me.CreateMCHostOperationCompleted = AddressOf Me.OnCreateMCHostOperationCompleted
            End If
            ' Returns at once. The delegate runs later with an InvokeCompletedEventArgs, and
            ' userState comes back unchanged, so callers can match each reply to its request.
            Me.InvokeAsync("CreateMCHost", New Object() {MCuName, RegType}, Me.CreateMCHostOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateMCHostOperationCompleted(ByVal arg As Object)
            ' CreateMCHostCompletedEvent is the backing field that Visual Basic declares for the
            ' event. If no handler is attached, the reply, error or cancellation of this call is
            ' discarded without building event args.
            If (Not (Me.CreateMCHostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed on unchecked. A failure only surfaces
                ' when a handler reads Result on the event args.
                RaiseEvent CreateMCHostCompleted(Me, New CreateMCHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/LogMailStatus", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogMailStatus(ByVal mailid As String, ByVal MailCount As Integer, ByVal evnt As String) As String
            Dim results() As Object = Me.Invoke("LogMailStatus", New Object() {mailid, MailCount, evnt})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same pattern as CreateMCHostAsync: no state, lazy delegate, and an event raised only
        ''' when a handler is attached.
        ''' </summary>
        Public Overloads Sub LogMailStatusAsync(ByVal mailid As String, ByVal MailCount As Integer, ByVal evnt As String)
            Me.LogMailStatusAsync(mailid, MailCount, evnt, Nothing)
        End Sub
        
        Public Overloads Sub LogMailStatusAsync(ByVal mailid As String, ByVal MailCount As Integer, ByVal evnt As String, ByVal userState As Object)
            If (Me.LogMailStatusOperationCompleted Is Nothing) Then
                Me.LogMailStatusOperationCompleted = AddressOf Me.OnLogMailStatusOperationCompleted
            End If
            Me.InvokeAsync("LogMailStatus", New Object() {mailid, MailCount, evnt}, Me.LogMailStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogMailStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.LogMailStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LogMailStatusCompleted(Me, New LogMailStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/GetLogStatus", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLogStatus(ByVal username As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetLogStatus", New Object() {username})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetLogStatusAsync(ByVal username As String)
            Me.GetLogStatusAsync(username, Nothing)
        End Sub
        
        Public Overloads Sub GetLogStatusAsync(ByVal username As String, ByVal userState As Object)
            If (Me.GetLogStatusOperationCompleted Is Nothing) Then
                Me.GetLogStatusOperationCompleted = AddressOf Me.OnGetLogStatusOperationCompleted
            End If
            Me.InvokeAsync("GetLogStatus", New Object() {username}, Me.GetLogStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLogStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLogStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLogStatusCompleted(Me, New GetLogStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/GetMailStatus", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMailStatus(ByVal username As String, ByVal mailID As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetMailStatus", New Object() {username, mailID})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetMailStatusAsync(ByVal username As String, ByVal mailID As String)
            Me.GetMailStatusAsync(username, mailID, Nothing)
        End Sub
        
        Public Overloads Sub GetMailStatusAsync(ByVal username As String, ByVal mailID As String, ByVal userState As Object)
            If (Me.GetMailStatusOperationCompleted Is Nothing) Then
                Me.GetMailStatusOperationCompleted = AddressOf Me.OnGetMailStatusOperationCompleted
            End If
            Me.InvokeAsync("GetMailStatus", New Object() {username, mailID}, Me.GetMailStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMailStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMailStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMailStatusCompleted(Me, New GetMailStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/GetUnSubscribe", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnSubscribe(ByVal username As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GetUnSubscribe", New Object() {username})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetUnSubscribeAsync(ByVal username As String)
            Me.GetUnSubscribeAsync(username, Nothing)
        End Sub
        
        Public Overloads Sub GetUnSubscribeAsync(ByVal username As String, ByVal userState As Object)
            If (Me.GetUnSubscribeOperationCompleted Is Nothing) Then
                Me.GetUnSubscribeOperationCompleted = AddressOf Me.OnGetUnSubscribeOperationCompleted
            End If
            Me.InvokeAsync("GetUnSubscribe", New Object() {username}, Me.GetUnSubscribeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnSubscribeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnSubscribeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUnSubscribeCompleted(Me, New GetUnSubscribeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/ImagesList", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImagesList(ByVal folder As String, ByVal name As String, ByVal type As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("ImagesList", New Object() {folder, name, type})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub ImagesListAsync(ByVal folder As String, ByVal name As String, ByVal type As String)
            Me.ImagesListAsync(folder, name, type, Nothing)
        End Sub
        
        Public Overloads Sub ImagesListAsync(ByVal folder As String, ByVal name As String, ByVal type As String, ByVal userState As Object)
            If (Me.ImagesListOperationCompleted Is Nothing) Then
                Me.ImagesListOperationCompleted = AddressOf Me.OnImagesListOperationCompleted
            End If
            Me.InvokeAsync("ImagesList", New Object() {folder, name, type}, Me.ImagesListOperationCompleted, userState)
        End Sub
        
        Private Sub OnImagesListOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImagesListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImagesListCompleted(Me, New ImagesListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/GuestImagesList", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GuestImagesList(ByVal folder As String, ByVal name As String) As System.Data.DataTable
            Dim results() As Object = Me.Invoke("GuestImagesList", New Object() {folder, name})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GuestImagesListAsync(ByVal folder As String, ByVal name As String)
            Me.GuestImagesListAsync(folder, name, Nothing)
        End Sub
        
        Public Overloads Sub GuestImagesListAsync(ByVal folder As String, ByVal name As String, ByVal userState As Object)
            If (Me.GuestImagesListOperationCompleted Is Nothing) Then
                Me.GuestImagesListOperationCompleted = AddressOf Me.OnGuestImagesListOperationCompleted
            End If
            Me.InvokeAsync("GuestImagesList", New Object() {folder, name}, Me.GuestImagesListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGuestImagesListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GuestImagesListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GuestImagesListCompleted(Me, New GuestImagesListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dralariamailcenter.com/TryMCHost", RequestNamespace:="http://dralariamailcenter.com/", ResponseNamespace:="http://dralariamailcenter.com/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TryMCHost() As String
            ' New Object(-1) {} is a zero-length array, because a Visual Basic array bound is the
            ' upper index. This matches the parameterless remote operation.
            Dim results() As Object = Me.Invoke("TryMCHost", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TryMCHostAsync()
            Me.TryMCHostAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends no arguments. Only userState travels through to TryMCHostCompleted.
        ''' </summary>
        Public Overloads Sub TryMCHostAsync(ByVal userState As Object)
            If (Me.TryMCHostOperationCompleted Is Nothing) Then
                Me.TryMCHostOperationCompleted = AddressOf Me.OnTryMCHostOperationCompleted
            End If
            Me.InvokeAsync("TryMCHost", New Object(-1) {}, Me.TryMCHostOperationCompleted, userState)
        End Sub
        
        Private Sub OnTryMCHostOperationCompleted(ByVal arg As Object)
            If (Not (Me.TryMCHostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TryMCHostCompleted(Me, New TryMCHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancellation is keyed by the userState given when the call started. Only calls started
        ''' with a distinct state object can be cancelled one by one. A cancelled call still raises
        ''' its event with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' Nothing returns False before parsing. Otherwise the Uri constructor runs, and it
            ' throws UriFormatException for a relative or malformed string.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of CreateMCHostAsync to handlers. The other CompletedEventArgs classes
    ''' here differ only in the type that Result casts to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateMCHostCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array exactly as received from InvokeCompletedEventArgs. It may be
        ''' Nothing when the call failed or was cancelled.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend: only code in this assembly, the completion callbacks above, creates these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the array is read: a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Result
                ' is therefore read only from completed calls.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogMailStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLogStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same checks as the other Result properties. The first reply element is returned as a
        ''' DataTable, or Nothing if absent.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMailStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the first reply element as a DataTable, after the same failure and cancellation
        ''' check.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataTable)
            End Get
        End Property
    End Class
    
End Namespace
