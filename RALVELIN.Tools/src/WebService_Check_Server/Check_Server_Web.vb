' Wraps a remote SOAP service with two parameterless operations, one returning a Boolean and one
' returning a String, on top of SoapHttpClientProtocol. Each operation can be called in two ways.
' The blocking call casts the first element of the reply array. The async call returns at once,
' and InvokeAsync later runs a private completion handler that turns the framework's
' InvokeCompletedEventArgs into a typed argument and raises the matching public event. The
' endpoint comes from application settings at construction. The Url and UseDefaultCredentials
' properties share one flag, so credentials switched on automatically for a localhost endpoint are
' switched off again when the address moves away, unless the caller set them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebService_Check_Server

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Check_ServerSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class Check_Server
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback for the async Boolean operation; it is created on the first async
        ''' call and the same delegate is reused for every later one.
        ''' </summary>
        Private WS_Check_ServerOperationCompleted As System.Threading.SendOrPostCallback

        Private WS_Dir_WebServiceOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while the credential setting is the constructor's own localhost default; the
        ''' Url setter may clear credentials only in that state.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' The assignment goes through the shadowing Url setter below, and the local check that
            ' follows decides the credential default.
            Me.Url = My.MySettings.Default.RALVELIN_Tools_WebService_Check_Server_Check_Server
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the shadowing property also sets the flag to True, so the next line must
                ' reset it to mark this as an automatic default rather than a caller choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint hands the credential setting to the caller, so
                ' later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when leaving a local endpoint for a non-local one
                ' while the default is still automatic; localhost:8080 to a remote host turns them
                ' off, localhost:8080 to localhost:9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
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
                ' Any write, even of the current value, marks the setting as the caller's, which
                ' stops the Url setter from overriding it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event WS_Check_ServerCompleted As WS_Check_ServerCompletedEventHandler

        Public Event WS_Dir_WebServiceCompleted As WS_Dir_WebServiceCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WS_Check_Server", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WS_Check_Server() As Boolean
            ' The request has no parameters; the operation's return value comes back as element 0
            ' of the results array.
            Dim results() As Object = Me.Invoke("WS_Check_Server", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub WS_Check_ServerAsync()
            Me.WS_Check_ServerAsync(Nothing)
        End Sub

        Public Overloads Sub WS_Check_ServerAsync(ByVal userState As Object)
            If (Me.WS_Check_ServerOperationCompleted Is Nothing) Then
                Me.WS_Check_ServerOperationCompleted = AddressOf Me.OnWS_Check_ServerOperationCompleted
            End If
            ' userState is handed back in the completed event and is also the key CancelAsync uses
            ' to cancel this call.
            Me.InvokeAsync("WS_Check_Server", New Object(-1) {}, Me.WS_Check_ServerOperationCompleted, userState)
        End Sub

        Private Sub OnWS_Check_ServerOperationCompleted(ByVal arg As Object)
            ' With no handler attached the reply is dropped; otherwise result, error, cancellation
            ' flag and user state are copied into the typed event argument.
            If (Not (Me.WS_Check_ServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WS_Check_ServerCompleted(Me, New WS_Check_ServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WS_Dir_WebService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WS_Dir_WebService() As String
            Dim results() As Object = Me.Invoke("WS_Dir_WebService", New Object(-1) {})
            ' A null reply value yields Nothing here rather than an error.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub WS_Dir_WebServiceAsync()
            Me.WS_Dir_WebServiceAsync(Nothing)
        End Sub

        Public Overloads Sub WS_Dir_WebServiceAsync(ByVal userState As Object)
            If (Me.WS_Dir_WebServiceOperationCompleted Is Nothing) Then
                Me.WS_Dir_WebServiceOperationCompleted = AddressOf Me.OnWS_Dir_WebServiceOperationCompleted
            End If
            Me.InvokeAsync("WS_Dir_WebService", New Object(-1) {}, Me.WS_Dir_WebServiceOperationCompleted, userState)
        End Sub

        Private Sub OnWS_Dir_WebServiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.WS_Dir_WebServiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WS_Dir_WebServiceCompleted(Me, New WS_Dir_WebServiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending async call started with the same userState object; its completed
            ' event then reports Cancelled.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' True only for a non-empty URL whose host is localhost in any letter case and whose port
        ''' is 1024 or higher, so localhost:80 gives False; a string that is not an absolute URI
        ''' makes the Uri constructor throw.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WS_Check_ServerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws when the call failed or was cancelled, before the results array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WS_Dir_WebServiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result after a failed call never reaches this line, because the check
                ' above throws first.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
