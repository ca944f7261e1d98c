Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_Trez
    
    ''' <summary>
    ''' Each delegate here gives the handler signature for one operation's completion event. Its
    ''' second parameter is tied to that operation's own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessageCompletedEventArgs)
    
    ''' <summary>
    ''' Schadule and, further down, Recive are part of the type names. Handlers and event
    ''' declarations must use these spellings unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSchaduleMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendSchaduleMessageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendOneMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendOneMessageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendOneMessageQuicklyCompletedEventHandler(ByVal sender As Object, ByVal e As SendOneMessageQuicklyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMultiMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendMultiMessageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUnReciveMessageCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnReciveMessageCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetReciveMessageCompletedEventHandler(ByVal sender As Object, ByVal e As GetReciveMessageCompletedEventArgs)
    
    ''' <summary>
    ''' The same name is declared in WS_SmsApp, so an unqualified reference is ambiguous where both
    ''' are imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendCourseMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendCourseMessageCompletedEventArgs)
    
    ''' <summary>
    ''' This name repeats in WS_SmsApp and WS_linepayamak, and as getCredit in WS_Sepahan. Each is a
    ''' distinct type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSmsPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SaveContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveContactCompletedEventArgs)
    
    ''' <summary>
    ''' The ForPhp variants have delegates and args types apart from SendSchaduleMessage and
    ''' SendMessage. Handling one completion does not handle the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSchaduleMessageForPhpCompletedEventHandler(ByVal sender As Object, ByVal e As SendSchaduleMessageForPhpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessageForPhpCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessageForPhpCompletedEventArgs)
    
    ''' <summary>
    ''' SendMessageWithUDH and SendMessagesWithUDH differ by a single letter yet are separate types.
    ''' Binding a handler to the wrong one compiles only if its signature still fits.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessageWithUDHCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessageWithUDHCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessagesWithUDHCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessagesWithUDHCompletedEventArgs)
    
End Namespace
