' Acts as a SOAP client for a member-account web service. Its operations fetch a member record,
' update or add one, check whether a user name or email exists, validate a login, count logins and
' change a password. Each operation has a blocking method and a pair of Async overloads. The
' blocking method calls Invoke and casts the first result. The Async overloads lazily create a
' cached callback and call InvokeAsync. That callback raises the operation's public Completed
' event. The constructor takes the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share one flag, which decides whether default credentials that
' were switched on for a local endpoint get switched off when the endpoint moves.
Option Strict On
Option Explicit On


Namespace ZALTEREX_User
    
    ''' <summary>
    ''' The binding name and namespace here, together with each method's SoapDocumentMethod
    ''' attribute, determine the SOAP action and the element namespaces of every request and
    ''' response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="McMembersSoap", [Namespace]:="http://bradetro.ixleza.net/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class McMembers
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' These completion callbacks are cached, one per operation. Each is created on the first
        ''' Async call for its operation and reused by every later call.
        ''' </summary>
        Private GetMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddNewMemberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UserExistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EmailExistOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginValidateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private LoginCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private changepasswordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is false only when the constructor itself enabled default credentials for a
        ''' local endpoint. It becomes true once a caller sets UseDefaultCredentials, or when the
        ''' constructor's endpoint is not local.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint is assigned through the shadowed Url setter, so the credential rule
            ' there already applies to this first assignment.
            Me.Url = My.MySettings.Default.MailCenter_ZALTEREX_User_mcmembers
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets the flag to true. The next
                ' line must run after it to mark the credentials as automatic rather than
                ' caller-chosen.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With a non-local starting endpoint, the flag is true from the start. Later Url
                ' changes then never alter the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Default credentials are dropped only when three things hold: the current endpoint is
        ''' local, the constructor enabled them automatically, and the new endpoint is not local.
        ''' For example, moving from localhost on port 8080 to a remote host turns them off. The
        ''' same move after a caller has set UseDefaultCredentials leaves them unchanged.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the flag stays false and the
                    ' setting is not treated as the caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any explicit assignment, even of the current value, marks the credentials as
                ' caller-chosen, so Url changes stop touching them.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised by the matching On...OperationCompleted handler once
        ''' InvokeAsync finishes. The handler runs through the synchronization context captured when
        ''' the call started.
        ''' </summary>
        Public Event GetMemberCompleted As GetMemberCompletedEventHandler
        
        Public Event UpdateMemberCompleted As UpdateMemberCompletedEventHandler
        
        Public Event AddNewMemberCompleted As AddNewMemberCompletedEventHandler
        
        Public Event UserExistCompleted As UserExistCompletedEventHandler
        
        Public Event EmailExistCompleted As EmailExistCompletedEventHandler
        
        Public Event LoginValidateCompleted As LoginValidateCompletedEventHandler
        
        Public Event LoginCountCompleted As LoginCountCompletedEventHandler
        
        Public Event changepasswordCompleted As changepasswordCompletedEventHandler
        
        ''' <summary>
        ''' The blocking call serializes the argument array under this method's parameter names and
        ''' waits for the response. It returns the response's first element. A SOAP fault from the
        ''' service surfaces as an exception from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/GetMember", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMember(ByVal uname As String) As ZENRORIO_Member
            ' The string passed to Invoke must equal this method's name, because Invoke finds the
            ' SOAP metadata through the attribute on the method of that name.
            Dim results() As Object = Me.Invoke("GetMember", New Object() {uname})
            Return CType(results(0),ZENRORIO_Member)
        End Function
        
        Public Overloads Sub GetMemberAsync(ByVal uname As String)
            ' Passing Nothing as userState means the completion args carry no caller state to tell
            ' this call apart from others.
            Me.GetMemberAsync(uname, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back in the completion args. It is also the key that
        ''' CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub GetMemberAsync(ByVal uname As String, ByVal userState As Object)
            ' The delegate is built once and reused, so each call to this operation hands
            ' InvokeAsync the same callback.
            If (Me.GetMemberOperationCompleted Is Nothing) Then
                Me.GetMemberOperationCompleted = AddressOf Me.OnGetMemberOperationCompleted
            End If
            Me.InvokeAsync("GetMember", New Object() {uname}, Me.GetMemberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMemberOperationCompleted(ByVal arg As Object)
            ' GetMemberCompletedEvent is the backing field of the event. When it is Nothing, no
            ' handler is attached and the args are never built.
            If (Not (Me.GetMemberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancellation flag and caller state are copied unchanged from
                ' the library's completion args into the operation's own args type.
                RaiseEvent GetMemberCompleted(Me, New GetMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends the member object as the single body element. It returns whatever string the
        ''' service replies with.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/UpdateMember", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateMember(ByVal MCUser As ZENRORIO_Member) As String
            Dim results() As Object = Me.Invoke("UpdateMember", New Object() {MCUser})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UpdateMemberAsync(ByVal MCUser As ZENRORIO_Member)
            Me.UpdateMemberAsync(MCUser, Nothing)
        End Sub
        
        Public Overloads Sub UpdateMemberAsync(ByVal MCUser As ZENRORIO_Member, ByVal userState As Object)
            If (Me.UpdateMemberOperationCompleted Is Nothing) Then
                Me.UpdateMemberOperationCompleted = AddressOf Me.OnUpdateMemberOperationCompleted
            End If
            ' Like every Async method here, this returns at once. The outcome arrives only through
            ' UpdateMemberCompleted.
            Me.InvokeAsync("UpdateMember", New Object() {MCUser}, Me.UpdateMemberOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMemberOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateMemberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateMemberCompleted(Me, New UpdateMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The call is the same as UpdateMember apart from the SOAP action. It too returns the
        ''' service's reply string unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/AddNewMember", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNewMember(ByVal MCUser As ZENRORIO_Member) As String
            Dim results() As Object = Me.Invoke("AddNewMember", New Object() {MCUser})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AddNewMemberAsync(ByVal MCUser As ZENRORIO_Member)
            Me.AddNewMemberAsync(MCUser, Nothing)
        End Sub
        
        Public Overloads Sub AddNewMemberAsync(ByVal MCUser As ZENRORIO_Member, ByVal userState As Object)
            If (Me.AddNewMemberOperationCompleted Is Nothing) Then
                Me.AddNewMemberOperationCompleted = AddressOf Me.OnAddNewMemberOperationCompleted
            End If
            Me.InvokeAsync("AddNewMember", New Object() {MCUser}, Me.AddNewMemberOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddNewMemberOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddNewMemberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddNewMemberCompleted(Me, New AddNewMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns the service's boolean answer for the given user name. The cast expects the
        ''' first result to already be a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/UserExist", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserExist(ByVal uname As String) As Boolean
            Dim results() As Object = Me.Invoke("UserExist", New Object() {uname})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub UserExistAsync(ByVal uname As String)
            Me.UserExistAsync(uname, Nothing)
        End Sub
        
        Public Overloads Sub UserExistAsync(ByVal uname As String, ByVal userState As Object)
            If (Me.UserExistOperationCompleted Is Nothing) Then
                Me.UserExistOperationCompleted = AddressOf Me.OnUserExistOperationCompleted
            End If
            Me.InvokeAsync("UserExist", New Object() {uname}, Me.UserExistOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserExistOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserExistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserExistCompleted(Me, New UserExistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The email address is sent as the only parameter, under the name emailadd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/EmailExist", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EmailExist(ByVal emailadd As String) As Boolean
            Dim results() As Object = Me.Invoke("EmailExist", New Object() {emailadd})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub EmailExistAsync(ByVal emailadd As String)
            Me.EmailExistAsync(emailadd, Nothing)
        End Sub
        
        Public Overloads Sub EmailExistAsync(ByVal emailadd As String, ByVal userState As Object)
            If (Me.EmailExistOperationCompleted Is Nothing) Then
                Me.EmailExistOperationCompleted = AddressOf Me.OnEmailExistOperationCompleted
            End If
            Me.InvokeAsync("EmailExist", New Object() {emailadd}, Me.EmailExistOperationCompleted, userState)
        End Sub
        
        Private Sub OnEmailExistOperationCompleted(ByVal arg As Object)
            If (Not (Me.EmailExistCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EmailExistCompleted(Me, New EmailExistCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The user name and password travel as two elements of the SOAP body, in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/LoginValidate", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginValidate(ByVal uname As String, ByVal upass As String) As Boolean
            ' The order in the argument array must match the method's parameter order, because
            ' Invoke pairs values with parameters by position.
            Dim results() As Object = Me.Invoke("LoginValidate", New Object() {uname, upass})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub LoginValidateAsync(ByVal uname As String, ByVal upass As String)
            Me.LoginValidateAsync(uname, upass, Nothing)
        End Sub
        
        Public Overloads Sub LoginValidateAsync(ByVal uname As String, ByVal upass As String, ByVal userState As Object)
            If (Me.LoginValidateOperationCompleted Is Nothing) Then
                Me.LoginValidateOperationCompleted = AddressOf Me.OnLoginValidateOperationCompleted
            End If
            Me.InvokeAsync("LoginValidate", New Object() {uname, upass}, Me.LoginValidateOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginValidateOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginValidateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginValidateCompleted(Me, New LoginValidateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first result is cast to Integer, so the service's count is returned as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/LoginCount", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginCount(ByVal uname As String) As Integer
            Dim results() As Object = Me.Invoke("LoginCount", New Object() {uname})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub LoginCountAsync(ByVal uname As String)
            Me.LoginCountAsync(uname, Nothing)
        End Sub
        
        Public Overloads Sub LoginCountAsync(ByVal uname As String, ByVal userState As Object)
            If (Me.LoginCountOperationCompleted Is Nothing) Then
                Me.LoginCountOperationCompleted = AddressOf Me.OnLoginCountOperationCompleted
            End If
            Me.InvokeAsync("LoginCount", New Object() {uname}, Me.LoginCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginCountCompleted(Me, New LoginCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This sends the user name, current password and new password in that order, and returns
        ''' the service's boolean result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://bradetro.ixleza.net/changepassword", RequestNamespace:="http://bradetro.ixleza.net/", ResponseNamespace:="http://bradetro.ixleza.net/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function changepassword(ByVal uname As String, ByVal cpass As String, ByVal npass As String) As Boolean
            Dim results() As Object = Me.Invoke("changepassword", New Object() {uname, cpass, npass})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub changepasswordAsync(ByVal uname As String, ByVal cpass As String, ByVal npass As String)
            Me.changepasswordAsync(uname, cpass, npass, Nothing)
        End Sub
        
        Public Overloads Sub changepasswordAsync(ByVal uname As String, ByVal cpass As String, ByVal npass As String, ByVal userState As Object)
            If (Me.changepasswordOperationCompleted Is Nothing) Then
                Me.changepasswordOperationCompleted = AddressOf Me.OnchangepasswordOperationCompleted
            End If
            ' The array order here must stay identical to the blocking method's, or the values
            ' would be sent under the wrong element names.
            Me.InvokeAsync("changepassword", New Object() {uname, cpass, npass}, Me.changepasswordOperationCompleted, userState)
        End Sub
        
        Private Sub OnchangepasswordOperationCompleted(ByVal arg As Object)
            If (Not (Me.changepasswordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent changepasswordCompleted(Me, New changepasswordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This forwards to the base class. The pending call registered with this userState ends,
        ''' and its Completed event reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' This returns true only for host localhost, in any letter case, on a port of 1024 or
        ''' above. Localhost on port 8080 gives true, localhost on the default HTTP port 80 gives
        ''' false, and any other host gives false. A string that System.Uri cannot parse as an
        ''' absolute URI throws instead of returning false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
