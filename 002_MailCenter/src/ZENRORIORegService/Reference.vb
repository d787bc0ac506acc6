Imports System.ServiceModel

Namespace ZENRORIORegService
    
    ''' <summary>
    ''' Because IsWrapped is false, no extra wrapper element is added around Body, so the Body
    ''' object itself becomes the GetRegNumber element in the SOAP body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetRegNumberRequest
        
        ''' <summary>
        ''' The Name and Namespace given here set the XML element that the service reads as the
        ''' operation's input.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetRegNumber", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As GetRegNumberRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' GetRegNumber in the client does not use this constructor; it builds the request with the
        ''' parameterless one and then sets Body.
        ''' </summary>
        Public Sub New(ByVal Body As GetRegNumberRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetRegNumberRequestBody
        
        ''' <summary>
        ''' Order fixes the element sequence as key, then regnum, then uname. Because
        ''' EmitDefaultValue is false, a field left as Nothing is left out of the XML, not sent as a
        ''' nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public key As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public regnum As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public uname As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal key As String, ByVal regnum As String, ByVal uname As String)
            MyBase.New
            Me.key = key
            Me.regnum = regnum
            Me.uname = uname
        End Sub
    End Class
    
    ''' <summary>
    ''' This is unwrapped like the request, so the GetRegNumberResponse element in the reply body is
    ''' read straight into Body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetRegNumberResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetRegNumberResponse", [Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public Body As GetRegNumberResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetRegNumberResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetRegNumberResponseBody
        
        ''' <summary>
        ''' If the reply leaves this element out, the field keeps its default of Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetRegNumberResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetRegNumberResult As String)
            MyBase.New
            Me.GetRegNumberResult = GetRegNumberResult
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class MailCenterRegServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of ZENRORIORegService.MailCenterRegServiceSoap)
        Implements ZENRORIORegService.MailCenterRegServiceSoap
        
        ''' <summary>
        ''' The base ClientBase constructor takes the endpoint and binding for this contract from
        ''' the application configuration.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function ZENRORIORegService_MailCenterRegServiceSoap_GetRegNumber(ByVal request As ZENRORIORegService.GetRegNumberRequest) As ZENRORIORegService.GetRegNumberResponse Implements ZENRORIORegService.MailCenterRegServiceSoap.GetRegNumber
            Return WithoutSyncContext(Function() Me.Channel.GetRegNumber(request))
        End Function
        
        ''' <summary>
        ''' This is a convenience overload: it packs the three strings into a request message and
        ''' unpacks the single result string.
        ''' </summary>
        Public Function GetRegNumber(ByVal key As String, ByVal regnum As String, ByVal uname As String) As String
            Dim inValue As ZENRORIORegService.GetRegNumberRequest = New ZENRORIORegService.GetRegNumberRequest()
            inValue.Body = New ZENRORIORegService.GetRegNumberRequestBody()
            inValue.Body.key = key
            inValue.Body.regnum = regnum
            inValue.Body.uname = uname
            ' The cast to the interface is what makes this call go through the message-level
            ' method above, not back into this string overload.
            Dim retVal As ZENRORIORegService.GetRegNumberResponse = CType(Me,ZENRORIORegService.MailCenterRegServiceSoap).GetRegNumber(inValue)
            ' The result is Nothing when the service omits GetRegNumberResult.
            Return retVal.Body.GetRegNumberResult
        End Function
    End Class
End Namespace
