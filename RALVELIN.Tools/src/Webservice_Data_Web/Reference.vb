' Client for a remote SOAP data service with four operations: running a non-query statement,
' opening data, finding data, and a parameterless server check. Each operation has a blocking form
' and an event-based async form that reach the base Invoke and InvokeAsync under the operation's
' name. Requests carry a form name, query text and parameters as strings. Replies put the
' operation's return value in slot 0 of the results array and the output strings in slots 1 and 2,
' in the order of the ByRef parameters. Blocking methods copy those slots back into the ByRef
' arguments, while async callers read them from properties of the typed event arguments.
' Construction reads the endpoint from settings, and a shared flag keeps an automatic localhost
' credential default apart from a caller's explicit choice.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Webservice_Data_Web

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WS_Data_WebSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class WS_Data_Web
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Lazily created callback for async non-query calls; every later call reuses the same
        ''' delegate instance.
        ''' </summary>
        Private WS_ExecuteNonqueryOperationCompleted As System.Threading.SendOrPostCallback

        Private WS_Open_DataOperationCompleted As System.Threading.SendOrPostCallback

        Private WS_Find_DataOperationCompleted As System.Threading.SendOrPostCallback

        Private WS_Check_ServerOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False only while credentials are the constructor's automatic localhost default, which is
        ''' the only case where a Url change may clear them.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            ' Assigning through the shadowing setter runs its credential check before the local
            ' test below.
            Me.Url = My.MySettings.Default.RALVELIN_Tools_Webserice_Data_Web_WS_Data_Web
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This property write sets the flag to True, so the following line must reset it
                ' to False to record that the caller did not choose it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, credential control passes to the caller from the
                ' start.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears credentials only on a move from a local endpoint to a non-local one while
                ' the default is automatic; for example, localhost:8080 to a remote host disables
                ' them, and localhost:8080 to localhost:9000 keeps them.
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
                ' Any write marks the setting as caller-owned, so later Url changes leave it
                ' untouched.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event WS_ExecuteNonqueryCompleted As WS_ExecuteNonqueryCompletedEventHandler

        Public Event WS_Open_DataCompleted As WS_Open_DataCompletedEventHandler

        Public Event WS_Find_DataCompleted As WS_Find_DataCompletedEventHandler

        Public Event WS_Check_ServerCompleted As WS_Check_ServerCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WS_ExecuteNonquery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WS_ExecuteNonquery(ByVal Form_Name As String, ByVal QueryString As String, ByVal Params As String, ByRef ID_IDENTITY As String, ByRef ErrorObject As String) As Boolean
            ' ID_IDENTITY and ErrorObject are sent with their incoming values as well as returned,
            ' so their starting contents travel in the request.
            Dim results() As Object = Me.Invoke("WS_ExecuteNonquery", New Object() {Form_Name, QueryString, Params, ID_IDENTITY, ErrorObject})
            ' Slot 1 holds the first ByRef output and slot 2 the second, matching the parameter
            ' order; slot 0 is the Boolean return.
            ID_IDENTITY = CType(results(1),String)
            ErrorObject = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub WS_ExecuteNonqueryAsync(ByVal Form_Name As String, ByVal QueryString As String, ByVal Params As String, ByVal ID_IDENTITY As String, ByVal ErrorObject As String)
            Me.WS_ExecuteNonqueryAsync(Form_Name, QueryString, Params, ID_IDENTITY, ErrorObject, Nothing)
        End Sub

        Public Overloads Sub WS_ExecuteNonqueryAsync(ByVal Form_Name As String, ByVal QueryString As String, ByVal Params As String, ByVal ID_IDENTITY As String, ByVal ErrorObject As String, ByVal userState As Object)
            If (Me.WS_ExecuteNonqueryOperationCompleted Is Nothing) Then
                Me.WS_ExecuteNonqueryOperationCompleted = AddressOf Me.OnWS_ExecuteNonqueryOperationCompleted
            End If
            ' The output arguments are passed by value here, so callers read the returned identity
            ' and error text from the event argument's properties, not from these variables.
            Me.InvokeAsync("WS_ExecuteNonquery", New Object() {Form_Name, QueryString, Params, ID_IDENTITY, ErrorObject}, Me.WS_ExecuteNonqueryOperationCompleted, userState)
        End Sub

        Private Sub OnWS_ExecuteNonqueryOperationCompleted(ByVal arg As Object)
            ' Without a handler the reply is discarded; otherwise the framework's results, error,
            ' cancellation flag and user state become a typed argument.
            If (Not (Me.WS_ExecuteNonqueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WS_ExecuteNonqueryCompleted(Me, New WS_ExecuteNonqueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WS_Open_Data", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WS_Open_Data(ByVal Form_Name As String, ByRef Data_Table As String, ByVal QueryString As String, ByVal Params As String, ByRef ErrorObject As String) As Boolean
            ' The array order follows the parameter list, so Data_Table is sent second even though
            ' it is an output.
            Dim results() As Object = Me.Invoke("WS_Open_Data", New Object() {Form_Name, Data_Table, QueryString, Params, ErrorObject})
            ' Slot 1 is Data_Table because it is the first ByRef parameter; ErrorObject, the
            ' second, is slot 2.
            Data_Table = CType(results(1),String)
            ErrorObject = CType(results(2),String)
            Return CType(results(0),Boolean)
        End Function

        Public Overloads Sub WS_Open_DataAsync(ByVal Form_Name As String, ByVal Data_Table As String, ByVal QueryString As String, ByVal Params As String, ByVal ErrorObject As String)
            Me.WS_Open_DataAsync(Form_Name, Data_Table, QueryString, Params, ErrorObject, Nothing)
        End Sub

        Public Overloads Sub WS_Open_DataAsync(ByVal Form_Name As String, ByVal Data_Table As String, ByVal QueryString As String, ByVal Params As String, ByVal ErrorObject As String, ByVal userState As Object)
            If (Me.WS_Open_DataOperationCompleted Is Nothing) Then
                Me.WS_Open_DataOperationCompleted = AddressOf Me.OnWS_Open_DataOperationCompleted
            End If
            ' Any reply or error for this call arrives through OnWS_Open_DataOperationCompleted,
            ' tagged with userState.
            Me.InvokeAsync("WS_Open_Data", New Object() {Form_Name, Data_Table, QueryString, Params, ErrorObject}, Me.WS_Open_DataOperationCompleted, userState)
        End Sub

        Private Sub OnWS_Open_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.WS_Open_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WS_Open_DataCompleted(Me, New WS_Open_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WS_Find_Data", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WS_Find_Data(ByVal Form_Name As String, ByVal QueryString As String, ByVal Params As String, ByRef Find_Results As String, ByRef ErrorObject As String) As Object
            ' Find_Results and ErrorObject are sent with their current values and overwritten from
            ' the reply.
            Dim results() As Object = Me.Invoke("WS_Find_Data", New Object() {Form_Name, QueryString, Params, Find_Results, ErrorObject})
            Find_Results = CType(results(1),String)
            ErrorObject = CType(results(2),String)
            ' The return value is passed on uncast as Object, so the caller has to test its
            ' runtime type before using it.
            Return results(0)
        End Function

        Public Overloads Sub WS_Find_DataAsync(ByVal Form_Name As String, ByVal QueryString As String, ByVal Params As String, ByVal Find_Results As String, ByVal ErrorObject As String)
            Me.WS_Find_DataAsync(Form_Name, QueryString, Params, Find_Results, ErrorObject, Nothing)
        End Sub

        Public Overloads Sub WS_Find_DataAsync(ByVal Form_Name As String, ByVal QueryString As String, ByVal Params As String, ByVal Find_Results As String, ByVal ErrorObject As String, ByVal userState As Object)
            If (Me.WS_Find_DataOperationCompleted Is Nothing) Then
                Me.WS_Find_DataOperationCompleted = AddressOf Me.OnWS_Find_DataOperationCompleted
            End If
            ' The outputs are passed by value, so the find results and error text are available
            ' only through the completed event's properties.
            Me.InvokeAsync("WS_Find_Data", New Object() {Form_Name, QueryString, Params, Find_Results, ErrorObject}, Me.WS_Find_DataOperationCompleted, userState)
        End Sub

        Private Sub OnWS_Find_DataOperationCompleted(ByVal arg As Object)
            If (Not (Me.WS_Find_DataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WS_Find_DataCompleted(Me, New WS_Find_DataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WS_Check_Server", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WS_Check_Server() As Boolean
            ' Takes no parameters and casts slot 0 to Boolean, so an empty reply value fails the
            ' cast.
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
            ' Uses the same lazily created callback on every call; passing userState lets the
            ' caller cancel this call with CancelAsync.
            Me.InvokeAsync("WS_Check_Server", New Object(-1) {}, Me.WS_Check_ServerOperationCompleted, userState)
        End Sub

        Private Sub OnWS_Check_ServerOperationCompleted(ByVal arg As Object)
            ' Same forwarding as the other handlers: no subscriber means no event and the reply is
            ' lost.
            If (Not (Me.WS_Check_ServerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WS_Check_ServerCompleted(Me, New WS_Check_ServerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels only the pending call whose userState matches; its completed event reports
            ' Cancelled.
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only for a non-empty URL whose host is localhost (any case) and whose port
        ''' is at least 1024, so localhost:443 yields False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes this constructor throw, which then surfaces
            ' from the class constructor or the Url setter.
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
    Partial Public Class WS_ExecuteNonqueryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws if the call failed or was cancelled, so the results array is read only
                ' after success.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property ID_IDENTITY() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the identity text from slot 1, the first output parameter of the
                ' non-query operation.
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property ErrorObject() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Error text from slot 2; it is reachable only after a call that succeeded at the
                ' transport level, since failures throw above.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WS_Open_DataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property

        Public ReadOnly Property Data_Table() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 carries the opened data as a single string, mirroring the ByRef
                ' Data_Table of the blocking call.
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property ErrorObject() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Like the other getters, this throws first if the call failed or was cancelled.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WS_Find_DataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' The return value is exposed uncast, matching the Object return of the blocking
                ' WS_Find_Data.
                Return Me.results(0)
            End Get
        End Property

        Public ReadOnly Property Find_Results() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 holds the find results string returned by the service.
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property ErrorObject() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class WS_Check_ServerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to Boolean only after the failure and cancellation check has
                ' passed.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handlers receive the proxy as sender and read the outcome from the typed argument's
    ''' properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Check_ServerCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Check_ServerCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_ExecuteNonqueryCompletedEventHandler(ByVal sender As Object, ByVal e As WS_ExecuteNonqueryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Find_DataCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Find_DataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub WS_Open_DataCompletedEventHandler(ByVal sender As Object, ByVal e As WS_Open_DataCompletedEventArgs)
    
End Namespace
