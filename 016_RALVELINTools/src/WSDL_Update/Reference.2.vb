Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDL_Update
    
    ''' <summary>
    ''' Visual Studio rewrites this file when the web reference is updated, so manual edits here are
    ''' lost.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SayHelloCompletedEventHandler(ByVal sender As Object, ByVal e As SayHelloCompletedEventArgs)
    
    ''' <summary>
    ''' Fires once the asynchronous Get_Version call completes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Get_VersionCompletedEventHandler(ByVal sender As Object, ByVal e As Get_VersionCompletedEventArgs)
    
End Namespace
