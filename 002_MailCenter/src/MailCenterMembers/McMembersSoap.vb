' Declares the contract for a members service covering account lookup, creation and update,
' user-name and email existence checks, login checks and password change. Each operation takes a
' single request object and returns a single response object, so parameters and results are
' wrapped in message types rather than passed as plain arguments. Each operation is bound to its
' own SOAP action, and a reply with any action is accepted.
Imports System.ServiceModel

Namespace MailCenterMembers

    ''' <summary>
    ''' Configuration binds endpoints to this contract through ConfigurationName. No
    ''' XmlSerializerFormat is applied, so the default DataContractSerializer handles these message
    ''' types.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(Namespace:="http://members.example/", ConfigurationName:="MailCenterMembers.McMembersSoap"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Interface McMembersSoap

        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/GetMember", ReplyAction:="*")> _
        Function GetMember(ByVal request As GetMemberRequest) As GetMemberResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/UpdateMember", ReplyAction:="*")> _
        Function UpdateMember(ByVal request As UpdateMemberRequest) As UpdateMemberResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/AddNewMember", ReplyAction:="*")> _
        Function AddNewMember(ByVal request As AddNewMemberRequest) As AddNewMemberResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/UserExist", ReplyAction:="*")> _
        Function UserExist(ByVal request As UserExistRequest) As UserExistResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/EmailExist", ReplyAction:="*")> _
        Function EmailExist(ByVal request As EmailExistRequest) As EmailExistResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/LoginValidate", ReplyAction:="*")> _
        Function LoginValidate(ByVal request As LoginValidateRequest) As LoginValidateResponse

        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/LoginCount", ReplyAction:="*")> _
        Function LoginCount(ByVal request As LoginCountRequest) As LoginCountResponse

        ''' <summary>
        ''' The action path is lowercase like the method name, and it must stay exactly as written
        ''' to match the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://members.example/changepassword", ReplyAction:="*")> _
        Function changepassword(ByVal request As changepasswordRequest) As changepasswordResponse
    End Interface

End Namespace
