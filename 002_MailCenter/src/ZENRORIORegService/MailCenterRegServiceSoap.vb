' Declares a contract with a single operation that exchanges one request message for one response
' message.
Imports System.ServiceModel

Namespace ZENRORIORegService

    ''' <summary>
    ''' No Namespace is set, so the default contract namespace applies.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(ConfigurationName:="ZENRORIORegService.MailCenterRegServiceSoap"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Interface MailCenterRegServiceSoap

        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetRegNumber", ReplyAction:="*")> _
        Function GetRegNumber(ByVal request As GetRegNumberRequest) As GetRegNumberResponse
    End Interface

End Namespace
