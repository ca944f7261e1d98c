' Declares two delegate signatures, each taking the sender as Object and an event-argument object
' tied to one operation; any handler attached for that operation must match this signature
' exactly.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebService_Check_Server
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Check_ServerCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Check_ServerCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Dir_WebServiceCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Dir_WebServiceCompletedEventArgs)
    
End Namespace
