' Defines the handler signatures for the completion events of two asynchronous web service calls;
' a subscribed method must take the sender and that call's matching completed event-args type.
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace RALVELIN.SMS.WS_Negin
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetBankTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBankTransactionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub NumberReaderCompletedEventHandler(ByVal sender As Object, ByVal e As NumberReaderCompletedEventArgs)
    
End Namespace
