Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Webservice_Data_Web
    
    ''' <summary>
    ''' This delegate takes this namespace's own event-args type, so handlers for the two services
    ''' cannot be swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Check_ServerCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Check_ServerCompletedEventArgs)
    
    ''' <summary>
    ''' Each Completed handler runs after its asynchronous call finishes, not when the call is
    ''' started.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_ExecuteNonqueryCompletedEventHandler(ByVal sender As Object, ByVal e As WS_ExecuteNonqueryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Find_DataCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Find_DataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Open_DataCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Open_DataCompletedEventArgs)
    
End Namespace
