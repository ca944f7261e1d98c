Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_SmsG
    
    ''' <summary>
    ''' These delegates belong to this namespace only. A handler for another provider's event with
    ''' the same name is a different type and cannot be attached here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub accountInfoCompletedEventHandler(ByVal sender As Object, ByVal e As accountInfoCompletedEventArgs)
    
    ''' <summary>
    ''' This name equals WS_PayamKotah.SendCompletedEventHandler once case is ignored, as VB does,
    ''' so importing both namespaces makes the bare name ambiguous.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub sendCompletedEventHandler(ByVal sender As Object, ByVal e As sendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub multiSendCompletedEventHandler(ByVal sender As Object, ByVal e As multiSendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessageStatusesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessageStatusesCompletedEventArgs)
    
    ''' <summary>
    ''' This name is also declared in WS_linepayamak, so it needs qualifying where both namespaces
    ''' are imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub reserveAddCompletedEventHandler(ByVal sender As Object, ByVal e As reserveAddCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub reserveDelCompletedEventHandler(ByVal sender As Object, ByVal e As reserveDelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub customerSharjCompletedEventHandler(ByVal sender As Object, ByVal e As customerSharjCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub sendOTPCompletedEventHandler(ByVal sender As Object, ByVal e As sendOTPCompletedEventArgs)
    
End Namespace
