Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_Sepahan
    
    ''' <summary>
    ''' SendSmsCompletedEventHandler is also declared in WS_linepayamak. The two are unrelated
    ''' types, so a handler written for one does not bind to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub SendFutureSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendFutureSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub SendSingleSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSingleSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub ReceiveMessaageCompletedEventHandler(ByVal sender As Object, ByVal e As ReceiveMessaageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub ReadReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As ReadReceiveSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub DeleteReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReceiveSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetCountAllCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountAllCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetReceiveSMSWithNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveSMSWithNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetReadReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As GetReadReceiveSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Ignoring case, this is the same name as GetCreditCompletedEventHandler in WS_SmsApp, WS_Trez
    ''' and WS_linepayamak. Qualify it wherever more than one of those namespaces is imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub getCreditCompletedEventHandler(ByVal sender As Object, ByVal e As getCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetAllDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetSingleDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetSingleDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetLastDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetLastDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub DeleteFutureSmsCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFutureSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub CheckSendFutureCompletedEventHandler(ByVal sender As Object, ByVal e As CheckSendFutureCompletedEventArgs)
    
    ''' <summary>
    ''' XmlSerializer writes and reads the member name, not its number, so StaticText travels as
    ''' that text and renaming a member changes what the service receives. WS_SmsApp has a different
    ''' SendType with other members, so the two cannot stand in for each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum SendType
        
        StaticText
        
        DynamicText
    End Enum
    
    ''' <summary>
    ''' Members take 0 to 4 in declaration order, so WithDate is 4 here but 0 in ReceiveSmsType.
    ''' With Option Strict Off one enum converts to the other by number. ReceiveType.WithDate passed
    ''' where ReceiveSmsType is expected therefore becomes 4, which names no ReceiveSmsType member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum ReceiveType
        
        All
        
        UnRead
        
        Top
        
        Down
        
        WithDate
    End Enum
    
    ''' <summary>
    ''' A reply whose text matches none of these member names cannot be deserialized into SmsMode.
    ''' Members therefore have to track the service's list exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum SmsMode
        
        Alert
        
        SaveInPhone
        
        SaveInSim
    End Enum
    
    ''' <summary>
    ''' This holds only two values, WithDate at 0 and CurrentDate at 1. Pass it by member, not by
    ''' number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum ReceiveSmsType
        
        WithDate
        
        CurrentDate
    End Enum
End Namespace
