Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_linepayamak
    
    ''' <summary>
    ''' These delegates are local to this namespace. Several names below repeat in other providers'
    ''' namespaces and are unrelated types there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSendVoiceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendVoiceStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSendTextToVoiceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendTextToVoiceStatusCompletedEventArgs)
    
    ''' <summary>
    ''' WS_SmsG declares the same name, so qualify it where both namespaces are imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CorrespondSMSCompletedEventHandler(ByVal sender As Object, ByVal e As CorrespondSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AuthenticationCompletedEventHandler(ByVal sender As Object, ByVal e As AuthenticationCompletedEventArgs)
    
    ''' <summary>
    ''' WS_Sepahan has a SendSmsCompletedEventHandler too. The two are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    ''' <summary>
    ''' GetInboxCount and GetInboxCount2 have separate delegates and args types, so each needs its
    ''' own handler signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCount2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCount2CompletedEventArgs)
    
    ''' <summary>
    ''' The same name appears in WS_SmsApp and WS_Trez, and as getCredit in WS_Sepahan. Qualify it
    ''' when more than one of these is imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    ''' <summary>
    ''' GetDeliveryCompletedEventHandler also exists in WS_Sepahan. It is a different type there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAllShortNumbersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllShortNumbersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetExpireDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetExpireDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPacketCountNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetPacketCountNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSimpleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleSMSCompletedEventArgs)
    
    ''' <summary>
    ''' SendBulkSMS, SendBulkVoice and SendBulkTextToVoice each have their own completion delegate.
    ''' One handler signature does not fit all three unless their args types allow it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeliveryBulkSMSCompletedEventHandler(ByVal sender As Object, ByVal e As DeliveryBulkSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkVoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkVoiceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkTextToVoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkTextToVoiceCompletedEventArgs)
    
End Namespace
