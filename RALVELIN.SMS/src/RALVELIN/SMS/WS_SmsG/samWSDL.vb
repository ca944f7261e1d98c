' Wraps a remote SOAP SMS service in a client class. Each remote operation has a blocking method
' that calls Invoke and unpacks the reply array into ByRef outputs, plus two Async overloads that
' pass the same argument array to InvokeAsync. Async completions come back through one cached
' SendOrPostCallback per operation, which wraps the result in an operation-specific EventArgs and
' raises the matching Completed event. The endpoint URL comes from application settings in the
' constructor. The shadowed Url and UseDefaultCredentials properties share a flag that decides
' whether default credentials are turned off when the URL moves away from a localhost port of 1024
' or higher.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_SmsG
    
    ''' <summary>
    ''' SoapIncludeAttribute registers gMessageArray with the SOAP serializer, so that getMessages
    ''' can deserialize the gMessageArray array in its reply. The binding attribute ties every
    ''' SoapRpcMethod below to the named binding and namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="samWSDLBinding", [Namespace]:="http://ecosms.ir/webservice/"),  _
     System.Xml.Serialization.SoapIncludeAttribute(GetType(gMessageArray))>  _
    Public Class samWSDL
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The callback fields in this block are created lazily by their Async method on its first
        ''' call and reused after that. Nothing means that operation has not yet been started
        ''' asynchronously on this instance.
        ''' </summary>
        Private send_MySendCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private sendOTP_MySendOTPCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private reserveAdd_MyreserveAddCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private reserveDel_MyreserveDelCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private multiSend_MymultiSendCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private getMessageStatuses_MygetMessageStatusesCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private getMessages_MygetMessagesCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private accountInfo_MyaccountInfoCompletedDelegate As System.Threading.SendOrPostCallback
        
        Private customerSharj_MycustomerSharjCompletedDelegate As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has chosen credentials through the shadowed UseDefaultCredentials
        ''' setter, or when the constructor's URL is not local. While it is False, the Url setter
        ''' may turn default credentials off by itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url property runs its setter, but the local-to-remote
            ' check there cannot fire yet because the base URL starts unset and
            ' IsLocalFileSystemWebService returns False for Nothing.
            Me.Url = Global.My.MySettings.Default.RALVELIN_SMS_WS_SmsG_samWSDL
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which also sets the flag to True, so the
                ' next line must reset it to False. Without that reset, a later move to a remote
                ' URL would keep default credentials switched on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a configured remote endpoint, credential handling is left entirely to the
                ' caller and the Url setter never changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that switching endpoints can also adjust credentials; callers
        ''' holding a base-typed reference bypass this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is overwritten only after the check, because the check must read
                ' the old value through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Setting through this shadow marks the choice as explicit, so later Url changes
                ' stop overriding it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised from the matching callback once InvokeAsync finishes;
        ''' only handlers attached at that moment receive the result.
        ''' </summary>
        Public Event sendCompleted As sendCompletedEventHandler
        
        Public Event sendOTPCompleted As sendOTPCompletedEventHandler
        
        Public Event reserveAddCompleted As reserveAddCompletedEventHandler
        
        Public Event reserveDelCompleted As reserveDelCompletedEventHandler
        
        Public Event multiSendCompleted As multiSendCompletedEventHandler
        
        Public Event getMessageStatusesCompleted As getMessageStatusesCompletedEventHandler
        
        Public Event getMessagesCompleted As getMessagesCompletedEventHandler
        
        Public Event accountInfoCompleted As accountInfoCompletedEventHandler
        
        Public Event customerSharjCompleted As customerSharjCompletedEventHandler
        
        ''' <summary>
        ''' The status integer is the SOAP return element, and identifier and status_message arrive
        ''' as output parts of the same reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#send", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function [send](ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByRef identifier As Long, ByRef status_message As String) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' Invoke serializes the inputs in this order as RPC parameters. The array it returns
            ' holds the return value at index 0 and the output parameters after it in declaration
            ' order, so index 1 is identifier and index 2 is status_message.
            Dim results() As Object = Me.Invoke("send", New Object() {username, password, [to], from, message})
            identifier = CType(results(1),Long)
            status_message = CType(results(2),String)
            ' Option Strict On requires these explicit CType conversions from Object; a reply
            ' whose element types differ fails here at run time.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub sendAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String)
            ' Completion events from this overload carry Nothing as UserState, so overlapping
            ' calls cannot be told apart by state.
            Me.sendAsync(username, password, [to], from, message, Nothing)
        End Sub
        
        Public Overloads Sub sendAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal userState As Object)
            ' Caching the delegate means repeated calls reuse one callback instead of allocating a
            ' new one each time.
            If (Me.send_MySendCompletedDelegate Is Nothing) Then
                Me.send_MySendCompletedDelegate = AddressOf Me.Onsend_MySendCompleted
            End If
            ' Returns at once. The reply is delivered later through the cached callback, with
            ' userState passed back unchanged in the event arguments.
            Me.InvokeAsync("send", New Object() {username, password, [to], from, message}, Me.send_MySendCompletedDelegate, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync completes, on the synchronization context that was captured when
        ''' the call started. arg is the InvokeCompletedEventArgs holding results, error,
        ''' cancellation flag and user state.
        ''' </summary>
        Private Sub Onsend_MySendCompleted(ByVal arg As Object)
            ' sendCompletedEvent is the hidden backing field VB creates for the event. Checking it
            ' avoids building event arguments when nobody is subscribed.
            If (Not (Me.sendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed as they are, so subscribers must check
                ' Error and Cancelled before reading results.
                RaiseEvent sendCompleted(Me, New sendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same reply layout as send (status, identifier, status_message), but the request carries
        ''' an Integer token in place of the sender field.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#sendotp", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function [sendOTP](ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal token As Integer, ByVal message As String, ByRef identifier As Long, ByRef status_message As String) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            Dim results() As Object = Me.Invoke("sendOTP", New Object() {username, password, [to], token, message})
            identifier = CType(results(1),Long)
            status_message = CType(results(2),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub sendOTPAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal token As Integer, ByVal message As String)
            Me.sendOTPAsync(username, password, [to], token, message, Nothing)
        End Sub
        
        Public Overloads Sub sendOTPAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal token As Integer, ByVal message As String, ByVal userState As Object)
            If (Me.sendOTP_MySendOTPCompletedDelegate Is Nothing) Then
                Me.sendOTP_MySendOTPCompletedDelegate = AddressOf Me.OnsendOTP_MySendOTPCompleted
            End If
            Me.InvokeAsync("sendOTP", New Object() {username, password, [to], token, message}, Me.sendOTP_MySendOTPCompletedDelegate, userState)
        End Sub
        
        Private Sub OnsendOTP_MySendOTPCompleted(ByVal arg As Object)
            If (Not (Me.sendOTPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendOTPCompleted(Me, New sendOTPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The date is sent as an Integer. The reply puts reserve_ID at index 1 and status_message
        ''' at index 2; reserve_ID has the same name and type as the value reserveDel accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#reserveAdd", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function reserveAdd(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal [date] As Integer, ByRef reserve_ID As Integer, ByRef status_message As String) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            Dim results() As Object = Me.Invoke("reserveAdd", New Object() {username, password, [to], from, message, [date]})
            reserve_ID = CType(results(1),Integer)
            status_message = CType(results(2),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub reserveAddAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal [date] As Integer)
            Me.reserveAddAsync(username, password, [to], from, message, [date], Nothing)
        End Sub
        
        Public Overloads Sub reserveAddAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal message As String, ByVal [date] As Integer, ByVal userState As Object)
            If (Me.reserveAdd_MyreserveAddCompletedDelegate Is Nothing) Then
                Me.reserveAdd_MyreserveAddCompletedDelegate = AddressOf Me.OnreserveAdd_MyreserveAddCompleted
            End If
            Me.InvokeAsync("reserveAdd", New Object() {username, password, [to], from, message, [date]}, Me.reserveAdd_MyreserveAddCompletedDelegate, userState)
        End Sub
        
        Private Sub OnreserveAdd_MyreserveAddCompleted(ByVal arg As Object)
            If (Not (Me.reserveAddCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reserveAddCompleted(Me, New reserveAddCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#reserveDel", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function reserveDel(ByVal username As String, ByVal password As String, ByVal reserve_ID As Integer, ByRef status_message As String) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            ' This reply has only two parts, so status_message is read from index 1, not index 2
            ' as in the send-style operations.
            Dim results() As Object = Me.Invoke("reserveDel", New Object() {username, password, reserve_ID})
            status_message = CType(results(1),String)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub reserveDelAsync(ByVal username As String, ByVal password As String, ByVal reserve_ID As Integer)
            Me.reserveDelAsync(username, password, reserve_ID, Nothing)
        End Sub
        
        Public Overloads Sub reserveDelAsync(ByVal username As String, ByVal password As String, ByVal reserve_ID As Integer, ByVal userState As Object)
            If (Me.reserveDel_MyreserveDelCompletedDelegate Is Nothing) Then
                Me.reserveDel_MyreserveDelCompletedDelegate = AddressOf Me.OnreserveDel_MyreserveDelCompleted
            End If
            Me.InvokeAsync("reserveDel", New Object() {username, password, reserve_ID}, Me.reserveDel_MyreserveDelCompletedDelegate, userState)
        End Sub
        
        Private Sub OnreserveDel_MyreserveDelCompleted(ByVal arg As Object)
            If (Not (Me.reserveDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent reserveDelCompleted(Me, New reserveDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recipients and message texts travel as arrays in one request. The reply returns two Long
        ''' arrays, send_results and identifiers, after the status at index 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#multiSend", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function multiSend(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal message() As String, ByRef send_results() As Long, ByRef identifiers() As Long) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            Dim results() As Object = Me.Invoke("multiSend", New Object() {username, password, [to], from, message})
            ' The CType from Object to Long() needs the reply element to deserialize as a Long
            ' array; any other array type fails the conversion.
            send_results = CType(results(1),Long())
            identifiers = CType(results(2),Long())
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub multiSendAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal message() As String)
            Me.multiSendAsync(username, password, [to], from, message, Nothing)
        End Sub
        
        Public Overloads Sub multiSendAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal message() As String, ByVal userState As Object)
            If (Me.multiSend_MymultiSendCompletedDelegate Is Nothing) Then
                Me.multiSend_MymultiSendCompletedDelegate = AddressOf Me.OnmultiSend_MymultiSendCompleted
            End If
            Me.InvokeAsync("multiSend", New Object() {username, password, [to], from, message}, Me.multiSend_MymultiSendCompletedDelegate, userState)
        End Sub
        
        Private Sub OnmultiSend_MymultiSendCompleted(ByVal arg As Object)
            If (Not (Me.multiSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent multiSendCompleted(Me, New multiSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#getMessageStatuses", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function getMessageStatuses(ByVal username As String, ByVal password As String, ByVal identifiers() As Long, ByRef statuses() As Long) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            Dim results() As Object = Me.Invoke("getMessageStatuses", New Object() {username, password, identifiers})
            statuses = CType(results(1),Long())
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub getMessageStatusesAsync(ByVal username As String, ByVal password As String, ByVal identifiers() As Long)
            Me.getMessageStatusesAsync(username, password, identifiers, Nothing)
        End Sub
        
        Public Overloads Sub getMessageStatusesAsync(ByVal username As String, ByVal password As String, ByVal identifiers() As Long, ByVal userState As Object)
            If (Me.getMessageStatuses_MygetMessageStatusesCompletedDelegate Is Nothing) Then
                Me.getMessageStatuses_MygetMessageStatusesCompletedDelegate = AddressOf Me.OngetMessageStatuses_MygetMessageStatusesCompleted
            End If
            Me.InvokeAsync("getMessageStatuses", New Object() {username, password, identifiers}, Me.getMessageStatuses_MygetMessageStatusesCompletedDelegate, userState)
        End Sub
        
        Private Sub OngetMessageStatuses_MygetMessageStatusesCompleted(ByVal arg As Object)
            If (Not (Me.getMessageStatusesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMessageStatusesCompleted(Me, New getMessageStatusesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#getMessages", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal time As Integer, ByVal [new] As Boolean, ByVal from As String, ByVal [to] As String, ByRef count As Integer, ByRef messages() As gMessageArray) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            Dim results() As Object = Me.Invoke("getMessages", New Object() {username, password, time, [new], from, [to]})
            count = CType(results(1),Integer)
            ' The messages array is typed through the gMessageArray type registered by SoapInclude
            ' on the class.
            messages = CType(results(2),gMessageArray())
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal time As Integer, ByVal [new] As Boolean, ByVal from As String, ByVal [to] As String)
            Me.getMessagesAsync(username, password, time, [new], from, [to], Nothing)
        End Sub
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal time As Integer, ByVal [new] As Boolean, ByVal from As String, ByVal [to] As String, ByVal userState As Object)
            If (Me.getMessages_MygetMessagesCompletedDelegate Is Nothing) Then
                Me.getMessages_MygetMessagesCompletedDelegate = AddressOf Me.OngetMessages_MygetMessagesCompleted
            End If
            Me.InvokeAsync("getMessages", New Object() {username, password, time, [new], from, [to]}, Me.getMessages_MygetMessagesCompletedDelegate, userState)
        End Sub
        
        Private Sub OngetMessages_MygetMessagesCompleted(ByVal arg As Object)
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#accountInformation", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function accountInfo(ByVal username As String, ByVal password As String, ByRef balance As Integer, ByRef price_f As Integer, ByRef price_e As Integer, ByRef sms_number As String, ByRef sent_sms_f As Integer, ByRef sent_sms_e As Integer, ByRef groups() As String, ByRef reseller() As String, ByRef remain_smsf As Integer, ByRef remain_smse As Integer) As <System.Xml.Serialization.SoapElementAttribute("status")> Integer
            Dim results() As Object = Me.Invoke("accountInfo", New Object() {username, password})
            balance = CType(results(1),Integer)
            price_f = CType(results(2),Integer)
            price_e = CType(results(3),Integer)
            sms_number = CType(results(4),String)
            sent_sms_f = CType(results(5),Integer)
            sent_sms_e = CType(results(6),Integer)
            ' String() outputs need the reply element to be a string array for this conversion to
            ' succeed.
            groups = CType(results(7),String())
            reseller = CType(results(8),String())
            remain_smsf = CType(results(9),Integer)
            remain_smse = CType(results(10),Integer)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub accountInfoAsync(ByVal username As String, ByVal password As String)
            Me.accountInfoAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub accountInfoAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.accountInfo_MyaccountInfoCompletedDelegate Is Nothing) Then
                Me.accountInfo_MyaccountInfoCompletedDelegate = AddressOf Me.OnaccountInfo_MyaccountInfoCompleted
            End If
            Me.InvokeAsync("accountInfo", New Object() {username, password}, Me.accountInfo_MyaccountInfoCompletedDelegate, userState)
        End Sub
        
        Private Sub OnaccountInfo_MyaccountInfoCompleted(ByVal arg As Object)
            If (Not (Me.accountInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent accountInfoCompleted(Me, New accountInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ecosms.ir/webservice/#customerSharj", RequestNamespace:="http://ecosms.ir/webservice/", ResponseNamespace:="http://ecosms.ir/webservice/")>  _
        Public Function customerSharj(ByVal username As String, ByVal password As String, ByVal customerUsername As String, ByVal price As Integer, ByVal params As stringArraySharj, ByRef status As Integer) As <System.Xml.Serialization.SoapElementAttribute("real_price")> Integer
            ' params is serialized as a stringArraySharj object in the fifth parameter position.
            Dim results() As Object = Me.Invoke("customerSharj", New Object() {username, password, customerUsername, price, params})
            status = CType(results(1),Integer)
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub customerSharjAsync(ByVal username As String, ByVal password As String, ByVal customerUsername As String, ByVal price As Integer, ByVal params As stringArraySharj)
            Me.customerSharjAsync(username, password, customerUsername, price, params, Nothing)
        End Sub
        
        Public Overloads Sub customerSharjAsync(ByVal username As String, ByVal password As String, ByVal customerUsername As String, ByVal price As Integer, ByVal params As stringArraySharj, ByVal userState As Object)
            If (Me.customerSharj_MycustomerSharjCompletedDelegate Is Nothing) Then
                Me.customerSharj_MycustomerSharjCompletedDelegate = AddressOf Me.OncustomerSharj_MycustomerSharjCompleted
            End If
            Me.InvokeAsync("customerSharj", New Object() {username, password, customerUsername, price, params}, Me.customerSharj_MycustomerSharjCompletedDelegate, userState)
        End Sub
        
        Private Sub OncustomerSharj_MycustomerSharjCompleted(ByVal arg As Object)
            If (Not (Me.customerSharjCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent customerSharjCompleted(Me, New customerSharjCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base method, which cancels the pending asynchronous call started with
        ''' this same userState. Its Completed event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats a URL as local only when its host is localhost, compared without regard to case,
        ''' and its port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that System.Uri cannot parse as an absolute URI makes this constructor
            ' throw, and the exception reaches the Url setter or the class constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
