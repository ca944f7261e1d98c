Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Sync_Server

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WS_DataSoap", [Namespace]:="http://sync.example:7070/")>  _
    Public Class WS_Data
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Private _Get_UpdateOperationCompleted As System.Threading.SendOrPostCallback

        Private useDefaultCredentialsSetExplicitly As Boolean

        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Assets_localhost_WS_Data
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking the credentials as set here keeps the Url setter from ever changing them
                ' later for a non-local start address.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are turned off only when they were switched on automatically
                ' for a localhost address and the new address is not local, so a value the caller
                ' set stays in place.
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
                ' Any assignment, even False, stops later Url changes from resetting this value.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        Public Event _Get_UpdateCompleted As _Get_UpdateCompletedEventHandler

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://sync.example:7070/_Get_Update", RequestNamespace:="http://sync.example:7070/", ResponseNamespace:="http://sync.example:7070/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _Get_Update(ByVal Dore_Maly As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' The response element is base64 text, which arrives here already decoded into bytes.
            Dim results() As Object = Me.Invoke("_Get_Update", New Object() {Dore_Maly})
            Return CType(results(0),Byte())
        End Function

        Public Overloads Sub _Get_UpdateAsync(ByVal Dore_Maly As String)
            Me._Get_UpdateAsync(Dore_Maly, Nothing)
        End Sub

        Public Overloads Sub _Get_UpdateAsync(ByVal Dore_Maly As String, ByVal userState As Object)
            ' The callback is created once and reused for every later background call.
            If (Me._Get_UpdateOperationCompleted Is Nothing) Then
                Me._Get_UpdateOperationCompleted = AddressOf Me.On_Get_UpdateOperationCompleted
            End If
            Me.InvokeAsync("_Get_Update", New Object() {Dore_Maly}, Me._Get_UpdateOperationCompleted, userState)
        End Sub

        Private Sub On_Get_UpdateOperationCompleted(ByVal arg As Object)
            ' With no handler attached the outcome, including any error, is dropped.
            If (Not (Me._Get_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent _Get_UpdateCompleted(Me, New _Get_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Cancels only the pending call started with the same userState object.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws here rather than returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Counts as local only for host "localhost" on port 1024 or above; "localhost" on port
            ' 80 returns False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _Get_UpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Byte()
            Get
                ' Throws if the call failed or was cancelled, before the empty results array is
                ' read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub _Get_UpdateCompletedEventHandler(ByVal sender As Object, ByVal e As _Get_UpdateCompletedEventArgs)
End Namespace
