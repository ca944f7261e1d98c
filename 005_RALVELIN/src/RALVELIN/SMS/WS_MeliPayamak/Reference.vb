Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_MeliPayamak
    
    ''' <summary>
    ''' This class is the proxy for the ActionsSoap binding. Each operation has a blocking function,
    ''' two Async overloads, a cached callback field, a private completion handler and a public
    ''' event. Adding an operation means adding all six with matching names. The username and
    ''' password travel as ordinary parameters in every request body. XmlInclude lets the serializer
    ''' handle BaseBL where a more general type is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ActionsSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Actions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one callback field. It stays Nothing until the first asynchronous
        ''' call of that operation.
        ''' </summary>
        Private GetBranchsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddBranchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveBranchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddBulk2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddNewBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkReceptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateBulkDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessagesReceptionsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RemoveBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTotalSentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetTodaySentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMultipleSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMultipleSMS2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSendBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMobileCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This flag is True once a caller has set UseDefaultCredentials, or when the first URL was
        ''' not local. While it is False, moving from a local URL to a non-local one turns default
        ''' credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from application settings, so retargeting the service is done
            ' there rather than in this code.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_MeliPayamak_Actions
            ' A local endpoint receives the current Windows identity by default. The flag stays
            ' False so that a later Url change can undo this.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This line must come after the previous one. Setting UseDefaultCredentials goes
                ' through the shadowing setter, which marks the flag as explicit. Clearing the
                ' flag again here lets a later move to a non-local URL turn default credentials
                ' back off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' When the first URL is not local, the flag is set to True. Later Url changes then
                ' never alter credentials unless a caller sets them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this object through a base-class reference sets
        ''' the base Url directly and skips the credential check in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url still holds the old address at this point, so the test must run
                ' before the assignment below. If it ran after, both checks would see the new
                ' address and the reset could never fire.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit flag stays False.
                    ' Default credentials were switched on only because the old endpoint was
                    ' local, so they are dropped when the URL points away from it. A caller who
                    ' set UseDefaultCredentials explicitly keeps their choice.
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
                ' Any assignment counts as explicit, even one that repeats the current value.
                ' After it, changes to Url never touch credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' This event is raised once for each asynchronous GetBranchs call, whether the call
        ''' succeeded, failed or was cancelled. It is raised only if a handler is attached when the
        ''' call ends.
        ''' </summary>
        Public Event GetBranchsCompleted As GetBranchsCompletedEventHandler
        
        Public Event AddBranchCompleted As AddBranchCompletedEventHandler
        
        Public Event AddNumberCompleted As AddNumberCompletedEventHandler
        
        Public Event RemoveBranchCompleted As RemoveBranchCompletedEventHandler
        
        Public Event GetBulkCountCompleted As GetBulkCountCompletedEventHandler
        
        Public Event AddBulkCompleted As AddBulkCompletedEventHandler
        
        Public Event AddBulk2Completed As AddBulk2CompletedEventHandler
        
        Public Event AddNewBulkCompleted As AddNewBulkCompletedEventHandler
        
        Public Event GetBulkReceptionsCompleted As GetBulkReceptionsCompletedEventHandler
        
        Public Event UpdateBulkDeliveryCompleted As UpdateBulkDeliveryCompletedEventHandler
        
        Public Event GetMessagesReceptionsCompleted As GetMessagesReceptionsCompletedEventHandler
        
        Public Event RemoveBulkCompleted As RemoveBulkCompletedEventHandler
        
        Public Event GetBulkStatusCompleted As GetBulkStatusCompletedEventHandler
        
        Public Event GetTotalSentCompleted As GetTotalSentCompletedEventHandler
        
        Public Event GetTodaySentCompleted As GetTodaySentCompletedEventHandler
        
        Public Event SendMultipleSMSCompleted As SendMultipleSMSCompletedEventHandler
        
        Public Event SendMultipleSMS2Completed As SendMultipleSMS2CompletedEventHandler
        
        Public Event GetBulkCompleted As GetBulkCompletedEventHandler
        
        Public Event GetSendBulkCompleted As GetSendBulkCompletedEventHandler
        
        Public Event GetMobileCountCompleted As GetMobileCountCompletedEventHandler
        
        ''' <summary>
        ''' With the wrapped literal style, each parameter name becomes an XML element name in the
        ''' request. Renaming a parameter therefore changes what the server receives. The action
        ''' string must also match the one the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBranchs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBranchs(ByVal username As String, ByVal password As String, ByVal owner As Integer) As Branchs()
            ' The string must equal this method's own name, because Invoke finds the SOAP
            ' description of the operation by that name. The object array must list the arguments
            ' in the declared parameter order.
            Dim results() As Object = Me.Invoke("GetBranchs", New Object() {username, password, owner})
            ' Index 0 of the response array holds the return value. This operation has no ByRef
            ' parameters, so no other indexes are read.
            Return CType(results(0),Branchs())
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState, so a call started through it cannot be
        ''' singled out by CancelAsync.
        ''' </summary>
        Public Overloads Sub GetBranchsAsync(ByVal username As String, ByVal password As String, ByVal owner As Integer)
            Me.GetBranchsAsync(username, password, owner, Nothing)
        End Sub
        
        Public Overloads Sub GetBranchsAsync(ByVal username As String, ByVal password As String, ByVal owner As Integer, ByVal userState As Object)
            ' The callback delegate is created on first use and reused for every later GetBranchs
            ' call on this instance.
            If (Me.GetBranchsOperationCompleted Is Nothing) Then
                Me.GetBranchsOperationCompleted = AddressOf Me.OnGetBranchsOperationCompleted
            End If
            ' The completion is posted through the operation captured at this call. The event is
            ' therefore raised on the caller's synchronization context, such as the UI thread in
            ' Windows Forms. A non-null userState must differ from that of every other pending
            ' call, or the call is rejected. The same userState is the key that CancelAsync uses.
            Me.InvokeAsync("GetBranchs", New Object() {username, password, owner}, Me.GetBranchsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBranchsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is discarded, including any error from the
            ' call.
            If (Not (Me.GetBranchsCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes InvokeCompletedEventArgs to this callback, which is
                ' why the cast holds. Results, Error, Cancelled and UserState are copied into the
                ' typed arguments unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBranchsCompleted(Me, New GetBranchsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddBranch(ByVal username As String, ByVal password As String, ByVal branchName As String, ByVal owner As Integer) As Integer
            ' The Integer result is whatever number the server returns. This client does not
            ' interpret it.
            Dim results() As Object = Me.Invoke("AddBranch", New Object() {username, password, branchName, owner})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddBranchAsync(ByVal username As String, ByVal password As String, ByVal branchName As String, ByVal owner As Integer)
            Me.AddBranchAsync(username, password, branchName, owner, Nothing)
        End Sub
        
        Public Overloads Sub AddBranchAsync(ByVal username As String, ByVal password As String, ByVal branchName As String, ByVal owner As Integer, ByVal userState As Object)
            If (Me.AddBranchOperationCompleted Is Nothing) Then
                Me.AddBranchOperationCompleted = AddressOf Me.OnAddBranchOperationCompleted
            End If
            ' The argument array order must match the blocking AddBranch's parameter order, or
            ' values land in the wrong elements.
            Me.InvokeAsync("AddBranch", New Object() {username, password, branchName, owner}, Me.AddBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddBranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddBranchCompleted(Me, New AddBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNumber(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal mobileNumbers() As String) As Integer
            ' mobileNumbers is sent as a repeated element, one per entry, in array order.
            Dim results() As Object = Me.Invoke("AddNumber", New Object() {username, password, branchId, mobileNumbers})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddNumberAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal mobileNumbers() As String)
            Me.AddNumberAsync(username, password, branchId, mobileNumbers, Nothing)
        End Sub
        
        Public Overloads Sub AddNumberAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal mobileNumbers() As String, ByVal userState As Object)
            If (Me.AddNumberOperationCompleted Is Nothing) Then
                Me.AddNumberOperationCompleted = AddressOf Me.OnAddNumberOperationCompleted
            End If
            Me.InvokeAsync("AddNumber", New Object() {username, password, branchId, mobileNumbers}, Me.AddNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddNumberCompleted(Me, New AddNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RemoveBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveBranch(ByVal username As String, ByVal password As String, ByVal branchId As Integer) As Integer
            ' Only the branch id is sent. Branch names play no part in removal.
            Dim results() As Object = Me.Invoke("RemoveBranch", New Object() {username, password, branchId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub RemoveBranchAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer)
            Me.RemoveBranchAsync(username, password, branchId, Nothing)
        End Sub
        
        Public Overloads Sub RemoveBranchAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal userState As Object)
            If (Me.RemoveBranchOperationCompleted Is Nothing) Then
                Me.RemoveBranchOperationCompleted = AddressOf Me.OnRemoveBranchOperationCompleted
            End If
            Me.InvokeAsync("RemoveBranch", New Object() {username, password, branchId}, Me.RemoveBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveBranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveBranchCompleted(Me, New RemoveBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkCount(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String) As Integer
            ' GetMobileCount takes the same five arguments in the same order. Only the operation
            ' name differs. rangeFrom and rangeTo are strings passed through unchanged.
            Dim results() As Object = Me.Invoke("GetBulkCount", New Object() {username, password, branch, rangeFrom, rangeTo})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetBulkCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String)
            Me.GetBulkCountAsync(username, password, branch, rangeFrom, rangeTo, Nothing)
        End Sub
        
        Public Overloads Sub GetBulkCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal userState As Object)
            If (Me.GetBulkCountOperationCompleted Is Nothing) Then
                Me.GetBulkCountOperationCompleted = AddressOf Me.OnGetBulkCountOperationCompleted
            End If
            Me.InvokeAsync("GetBulkCount", New Object() {username, password, branch, rangeFrom, rangeTo}, Me.GetBulkCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBulkCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkCountCompleted(Me, New GetBulkCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddBulk(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer) As Integer
            ' DateToSend is a Date, written as an XML dateTime. Its Kind decides whether a
            ' time-zone offset appears, so a Local, Utc or Unspecified value produces different
            ' text for the same clock time.
            Dim results() As Object = Me.Invoke("AddBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer)
            Me.AddBulkAsync(username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom, Nothing)
        End Sub
        
        Public Overloads Sub AddBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer, ByVal userState As Object)
            If (Me.AddBulkOperationCompleted Is Nothing) Then
                Me.AddBulkOperationCompleted = AddressOf Me.OnAddBulkOperationCompleted
            End If
            ' All twelve values must stay in the same order as in the blocking AddBulk, because
            ' the same operation description is used for both forms.
            Me.InvokeAsync("AddBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom}, Me.AddBulkOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddBulkCompleted(Me, New AddBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This matches AddBulk except that DateToSend is a String, passed through unchanged. The
        ''' client applies no date format, so the text must already be in whatever form the server
        ''' expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddBulk2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddBulk2(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As String, ByVal requestCount As Integer, ByVal rowFrom As Integer) As Integer
            Dim results() As Object = Me.Invoke("AddBulk2", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddBulk2Async(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As String, ByVal requestCount As Integer, ByVal rowFrom As Integer)
            Me.AddBulk2Async(username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom, Nothing)
        End Sub
        
        Public Overloads Sub AddBulk2Async(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As String, ByVal requestCount As Integer, ByVal rowFrom As Integer, ByVal userState As Object)
            If (Me.AddBulk2OperationCompleted Is Nothing) Then
                Me.AddBulk2OperationCompleted = AddressOf Me.OnAddBulk2OperationCompleted
            End If
            ' The argument order mirrors AddBulk2, with DateToSend passed as text.
            Me.InvokeAsync("AddBulk2", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom}, Me.AddBulk2OperationCompleted, userState)
        End Sub
        
        Private Sub OnAddBulk2OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddBulk2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddBulk2Completed(Me, New AddBulk2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddNewBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNewBulk(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer) As Integer
            ' The parameters are identical to AddBulk, including the Date type of DateToSend. Only
            ' the operation called differs.
            Dim results() As Object = Me.Invoke("AddNewBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddNewBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer)
            Me.AddNewBulkAsync(username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom, Nothing)
        End Sub
        
        Public Overloads Sub AddNewBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer, ByVal userState As Object)
            If (Me.AddNewBulkOperationCompleted Is Nothing) Then
                Me.AddNewBulkOperationCompleted = AddressOf Me.OnAddNewBulkOperationCompleted
            End If
            ' The argument order mirrors AddNewBulk.
            Me.InvokeAsync("AddNewBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom}, Me.AddNewBulkOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddNewBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddNewBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddNewBulkCompleted(Me, New AddNewBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkReceptions", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkReceptions(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal fromRows As Integer) As BulkReceptions()
            ' fromRows is sent as given. This client does no paging of its own, so callers advance
            ' it themselves when they need further rows.
            Dim results() As Object = Me.Invoke("GetBulkReceptions", New Object() {username, password, bulkId, fromRows})
            Return CType(results(0),BulkReceptions())
        End Function
        
        Public Overloads Sub GetBulkReceptionsAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal fromRows As Integer)
            Me.GetBulkReceptionsAsync(username, password, bulkId, fromRows, Nothing)
        End Sub
        
        Public Overloads Sub GetBulkReceptionsAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal fromRows As Integer, ByVal userState As Object)
            If (Me.GetBulkReceptionsOperationCompleted Is Nothing) Then
                Me.GetBulkReceptionsOperationCompleted = AddressOf Me.OnGetBulkReceptionsOperationCompleted
            End If
            Me.InvokeAsync("GetBulkReceptions", New Object() {username, password, bulkId, fromRows}, Me.GetBulkReceptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBulkReceptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkReceptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkReceptionsCompleted(Me, New GetBulkReceptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateBulkDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateBulkDelivery(ByVal username As String, ByVal password As String, ByVal bulkId As Integer) As Integer
            ' Only the bulk id is sent, and the returned Integer is passed back unchanged.
            Dim results() As Object = Me.Invoke("UpdateBulkDelivery", New Object() {username, password, bulkId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub UpdateBulkDeliveryAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer)
            Me.UpdateBulkDeliveryAsync(username, password, bulkId, Nothing)
        End Sub
        
        Public Overloads Sub UpdateBulkDeliveryAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal userState As Object)
            If (Me.UpdateBulkDeliveryOperationCompleted Is Nothing) Then
                Me.UpdateBulkDeliveryOperationCompleted = AddressOf Me.OnUpdateBulkDeliveryOperationCompleted
            End If
            Me.InvokeAsync("UpdateBulkDelivery", New Object() {username, password, bulkId}, Me.UpdateBulkDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateBulkDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateBulkDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateBulkDeliveryCompleted(Me, New UpdateBulkDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesReceptions", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesReceptions(ByVal username As String, ByVal password As String, ByVal msgId As Long, ByVal fromRows As Integer) As MsgReceptions()
            ' msgId is a Long here, while the bulk ids of the other operations are Integers.
            ' Narrowing it would overflow for values above Integer.MaxValue.
            Dim results() As Object = Me.Invoke("GetMessagesReceptions", New Object() {username, password, msgId, fromRows})
            Return CType(results(0),MsgReceptions())
        End Function
        
        Public Overloads Sub GetMessagesReceptionsAsync(ByVal username As String, ByVal password As String, ByVal msgId As Long, ByVal fromRows As Integer)
            Me.GetMessagesReceptionsAsync(username, password, msgId, fromRows, Nothing)
        End Sub
        
        Public Overloads Sub GetMessagesReceptionsAsync(ByVal username As String, ByVal password As String, ByVal msgId As Long, ByVal fromRows As Integer, ByVal userState As Object)
            If (Me.GetMessagesReceptionsOperationCompleted Is Nothing) Then
                Me.GetMessagesReceptionsOperationCompleted = AddressOf Me.OnGetMessagesReceptionsOperationCompleted
            End If
            Me.InvokeAsync("GetMessagesReceptions", New Object() {username, password, msgId, fromRows}, Me.GetMessagesReceptionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessagesReceptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesReceptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesReceptionsCompleted(Me, New GetMessagesReceptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RemoveBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveBulk(ByVal username As String, ByVal password As String, ByVal bulkId As Integer) As Integer
            ' Only the bulk id is sent, and the returned Integer is passed back unchanged.
            Dim results() As Object = Me.Invoke("RemoveBulk", New Object() {username, password, bulkId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub RemoveBulkAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer)
            Me.RemoveBulkAsync(username, password, bulkId, Nothing)
        End Sub
        
        Public Overloads Sub RemoveBulkAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal userState As Object)
            If (Me.RemoveBulkOperationCompleted Is Nothing) Then
                Me.RemoveBulkOperationCompleted = AddressOf Me.OnRemoveBulkOperationCompleted
            End If
            Me.InvokeAsync("RemoveBulk", New Object() {username, password, bulkId}, Me.RemoveBulkOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoveBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveBulkCompleted(Me, New RemoveBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkStatus(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByRef sent As Integer, ByRef failed As Integer, ByRef status As Byte) As Integer
            ' The current values of sent, failed and status are sent in the request as well. In
            ' the response array, index 0 holds the return value and indexes 1 to 3 hold the ByRef
            ' parameters in declared order. Reordering those parameters shifts these indexes.
            Dim results() As Object = Me.Invoke("GetBulkStatus", New Object() {username, password, bulkId, sent, failed, status})
            sent = CType(results(1),Integer)
            failed = CType(results(2),Integer)
            status = CType(results(3),Byte)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' These parameters are ByVal here, so the asynchronous form cannot write values back. The
        ''' sent, failed and status results arrive only through the completed event.
        ''' </summary>
        Public Overloads Sub GetBulkStatusAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal sent As Integer, ByVal failed As Integer, ByVal status As Byte)
            Me.GetBulkStatusAsync(username, password, bulkId, sent, failed, status, Nothing)
        End Sub
        
        Public Overloads Sub GetBulkStatusAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal sent As Integer, ByVal failed As Integer, ByVal status As Byte, ByVal userState As Object)
            If (Me.GetBulkStatusOperationCompleted Is Nothing) Then
                Me.GetBulkStatusOperationCompleted = AddressOf Me.OnGetBulkStatusOperationCompleted
            End If
            ' The values of sent, failed and status given here are serialized into the request
            ' exactly as in the blocking form.
            Me.InvokeAsync("GetBulkStatus", New Object() {username, password, bulkId, sent, failed, status}, Me.GetBulkStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBulkStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkStatusCompleted(Me, New GetBulkStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTotalSent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTotalSent(ByVal username As String, ByVal password As String) As Integer
            ' Only the credentials are sent. The count is whatever the server reports for that
            ' account.
            Dim results() As Object = Me.Invoke("GetTotalSent", New Object() {username, password})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetTotalSentAsync(ByVal username As String, ByVal password As String)
            Me.GetTotalSentAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetTotalSentAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetTotalSentOperationCompleted Is Nothing) Then
                Me.GetTotalSentOperationCompleted = AddressOf Me.OnGetTotalSentOperationCompleted
            End If
            Me.InvokeAsync("GetTotalSent", New Object() {username, password}, Me.GetTotalSentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTotalSentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTotalSentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTotalSentCompleted(Me, New GetTotalSentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTodaySent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTodaySent(ByVal username As String, ByVal password As String) As Integer
            ' Only the credentials are sent. This client does not decide which day counts as
            ' today.
            Dim results() As Object = Me.Invoke("GetTodaySent", New Object() {username, password})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetTodaySentAsync(ByVal username As String, ByVal password As String)
            Me.GetTodaySentAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetTodaySentAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetTodaySentOperationCompleted Is Nothing) Then
                Me.GetTodaySentOperationCompleted = AddressOf Me.OnGetTodaySentOperationCompleted
            End If
            Me.InvokeAsync("GetTodaySent", New Object() {username, password}, Me.GetTodaySentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTodaySentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTodaySentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTodaySentCompleted(Me, New GetTodaySentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute serializes status as a single base64 text element rather than one element
        ''' per byte. Whatever recId and status hold on entry is sent, and the arrays are then
        ''' replaced with the server's values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMultipleSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMultipleSMS(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte) As Integer()
            Dim results() As Object = Me.Invoke("SendMultipleSMS", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' Index 1 holds recId and index 2 holds status, matching the order of the ByRef
            ' parameters. Index 0 holds the returned Integer array.
            recId = CType(results(1),Long())
            status = CType(results(2),Byte())
            Return CType(results(0),Integer())
        End Function
        
        ''' <summary>
        ''' The arrays passed here are sent but never updated. The recId and status results come
        ''' only through the completed event.
        ''' </summary>
        Public Overloads Sub SendMultipleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte)
            Me.SendMultipleSMSAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        Public Overloads Sub SendMultipleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal userState As Object)
            If (Me.SendMultipleSMSOperationCompleted Is Nothing) Then
                Me.SendMultipleSMSOperationCompleted = AddressOf Me.OnSendMultipleSMSOperationCompleted
            End If
            ' recId and status are serialized into the request even though this overload cannot
            ' receive their returned values.
            Me.InvokeAsync("SendMultipleSMS", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendMultipleSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMultipleSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMultipleSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMultipleSMSCompleted(Me, New SendMultipleSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This matches SendMultipleSMS except that from is an array rather than a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMultipleSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMultipleSMS2(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from() As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte) As Integer()
            Dim results() As Object = Me.Invoke("SendMultipleSMS2", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            recId = CType(results(1),Long())
            ' The indexes follow the same order as in SendMultipleSMS. Changing the ByRef
            ' parameter order on either method breaks these casts.
            status = CType(results(2),Byte())
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub SendMultipleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from() As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte)
            Me.SendMultipleSMS2Async(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        Public Overloads Sub SendMultipleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from() As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal userState As Object)
            If (Me.SendMultipleSMS2OperationCompleted Is Nothing) Then
                Me.SendMultipleSMS2OperationCompleted = AddressOf Me.OnSendMultipleSMS2OperationCompleted
            End If
            ' The from array is sent as one element per entry, like to and text.
            Me.InvokeAsync("SendMultipleSMS2", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendMultipleSMS2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMultipleSMS2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMultipleSMS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMultipleSMS2Completed(Me, New SendMultipleSMS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulk(ByVal username As String, ByVal password As String) As BulkGridList()
            ' GetSendBulk has the same shape and return type. Only the operation name differs.
            Dim results() As Object = Me.Invoke("GetBulk", New Object() {username, password})
            Return CType(results(0),BulkGridList())
        End Function
        
        Public Overloads Sub GetBulkAsync(ByVal username As String, ByVal password As String)
            Me.GetBulkAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetBulkAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetBulkOperationCompleted Is Nothing) Then
                Me.GetBulkOperationCompleted = AddressOf Me.OnGetBulkOperationCompleted
            End If
            Me.InvokeAsync("GetBulk", New Object() {username, password}, Me.GetBulkOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkCompleted(Me, New GetBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSendBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSendBulk(ByVal username As String, ByVal password As String) As BulkGridList()
            ' This has the same shape and return type as GetBulk.
            Dim results() As Object = Me.Invoke("GetSendBulk", New Object() {username, password})
            Return CType(results(0),BulkGridList())
        End Function
        
        Public Overloads Sub GetSendBulkAsync(ByVal username As String, ByVal password As String)
            Me.GetSendBulkAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetSendBulkAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetSendBulkOperationCompleted Is Nothing) Then
                Me.GetSendBulkOperationCompleted = AddressOf Me.OnGetSendBulkOperationCompleted
            End If
            Me.InvokeAsync("GetSendBulk", New Object() {username, password}, Me.GetSendBulkOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSendBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSendBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSendBulkCompleted(Me, New GetSendBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMobileCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMobileCount(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String) As Integer
            ' This takes the same argument list as GetBulkCount. Only the operation name differs.
            Dim results() As Object = Me.Invoke("GetMobileCount", New Object() {username, password, branch, rangeFrom, rangeTo})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetMobileCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String)
            Me.GetMobileCountAsync(username, password, branch, rangeFrom, rangeTo, Nothing)
        End Sub
        
        Public Overloads Sub GetMobileCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal userState As Object)
            If (Me.GetMobileCountOperationCompleted Is Nothing) Then
                Me.GetMobileCountOperationCompleted = AddressOf Me.OnGetMobileCountOperationCompleted
            End If
            Me.InvokeAsync("GetMobileCount", New Object() {username, password, branch, rangeFrom, rangeTo}, Me.GetMobileCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMobileCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMobileCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMobileCountCompleted(Me, New GetMobileCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base member is protected, and shadowing it makes it public. It cancels only the
        ''' pending call that was started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' A missing address is treated as non-local without being parsed.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address throws UriFormatException here. Because both the
            ' constructor and the Url setter call this function, they throw it too.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
