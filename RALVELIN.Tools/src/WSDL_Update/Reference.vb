' Acts as a SOAP client for a remote update service with two operations. Get_Version sends a
' software name and gets back a version string, plus a download link through a ByRef argument.
' SayHello takes no arguments and returns a string. Each operation has a blocking form built on
' Invoke and an event-based form built on InvokeAsync, whose callback wraps the base completion
' arguments in a typed class and raises the matching Completed event. The endpoint comes from
' application settings, and the shadowed Url and UseDefaultCredentials properties share a private
' flag that decides whether a Url change may switch default credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSDL_Update
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Check_UpdateSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Check_Update
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private Get_VersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SayHelloOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Stays false only while default credentials were turned on automatically for a localhost
        ''' endpoint; while it is false, the Url setter may undo them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowing setter. A setting value that is not an
            ' absolute URI makes the System.Uri constructor inside IsLocalFileSystemWebService
            ' throw here.
            Me.Url = My.MySettings.Default.RALVELIN_Tools_ir_sytetia_update_Update_WSDL
            ' A localhost endpoint gets default credentials without marking them as explicit. Any
            ' other endpoint sets the flag, so later Url changes never touch the credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The test uses the old MyBase.Url before the new value is stored. Example: built
                ' with localhost port 8080 and the flag false, setting a remote host turns default
                ' credentials off, while moving to localhost port 9000 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays false.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any assignment, even False, fixes the caller's choice, so later Url changes
                ' leave it as set.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event Get_VersionCompleted As Get_VersionCompletedEventHandler
        
        Public Event SayHelloCompleted As SayHelloCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Version", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Version(ByVal Soft_Name As String, ByRef Down_Link As String) As String
            ' Arguments are sent in parameter order, and the incoming Down_Link value is sent as
            ' well. The response array holds the return value at index 0 and the output link at
            ' index 1.
            Dim results() As Object = Me.Invoke("Get_Version", New Object() {Soft_Name, Down_Link})
            ' Copies the returned link into the caller's ByRef variable before the version string
            ' is returned.
            Down_Link = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_VersionAsync(ByVal Soft_Name As String, ByVal Down_Link As String)
            Me.Get_VersionAsync(Soft_Name, Down_Link, Nothing)
        End Sub
        
        Public Overloads Sub Get_VersionAsync(ByVal Soft_Name As String, ByVal Down_Link As String, ByVal userState As Object)
            ' The callback delegate is created on the first call and reused for every later
            ' asynchronous call.
            If (Me.Get_VersionOperationCompleted Is Nothing) Then
                Me.Get_VersionOperationCompleted = AddressOf Me.OnGet_VersionOperationCompleted
            End If
            ' Down_Link is passed ByVal here, so the returned link reaches the caller only through
            ' Get_VersionCompletedEventArgs.Down_Link.
            Me.InvokeAsync("Get_Version", New Object() {Soft_Name, Down_Link}, Me.Get_VersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_VersionOperationCompleted(ByVal arg As Object)
            ' Get_VersionCompletedEvent is the backing delegate Visual Basic creates for the
            ' event. With no handler attached, the completed result is discarded.
            If (Not (Me.Get_VersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Get_VersionCompleted(Me, New Get_VersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SayHello", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SayHello() As String
            ' A zero-length array, because SayHello has no parameters.
            Dim results() As Object = Me.Invoke("SayHello", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SayHelloAsync()
            Me.SayHelloAsync(Nothing)
        End Sub
        
        Public Overloads Sub SayHelloAsync(ByVal userState As Object)
            If (Me.SayHelloOperationCompleted Is Nothing) Then
                Me.SayHelloOperationCompleted = AddressOf Me.OnSayHelloOperationCompleted
            End If
            Me.InvokeAsync("SayHello", New Object(-1) {}, Me.SayHelloOperationCompleted, userState)
        End Sub
        
        Private Sub OnSayHelloOperationCompleted(ByVal arg As Object)
            If (Not (Me.SayHelloCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SayHelloCompleted(Me, New SayHelloCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' userState picks which pending call to cancel, so it must be the same object passed to
        ''' the matching Async call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_VersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response values, with the version at index 0 and the download link at index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so a failed call can never be read
                ' as a valid version.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property Down_Link() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Also checks for failure, so reading the link after an error throws just as
                ' Result does.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SayHelloCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response values, with the returned string at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, before index 0 is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    
    ''' <summary>
    ''' Signature for SayHelloCompleted handlers, with the client as sender.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub SayHelloCompletedEventHandler(ByVal sender As Object, ByVal e As SayHelloCompletedEventArgs)
    
    ''' <summary>
    ''' Signature for Get_VersionCompleted handlers, with the client as sender.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub Get_VersionCompletedEventHandler(ByVal sender As Object, ByVal e As Get_VersionCompletedEventArgs)
    
End Namespace
