Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace RALVELIN.SMS.WS_PayamKotah
    
    ''' <summary>
    ''' Names here follow the service operation names, underscores included. These handler types are
    ''' referenced by name elsewhere, so renaming one requires the same change wherever it is used.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Add_Contact_ToGroupCompletedEventHandler(ByVal sender As Object, ByVal e As Add_Contact_ToGroupCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Charge_AccountCompletedEventHandler(ByVal sender As Object, ByVal e As Charge_AccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Create_ContactGroupCompletedEventHandler(ByVal sender As Object, ByVal e As Create_ContactGroupCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub FastSend2CompletedEventHandler(ByVal sender As Object, ByVal e As FastSend2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub FastSendCompletedEventHandler(ByVal sender As Object, ByVal e As FastSendCompletedEventArgs)
    
    ''' <summary>
    ''' Get100MessagesFromDate and Get100MessagesFromDateDelphi each have their own handler and
    ''' EventArgs type. A method written for one event does not match the other's delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100MessagesFromDateCompletedEventHandler(ByVal sender As Object, ByVal e As Get100MessagesFromDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100MessagesFromDateDelphiCompletedEventHandler(ByVal sender As Object, ByVal e As Get100MessagesFromDateDelphiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100SentMessagesFromDateCompletedEventHandler(ByVal sender As Object, ByVal e As Get100SentMessagesFromDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100SentMessagesFromRefrenceCompletedEventHandler(ByVal sender As Object, ByVal e As Get100SentMessagesFromRefrenceCompletedEventArgs)
    
End Namespace
