Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_SmsApp
    
    ''' <summary>
    ''' SendSMS and SendSMS2 each have their own delegate and args type, so code handling one
    ''' operation's completion does not cover the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendSMS2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CheckMessageIDsCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMessageIDsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetReceiveMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetReceiveMessages2CompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveMessages2CompletedEventArgs)
    
    ''' <summary>
    ''' WS_Trez declares a delegate with this same name. Where both namespaces are imported, the
    ''' bare name is ambiguous and must be qualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStatusCompletedEventArgs)
    
    ''' <summary>
    ''' GetCreditCompletedEventHandler also exists in WS_Trez and WS_linepayamak, and as getCredit
    ''' in WS_Sepahan. Each is a separate type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkSmsToPostalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkSmsToPostalCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCountForPostalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountForPostalCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetNewsListCompletedEventHandler(ByVal sender As Object, ByVal e As GetNewsListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CancelCompletedEventHandler(ByVal sender As Object, ByVal e As CancelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkRequestInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkRequestInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPaymentUrlCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentUrlCompletedEventArgs)
    
    ''' <summary>
    ''' Values run AllNumbers 0, RandomNumbers 1, SortingNumbers 2, but the member name is what goes
    ''' over the wire. A rename changes the request, while a reorder only shifts the numbers. The
    ''' enum shares its name with WS_Sepahan.SendType, so qualify it when both are in scope.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum SendType
        
        AllNumbers
        
        RandomNumbers
        
        SortingNumbers
    End Enum
End Namespace
