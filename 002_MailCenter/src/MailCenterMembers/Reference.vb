Namespace MailCenterMembers
    
    ''' <summary>
    ''' Data contract for the result part of the EmailExist reply. EmailExistResponse.Body holds one
    ''' instance, and EmailExist(emailadd) further down reads its single field. DebuggerStepThrough
    ''' makes the debugger step over these constructors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class EmailExistResponseBody
        
        ''' <summary>
        ''' The reply field is always deserialized into a Boolean. A missing element gives False,
        ''' not an error.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public EmailExistResult As Boolean
        
        ''' <summary>
        ''' Leaves EmailExistResult at False until something assigns it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a body with a known result directly, without going through the serializer.
        ''' </summary>
        Public Sub New(ByVal EmailExistResult As Boolean)
            MyBase.New
            Me.EmailExistResult = EmailExistResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for the GetMember call. GetMember(uname) in the client builds one, fills
    ''' Body and passes it to the McMembersSoap implementation, which forwards it to the channel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetMemberRequest
        
        ''' <summary>
        ''' Because the contract is unwrapped, the element named GetMember becomes the top element
        ''' of the SOAP body, and the GetMemberRequestBody fields are written as its children.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMember", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As GetMemberRequestBody
        
        ''' <summary>
        ''' Body is Nothing after this constructor. The client's convenience method assigns it on
        ''' the very next line after construction.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetMemberRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the single user-name argument of GetMember as a data contract in the service
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class GetMemberRequestBody
        
        ''' <summary>
        ''' A uname of Nothing writes no uname element, so the service receives a GetMember element
        ''' with no children. An empty string still produces an empty uname element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public uname As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal uname As String)
            MyBase.New
            Me.uname = uname
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract the channel returns for GetMember. Its Body is filled from the reply's
    ''' GetMemberResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class GetMemberResponse
        
        ''' <summary>
        ''' The reply's body element must carry this name and namespace to bind. If it does not,
        ''' Body remains Nothing, and GetMember(uname) then reads through that Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetMemberResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As GetMemberResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As GetMemberResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the member object the service returns for a user name, typed as
    ''' ZALTEREX_User.ZENRORIO_Member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class GetMemberResponseBody
        
        ''' <summary>
        ''' When writing, a Nothing result is left out. When reading, an absent element leaves the
        ''' field Nothing, and GetMember(uname) hands that Nothing straight back.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetMemberResult As ZALTEREX_User.ZENRORIO_Member
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetMemberResult As ZALTEREX_User.ZENRORIO_Member)
            MyBase.New
            Me.GetMemberResult = GetMemberResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for UpdateMember. UpdateMember(MCUser) creates it and sends it through the
    ''' interface method of the client.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateMemberRequest
        
        ''' <summary>
        ''' Unwrapped, so the UpdateMember element in the service namespace is the body's top
        ''' element and the serialized MCUser sits inside it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMember", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As UpdateMemberRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateMemberRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Sends the whole ZALTEREX_User.ZENRORIO_Member object as one data member. That type must
    ''' itself be serializable by the data contract serializer, or the call fails before anything is
    ''' sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class UpdateMemberRequestBody
        
        ''' <summary>
        ''' A Nothing MCUser is omitted rather than sent as nil, leaving an UpdateMember element
        ''' with no MCUser child.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MCUser As ZALTEREX_User.ZENRORIO_Member
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MCUser As ZALTEREX_User.ZENRORIO_Member)
            MyBase.New
            Me.MCUser = MCUser
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract returned by the channel for UpdateMember. Its Body is bound from the
    ''' UpdateMemberResponse element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateMemberResponse
        
        ''' <summary>
        ''' A reply whose body element has a different name or namespace leaves Body as Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateMemberResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As UpdateMemberResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UpdateMemberResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the string the service returns from UpdateMember.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class UpdateMemberResponseBody
        
        ''' <summary>
        ''' If the reply has no UpdateMemberResult element, the field stays Nothing, and
        ''' UpdateMember returns that Nothing to its caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateMemberResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateMemberResult As String)
            MyBase.New
            Me.UpdateMemberResult = UpdateMemberResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for AddNewMember. It has the same shape as the UpdateMember request and
    ''' differs only in the operation element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AddNewMemberRequest
        
        ''' <summary>
        ''' The element name AddNewMember is what separates this message from UpdateMember on the
        ''' wire, because both bodies carry the same MCUser member.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AddNewMember", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As AddNewMemberRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As AddNewMemberRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the new member object for AddNewMember as a single data member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class AddNewMemberRequestBody
        
        ''' <summary>
        ''' Nothing is omitted from the message. A populated object is serialized with its own data
        ''' contract inside the AddNewMember element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public MCUser As ZALTEREX_User.ZENRORIO_Member
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MCUser As ZALTEREX_User.ZENRORIO_Member)
            MyBase.New
            Me.MCUser = MCUser
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract returned by the channel for AddNewMember.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class AddNewMemberResponse
        
        ''' <summary>
        ''' Binding depends on the reply element being named AddNewMemberResponse in the service
        ''' namespace. Otherwise Body stays Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="AddNewMemberResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As AddNewMemberResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As AddNewMemberResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the string result of AddNewMember.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class AddNewMemberResponseBody
        
        ''' <summary>
        ''' An absent element leaves the field Nothing, which AddNewMember(MCUser) passes back
        ''' unchanged.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public AddNewMemberResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal AddNewMemberResult As String)
            MyBase.New
            Me.AddNewMemberResult = AddNewMemberResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for UserExist. UserExist(uname) in the client fills and sends it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UserExistRequest
        
        ''' <summary>
        ''' The UserExist element becomes the top of the SOAP body, with uname as its only possible
        ''' child.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UserExist", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As UserExistRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UserExistRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the user name to check for existence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class UserExistRequestBody
        
        ''' <summary>
        ''' Nothing produces a UserExist element without a uname child. An empty string sends an
        ''' empty uname element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public uname As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal uname As String)
            MyBase.New
            Me.uname = uname
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract returned by the channel for UserExist.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UserExistResponse
        
        ''' <summary>
        ''' A mismatched reply element name or namespace leaves Body as Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UserExistResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As UserExistResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As UserExistResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the Boolean answer of UserExist.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class UserExistResponseBody
        
        ''' <summary>
        ''' Without EmitDefaultValue false, a False value is still written as an element when this
        ''' type is serialized. On read, an absent element leaves False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public UserExistResult As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UserExistResult As Boolean)
            MyBase.New
            Me.UserExistResult = UserExistResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for EmailExist. EmailExist(emailadd) in the client builds and sends it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class EmailExistRequest
        
        ''' <summary>
        ''' The EmailExist element is the body's top element, and emailadd is written inside it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EmailExist", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As EmailExistRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As EmailExistRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the address to check, in the emailadd member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class EmailExistRequestBody
        
        ''' <summary>
        ''' An emailadd of Nothing is dropped from the message entirely. An empty string is still
        ''' sent as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public emailadd As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal emailadd As String)
            MyBase.New
            Me.emailadd = emailadd
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract returned by the channel for EmailExist.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class EmailExistResponse
        
        ''' <summary>
        ''' Body binds only when the reply element is EmailExistResponse in the service namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="EmailExistResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As EmailExistResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As EmailExistResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' With IsWrapped set to false, no operation wrapper element is added around the body. The Body
    ''' member's Name and Namespace alone become the outgoing XML element, so they must match what
    ''' the service expects for this operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginValidateRequest
        
        ''' <summary>
        ''' Renaming "LoginValidate" or changing this namespace yields a message the service cannot
        ''' map to its operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginValidate", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As LoginValidateRequestBody
        
        ''' <summary>
        ''' Body is Nothing after this constructor. LoginValidate(uname, upass) assigns it right
        ''' after creating the request.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As LoginValidateRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' The DataContract namespace must equal the service's namespace for every body type. A
    ''' mismatch makes the serializer skip the members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class LoginValidateRequestBody
        
        ''' <summary>
        ''' With EmitDefaultValue false, a uname of Nothing is left out of the XML entirely instead
        ''' of being sent as nil. An empty string is not the default value, so it is still sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public uname As String
        
        ''' <summary>
        ''' Order fixes element sequence on the wire: uname is written first, then upass. The
        ''' service reads them in that order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public upass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The values are stored as uname then upass. Both are strings, so a positional call with
        ''' the two swapped still compiles.
        ''' </summary>
        Public Sub New(ByVal uname As String, ByVal upass As String)
            MyBase.New
            Me.uname = uname
            Me.upass = upass
        End Sub
    End Class
    
    ''' <summary>
    ''' The response follows the same unwrapped rule. The body element must be named
    ''' "LoginValidateResponse" in this namespace or Body stays Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginValidateResponse
        
        ''' <summary>
        ''' A reply element with another name leaves Body Nothing, and LoginValidate(uname, upass)
        ''' reads through it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginValidateResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As LoginValidateResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As LoginValidateResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the Boolean outcome of LoginValidate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class LoginValidateResponseBody
        
        ''' <summary>
        ''' The Boolean result has no EmitDefaultValue setting and is not marked required. If the
        ''' element is absent from the reply, the field keeps its default of False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public LoginValidateResult As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal LoginValidateResult As Boolean)
            MyBase.New
            Me.LoginValidateResult = LoginValidateResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for LoginCount. LoginCount(uname) in the client fills and sends it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginCountRequest
        
        ''' <summary>
        ''' Unwrapped, so LoginCount is the top body element and uname is its only possible child.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginCount", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As LoginCountRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As LoginCountRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the user name whose count is requested.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class LoginCountRequestBody
        
        ''' <summary>
        ''' A Nothing uname is omitted, leaving an empty LoginCount element. An empty string is sent
        ''' as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public uname As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal uname As String)
            MyBase.New
            Me.uname = uname
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract returned by the channel for LoginCount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class LoginCountResponse
        
        ''' <summary>
        ''' Binding requires the LoginCountResponse element in the service namespace. Otherwise Body
        ''' stays Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="LoginCountResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As LoginCountResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As LoginCountResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the Integer result of LoginCount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class LoginCountResponseBody
        
        ''' <summary>
        ''' If the reply omits the element, the count keeps the Integer default of 0. A missing
        ''' value therefore looks the same as a count of zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public LoginCountResult As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal LoginCountResult As Integer)
            MyBase.New
            Me.LoginCountResult = LoginCountResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract for changepassword. The element names are lower case and must keep exactly
    ''' this casing, because XML names are case sensitive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class changepasswordRequest
        
        ''' <summary>
        ''' The changepassword element is the top body element, and the three string members are
        ''' written inside it in their Order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="changepassword", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As changepasswordRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As changepasswordRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries the user name and the two password strings for changepassword.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class changepasswordRequestBody
        
        ''' <summary>
        ''' uname, cpass and npass are written in Order 0, 1 and 2. Each one is dropped from the
        ''' message when it is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public uname As String
        
        ''' <summary>
        ''' Order 1 places cpass after uname and before npass. For example, ("user1", "a", "b") is
        ''' written as uname user1, cpass a, npass b.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public cpass As String
        
        ''' <summary>
        ''' Order 2 makes npass the last child element. When it is Nothing, only uname and cpass are
        ''' sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public npass As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters are assigned in the same order as the members' Order values, so the
        ''' constructor's argument order matches the wire order.
        ''' </summary>
        Public Sub New(ByVal uname As String, ByVal cpass As String, ByVal npass As String)
            MyBase.New
            Me.uname = uname
            Me.cpass = cpass
            Me.npass = npass
        End Sub
    End Class
    
    ''' <summary>
    ''' Message contract returned by the channel for changepassword.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class changepasswordResponse
        
        ''' <summary>
        ''' The reply element must be changepasswordResponse with this exact casing, or Body stays
        ''' Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="changepasswordResponse", [Namespace]:="http://memberservice.example/", Order:=0)>  _
        Public Body As changepasswordResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As changepasswordResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds the Boolean outcome of changepassword.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://memberservice.example/")>  _
    Public Class changepasswordResponseBody
        
        ''' <summary>
        ''' An absent element leaves False, which reads the same as a refused change.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=0)>  _
        Public changepasswordResult As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal changepasswordResult As Boolean)
            MyBase.New
            Me.changepasswordResult = changepasswordResult
        End Sub
    End Class
    
    ''' <summary>
    ''' This is a typed proxy over ClientBase. Each operation comes as two members. One takes the
    ''' full message contract and implements McMembersSoap. The other takes plain values, builds the
    ''' message and unwraps the result.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class McMembersSoapClient
        Inherits System.ServiceModel.ClientBase(Of MailCenterMembers.McMembersSoap)
        Implements MailCenterMembers.McMembersSoap
        
        ''' <summary>
        ''' The parameterless form reads the endpoint for McMembersSoap from the application
        ''' configuration. It fails if the configuration does not define exactly one such endpoint.
        ''' </summary>
        Public Sub New()
            ' Reads the single endpoint configured for McMembersSoap, as the summary above states.
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            ' The name must match an endpoint entry for this contract in configuration, or
            ' construction throws.
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' remoteAddress replaces the address from the named configuration entry, while binding and
        ''' behaviors still come from that entry.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            ' The string is turned into an endpoint address that overrides the configured one.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' Same as the string overload, but takes a ready EndpointAddress, which can also carry
            ' identity and headers.
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' This form needs no configuration file. The caller supplies both the binding and the
        ''' address.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            ' No endpoint settings are read from configuration here, so timeouts, security and
            ' message sizes come only from the supplied binding.
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Hidden from IntelliSense by EditorBrowsable Advanced. It forwards the whole message
        ''' contract unchanged to the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MailCenterMembers_McMembersSoap_GetMember(ByVal request As MailCenterMembers.GetMemberRequest) As MailCenterMembers.GetMemberResponse Implements MailCenterMembers.McMembersSoap.GetMember
            ' Service faults and transport failures surface from this call as exceptions. No
            ' failure is turned into a return value here.
            Return WithoutSyncContext(Function() Me.Channel.GetMember(request))
        End Function
        
        ''' <summary>
        ''' Wraps uname in a GetMemberRequest, sends it and returns only the member object from the
        ''' reply, dropping the message wrappers.
        ''' </summary>
        Public Function GetMember(ByVal uname As String) As ZALTEREX_User.ZENRORIO_Member
            ' A new request object is built for every call, and none is kept between calls.
            Dim inValue As MailCenterMembers.GetMemberRequest = New MailCenterMembers.GetMemberRequest()
            ' Body must be created here because the request's parameterless constructor leaves it
            ' Nothing, and the next line writes into it.
            inValue.Body = New MailCenterMembers.GetMemberRequestBody()
            ' For example, uname "user1" yields a GetMember element with one uname child holding
            ' that text. Nothing yields a GetMember element with no children.
            inValue.Body.uname = uname
            ' Calling through the interface cast routes into the explicit implementation above, so
            ' every request goes through the same channel call.
            Dim retVal As MailCenterMembers.GetMemberResponse = CType(Me,MailCenterMembers.McMembersSoap).GetMember(inValue)
            ' Body is read without a check, so a reply with no body element raises
            ' NullReferenceException here. A returned GetMemberResult of Nothing is passed on to
            ' the caller as is.
            Return retVal.Body.GetMemberResult
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense. It implements McMembersSoap.UpdateMember and takes the full
        ''' message contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MailCenterMembers_McMembersSoap_UpdateMember(ByVal request As MailCenterMembers.UpdateMemberRequest) As MailCenterMembers.UpdateMemberResponse Implements MailCenterMembers.McMembersSoap.UpdateMember
            ' The request is handed to the channel as it is, and the response object comes back as
            ' received. A fault from the service arrives here as an exception.
            Return MyBase.Channel.UpdateMember(request)
        End Function
        
        ''' <summary>
        ''' Whatever string the service returns is passed back unchanged. This method does not
        ''' interpret it.
        ''' </summary>
        Public Function UpdateMember(ByVal MCUser As ZALTEREX_User.ZENRORIO_Member) As String
            ' A fresh request is built per call. Its Body starts as Nothing until the next line.
            Dim inValue As MailCenterMembers.UpdateMemberRequest = New MailCenterMembers.UpdateMemberRequest()
            inValue.Body = New MailCenterMembers.UpdateMemberRequestBody()
            ' The member object is placed in the body as given. Nothing means no MCUser element is
            ' sent.
            inValue.Body.MCUser = MCUser
            ' The cast to McMembersSoap routes the call into the interface implementation above,
            ' so the request passes through that single channel call.
            Dim retVal As MailCenterMembers.UpdateMemberResponse = CType(Me,MailCenterMembers.McMembersSoap).UpdateMember(inValue)
            ' A reply with no body element makes Body Nothing, and this read then throws
            ' NullReferenceException. An absent result element returns Nothing.
            Return retVal.Body.UpdateMemberResult
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense. It implements McMembersSoap.AddNewMember and passes the whole
        ''' message through WithoutSyncContext.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MailCenterMembers_McMembersSoap_AddNewMember(ByVal request As MailCenterMembers.AddNewMemberRequest) As MailCenterMembers.AddNewMemberResponse Implements MailCenterMembers.McMembersSoap.AddNewMember
            ' The lambda captures request and reads Me.Channel at the time it runs, so the call
            ' goes out on the client's current channel.
            Return WithoutSyncContext(Function() Me.Channel.AddNewMember(request))
        End Function
        
        ''' <summary>
        ''' As with UpdateMember, the result string is returned exactly as received.
        ''' </summary>
        Public Function AddNewMember(ByVal MCUser As ZALTEREX_User.ZENRORIO_Member) As String
            ' Builds the request the same way as UpdateMember. Only the message type, and so the
            ' operation element, differs.
            Dim inValue As MailCenterMembers.AddNewMemberRequest = New MailCenterMembers.AddNewMemberRequest()
            inValue.Body = New MailCenterMembers.AddNewMemberRequestBody()
            ' MCUser is copied into the body by reference, and the serializer writes it when the
            ' message is sent.
            inValue.Body.MCUser = MCUser
            ' Goes through the interface implementation, so faults and transport errors reach the
            ' caller as exceptions from this line.
            Dim retVal As MailCenterMembers.AddNewMemberResponse = CType(Me,MailCenterMembers.McMembersSoap).AddNewMember(inValue)
            ' If the reply lacks a body, this read throws NullReferenceException instead of
            ' returning Nothing.
            Return retVal.Body.AddNewMemberResult
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense. It implements McMembersSoap.UserExist over the full message
        ''' contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MailCenterMembers_McMembersSoap_UserExist(ByVal request As MailCenterMembers.UserExistRequest) As MailCenterMembers.UserExistResponse Implements MailCenterMembers.McMembersSoap.UserExist
            ' The response object is returned without looking at its Body, so a Nothing Body is
            ' only met by the convenience method.
            Return WithoutSyncContext(Function() Me.Channel.UserExist(request))
        End Function
        
        ''' <summary>
        ''' A reply missing the result element returns False, which the caller cannot tell apart
        ''' from a free user name.
        ''' </summary>
        Public Function UserExist(ByVal uname As String) As Boolean
            ' A new request per call, with Body filled below.
            Dim inValue As MailCenterMembers.UserExistRequest = New MailCenterMembers.UserExistRequest()
            inValue.Body = New MailCenterMembers.UserExistRequestBody()
            ' For example, UserExist("user1") sends a UserExist element whose uname child holds
            ' user1.
            inValue.Body.uname = uname
            ' Routed through the interface so that the member above performs the channel call.
            Dim retVal As MailCenterMembers.UserExistResponse = CType(Me,MailCenterMembers.McMembersSoap).UserExist(inValue)
            ' Reading Body without a check throws NullReferenceException when the reply had no
            ' body element.
            Return retVal.Body.UserExistResult
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense. It implements McMembersSoap.EmailExist with the full message
        ''' contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MailCenterMembers_McMembersSoap_EmailExist(ByVal request As MailCenterMembers.EmailExistRequest) As MailCenterMembers.EmailExistResponse Implements MailCenterMembers.McMembersSoap.EmailExist
            ' Forwards the request through WithoutSyncContext and returns the response unchanged.
            Return WithoutSyncContext(Function() Me.Channel.EmailExist(request))
        End Function
        
        ''' <summary>
        ''' A reply missing the result element returns False, the same as an unused address.
        ''' </summary>
        Public Function EmailExist(ByVal emailadd As String) As Boolean
            ' Builds a fresh EmailExistRequest for this call.
            Dim inValue As MailCenterMembers.EmailExistRequest = New MailCenterMembers.EmailExistRequest()
            inValue.Body = New MailCenterMembers.EmailExistRequestBody()
            ' The address is sent as given, with no trimming or format check in this method.
            ' Nothing leaves the element out.
            inValue.Body.emailadd = emailadd
            ' Calls through the interface, which reaches the channel by way of the member above.
            Dim retVal As MailCenterMembers.EmailExistResponse = CType(Me,MailCenterMembers.McMembersSoap).EmailExist(inValue)
            ' Returns only the Boolean. A reply without a body element throws
            ' NullReferenceException on this read.
            Return retVal.Body.EmailExistResult
        End Function
        
        ''' <summary>
        ''' Unlike the other operations, this implementation keeps the plain name LoginValidate. It
        ''' is told apart from the two-string overload only by its parameter type.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function LoginValidate(ByVal request As MailCenterMembers.LoginValidateRequest) As MailCenterMembers.LoginValidateResponse Implements MailCenterMembers.McMembersSoap.LoginValidate
            ' Passes the request through WithoutSyncContext to the channel, and the response
            ' returns unchanged with no check on its Body.
            Return WithoutSyncContext(Function() Me.Channel.LoginValidate(request))
        End Function
        
        ''' <summary>
        ''' uname and upass go in the body in that order. A Nothing value is omitted from the
        ''' message.
        ''' </summary>
        Public Function LoginValidate(ByVal uname As String, ByVal upass As String) As Boolean
            ' The request is built fresh and its Body is filled before sending.
            Dim inValue As MailCenterMembers.LoginValidateRequest = New MailCenterMembers.LoginValidateRequest()
            inValue.Body = New MailCenterMembers.LoginValidateRequestBody()
            ' For example, ("user1", Nothing) sends a LoginValidate element with a uname child
            ' only and no upass child.
            inValue.Body.uname = uname
            inValue.Body.upass = upass
            ' Overload resolution on the LoginValidateRequest argument picks the message-contract
            ' LoginValidate, reached here through the interface cast.
            Dim retVal As MailCenterMembers.LoginValidateResponse = CType(Me,MailCenterMembers.McMembersSoap).LoginValidate(inValue)
            ' A False here may mean a refused login or a reply that lacked the result element.
            Return retVal.Body.LoginValidateResult
        End Function
        
        ''' <summary>
        ''' Hidden from IntelliSense. It implements McMembersSoap.LoginCount with the full message
        ''' contract.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MailCenterMembers_McMembersSoap_LoginCount(ByVal request As MailCenterMembers.LoginCountRequest) As MailCenterMembers.LoginCountResponse Implements MailCenterMembers.McMembersSoap.LoginCount
            ' The request goes to the channel directly, and the response object is returned as
            ' received.
            Return MyBase.Channel.LoginCount(request)
        End Function
        
        ''' <summary>
        ''' A return of 0 may be a real count or a reply without the result element.
        ''' </summary>
        Public Function LoginCount(ByVal uname As String) As Integer
            ' A fresh request per call, with Body created on the next line.
            Dim inValue As MailCenterMembers.LoginCountRequest = New MailCenterMembers.LoginCountRequest()
            inValue.Body = New MailCenterMembers.LoginCountRequestBody()
            ' A Nothing uname sends an empty LoginCount element. The service then receives no user
            ' name.
            inValue.Body.uname = uname
            ' The interface cast sends the call into the member above, the only place here that
            ' touches the channel for this operation.
            Dim retVal As MailCenterMembers.LoginCountResponse = CType(Me,MailCenterMembers.McMembersSoap).LoginCount(inValue)
            ' A reply with no body element makes this read throw NullReferenceException. Otherwise
            ' the Integer is returned as received, 0 included.
            Return retVal.Body.LoginCountResult
        End Function
        
        ''' <summary>
        ''' Shares its name with the three-string overload below and is distinguished only by
        ''' parameter types.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function changepassword(ByVal request As MailCenterMembers.changepasswordRequest) As MailCenterMembers.changepasswordResponse Implements MailCenterMembers.McMembersSoap.changepassword
            ' The request is passed to the channel as given, and the response comes back without
            ' any check on its Body.
            Return MyBase.Channel.changepassword(request)
        End Function
        
        ''' <summary>
        ''' The arguments are copied into the body in the order uname, cpass, npass. Swapping cpass
        ''' and npass at the call site still compiles, because all three are strings.
        ''' </summary>
        Public Function changepassword(ByVal uname As String, ByVal cpass As String, ByVal npass As String) As Boolean
            ' A new request is built per call, and all three body fields are set below.
            Dim inValue As MailCenterMembers.changepasswordRequest = New MailCenterMembers.changepasswordRequest()
            inValue.Body = New MailCenterMembers.changepasswordRequestBody()
            inValue.Body.uname = uname
            ' cpass goes into Order 1 and npass into Order 2. A Nothing in either one drops that
            ' element from the message.
            inValue.Body.cpass = cpass
            inValue.Body.npass = npass
            ' Because of the explicit interface cast, this resolves to the message-contract
            ' changepassword above and not to this overload.
            Dim retVal As MailCenterMembers.changepasswordResponse = CType(Me,MailCenterMembers.McMembersSoap).changepassword(inValue)
            ' False covers both a change the service refused and a reply without the result
            ' element.
            Return retVal.Body.changepasswordResult
        End Function
    End Class
End Namespace
