' Declares client-side types for an image and mail-status host service, in two styles. In the
' first namespace, each completion event-args class keeps the raw reply array it was built with.
' Its Result property rethrows any stored error or cancellation before casting element 0 to that
' operation's return type. The delegates set the handler signature for each operation's completed
' event. The second namespace declares the synchronous service contract, where each method is
' bound to one SOAP action and uses XmlSerializer for both replies and faults.
Namespace MailCenterHost

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class TryMCHostCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the reply values as received; only index 0 is ever read, and the array is neither
        ''' checked nor copied here.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can create these args; the base class keeps
        ''' exception, cancelled and userState and later decides whether Result may be read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading Result after a failed or cancelled call throws. RaiseExceptionIfNecessary raises
        ''' a TargetInvocationException wrapping the stored error, or an InvalidOperationException
        ''' if the call was cancelled, before the array is touched.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element yields Nothing, while a Nothing or empty results array throws
                ' at the indexer; any other value goes through VB string conversion.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class GetUnSubscribeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same shape as the class above, but element 0 is read as a DataTable.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' CType to DataTable is a reference cast, so a stored value of any other type throws
        ''' InvalidCastException, and a Nothing element returns Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataTable)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class ImagesListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same pattern again, with Result typed as DataTable.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataTable)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class GuestImagesListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same pattern again; Result is read only after the error and cancellation checks.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataTable)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Each delegate fixes the handler shape for one operation's completed event, pairing the
    ''' raising object with that operation's args. A handler should check e.Error and e.Cancelled
    ''' before reading e.Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub CreateMCHostCompletedEventHandler(ByVal sender As Object, ByVal e As CreateMCHostCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub GetLogStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetLogStatusCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub GetMailStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMailStatusCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub GetUnSubscribeCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnSubscribeCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub GuestImagesListCompletedEventHandler(ByVal sender As Object, ByVal e As GuestImagesListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub ImagesListCompletedEventHandler(ByVal sender As Object, ByVal e As ImagesListCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub LogMailStatusCompletedEventHandler(ByVal sender As Object, ByVal e As LogMailStatusCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub TryMCHostCompletedEventHandler(ByVal sender As Object, ByVal e As TryMCHostCompletedEventArgs)

End Namespace

Namespace ZALTEREXHost

    ''' <summary>
    ''' Configuration finds this contract by ConfigurationName rather than by the interface name.
    ''' Changing that string means the endpoint configuration must change to match.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute(Namespace:="http://imagehost.example/", ConfigurationName:="ZALTEREXHost.mcImageHostSoap"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Interface mcImageHostSoap

        ''' <summary>
        ''' The Action string must match what the service expects; ReplyAction "*" accepts a reply
        ''' with any action. SupportFaults makes SOAP faults go through XmlSerializer as well.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/CreateMCHost", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function CreateMCHost(ByVal MCuName As String, ByVal RegType As String) As String

        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/LogMailStatus", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function LogMailStatus(ByVal mailid As String, ByVal MailCount As Integer, ByVal evnt As String) As String

        ''' <summary>
        ''' The return value is a DataTable, so the table's schema travels with the reply and
        ''' callers must read columns by name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/GetLogStatus", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetLogStatus(ByVal username As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/GetMailStatus", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetMailStatus(ByVal username As String, ByVal mailID As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/GetUnSubscribe", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GetUnSubscribe(ByVal username As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/ImagesList", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function ImagesList(ByVal folder As String, ByVal name As String, ByVal type As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/GuestImagesList", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function GuestImagesList(ByVal folder As String, ByVal name As String) As System.Data.DataTable

        <System.ServiceModel.OperationContractAttribute(Action:="http://imagehost.example/TryMCHost", ReplyAction:="*"), _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=True)> _
        Function TryMCHost() As String
    End Interface

End Namespace
