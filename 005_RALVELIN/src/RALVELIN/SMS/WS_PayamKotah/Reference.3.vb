Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_PayamKotah
    
    ''' <summary>
    ''' Each delegate in this file is the signature of one completion event. A handler must take the
    ''' raising object as sender and the matching CompletedEventArgs class as e. The GeneratedCode
    ''' attribute marks the file as built from the service description, so updating the web
    ''' reference rewrites it and drops hand edits.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendCompletedEventHandler(ByVal sender As Object, ByVal e As SendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendWithDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As SendWithDescriptionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendToPortCompletedEventHandler(ByVal sender As Object, ByVal e As SendToPortCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBinaryCompletedEventHandler(ByVal sender As Object, ByVal e As SendBinaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendAtSpecificTimeCompletedEventHandler(ByVal sender As Object, ByVal e As SendAtSpecificTimeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendAtSpecificTimeWithDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As SendAtSpecificTimeWithDescriptionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendAtSpecificTimeWithDateArrayCompletedEventHandler(ByVal sender As Object, ByVal e As SendAtSpecificTimeWithDateArrayCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetStatus_BlackListResendCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatus_BlackListResendCompletedEventArgs)
    
    ''' <summary>
    ''' Spellings such as Refrence are part of the type name. Event declarations and handlers refer
    ''' to this delegate exactly as written, so it can only be respelled everywhere at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMinimumRefrenceSentMessagesFromDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetMinimumRefrenceSentMessagesFromDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetChargeStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetChargeStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetLineNumbersCompletedEventHandler(ByVal sender As Object, ByVal e As GetLineNumbersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetTariffForLineNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetTariffForLineNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get_ContactGroup_ListCompletedEventHandler(ByVal sender As Object, ByVal e As Get_ContactGroup_ListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSocialCreditsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSocialCreditsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSocialStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSocialStatusCompletedEventArgs)
    
End Namespace
