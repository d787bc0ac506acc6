' Declares one delegate per members operation, each setting the signature for that operation's
' completed-event handler: the object raising the event, plus that operation's completed args.
' Methods attached to these events must match the signatures exactly, so changing a delegate means
' changing every handler bound to its event.
Namespace ZALTEREX_User

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub LoginCountCompletedEventHandler(ByVal sender As Object, ByVal e As LoginCountCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub changepasswordCompletedEventHandler(ByVal sender As Object, ByVal e As changepasswordCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub EmailExistCompletedEventHandler(ByVal sender As Object, ByVal e As EmailExistCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub UpdateMemberCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateMemberCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub AddNewMemberCompletedEventHandler(ByVal sender As Object, ByVal e As AddNewMemberCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub LoginValidateCompletedEventHandler(ByVal sender As Object, ByVal e As LoginValidateCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub UserExistCompletedEventHandler(ByVal sender As Object, ByVal e As UserExistCompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")> _
    Public Delegate Sub GetMemberCompletedEventHandler(ByVal sender As Object, ByVal e As GetMemberCompletedEventArgs)

End Namespace
