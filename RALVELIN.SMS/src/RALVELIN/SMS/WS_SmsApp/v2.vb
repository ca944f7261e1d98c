' Acts as a SOAP client for an SMS web service: each web method packs its arguments into an object
' array, posts them over HTTP through the SoapHttpClientProtocol base class, and casts the first
' element of the reply to a typed result. Every operation also has two asynchronous overloads that
' start the call without blocking. When the reply arrives, a lazily created callback turns it into
' a typed Completed event. The endpoint address comes from application settings at construction.
' The Url and UseDefaultCredentials properties share a flag, so default credentials that were
' switched on automatically for a localhost endpoint on a high port are switched off again when
' the address moves elsewhere, unless the caller set them.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_SmsApp
    
    ''' <summary>
    ''' The binding name and namespace in these attributes are used by the library when it builds
    ''' request and response elements, so they must agree with the service description.
    ''' DebuggerStepThrough makes the debugger step over this class's code, and the designer
    ''' category keeps the class out of the visual designer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="v2Soap", [Namespace]:="http://tempuri.org/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class v2
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the callback handed to InvokeAsync for SendSMS. It stays Nothing until the first
        ''' SendSMSAsync call and is then reused for every later one. Each of the following callback
        ''' fields plays the same role for its own operation.
        ''' </summary>
        Private SendSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSMS2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckMessageIDsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReceiveMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReceiveMessages2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountForPostalCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkSmsToPostalCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkRequestInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNewsListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CancelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPaymentUrlOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while UseDefaultCredentials holds the value the constructor chose
        ''' automatically for a local endpoint. Any assignment through the shadowed property, or a
        ''' non-local address at construction, sets it to True, and from then on the Url setter
        ''' leaves credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so its Url and credential state exist before the
            ' settings value is applied.
            MyBase.New
            ' Assigns through the shadowed Url property, so its setter logic runs. That check
            ' reads the base Url; if the base Url holds no address yet,
            ' IsLocalFileSystemWebService returns False and credentials are left untouched.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_SmsApp_v2
            ' For example, a settings address whose host is localhost on port 8080 takes this
            ' branch, while one on port 80 or on any other host takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets the flag to True as a side effect,
                ' so the next line must come after it to record the value as automatic. Swapping
                ' the two lines would leave the flag True and stop the Url setter from ever
                ' resetting credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting address counts as an explicit choice, so later Url changes
                ' never alter UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property rather than overriding it, so the credential reset below
        ''' happens only when Url is set through a reference typed as this class. A reference typed
        ''' as SoapHttpClientProtocol reaches the base setter directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Turns default credentials off only when all three conditions hold: the current
                ' address is local, the credentials value was set automatically, and the new
                ' address is not local. Moving from localhost port 8080 to a remote host resets it
                ' to False. Moving between two local addresses, or any move after the caller set
                ' UseDefaultCredentials, changes nothing.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False; going through the
                    ' shadowed setter would mark the value as explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the condition above must see the old
                ' address in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every set through this property, even of the value already held, records the choice as
        ''' explicit. From then on the Url setter keeps whatever the caller chose.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event SendSMSCompleted As SendSMSCompletedEventHandler
        
        '''<remarks/>
        Public Event SendSMS2Completed As SendSMS2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessageStatusCompleted As GetMessageStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckMessageIDsCompleted As CheckMessageIDsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReceiveMessagesCompleted As GetReceiveMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReceiveMessages2Completed As GetReceiveMessages2CompletedEventHandler
        
        '''<remarks/>
        Public Event GetCountForPostalCodeCompleted As GetCountForPostalCodeCompletedEventHandler
        
        '''<remarks/>
        Public Event SendBulkSmsToPostalCodeCompleted As SendBulkSmsToPostalCodeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetBulkRequestInfoCompleted As GetBulkRequestInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event GetNewsListCompleted As GetNewsListCompletedEventHandler
        
        '''<remarks/>
        Public Event CancelCompleted As CancelCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPaymentUrlCompleted As GetPaymentUrlCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS(ByVal username As String, ByVal password As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal messageBodies() As String, ByVal sendDate() As String, ByVal messageClasses() As Integer, ByVal checkingMessageIds() As Long) As Long()
            ' Invoke sends a SOAP request with the action named in the attribute above and blocks
            ' until the reply arrives. The array elements are serialised against this method's
            ' parameter list, so their order must match it exactly. A SOAP fault or transport
            ' error is thrown as an exception rather than returned.
            Dim results() As Object = Me.Invoke("SendSMS",  _
                    New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds})
            ' Element zero of the reply is the return value. CType fails with InvalidCastException
            ' if that element has another type, while Nothing passes through as Nothing.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal messageBodies() As String, ByVal sendDate() As String, ByVal messageClasses() As Integer, ByVal checkingMessageIds() As Long)
            ' Passes Nothing as userState, so handlers of the completion event cannot tell this
            ' call apart from other SendSMSAsync calls started the same way.
            Me.SendSMSAsync(username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendSMSAsync(ByVal username As String, ByVal password As String, ByVal senderNumbers() As String, ByVal recipientNumbers() As String, ByVal messageBodies() As String, ByVal sendDate() As String, ByVal messageClasses() As Integer, ByVal checkingMessageIds() As Long, ByVal userState As Object)
            ' Creates the callback once per instance; later calls reuse the same delegate instead
            ' of allocating a new one each time.
            If (Me.SendSMSOperationCompleted Is Nothing) Then
                Me.SendSMSOperationCompleted = AddressOf Me.OnSendSMSOperationCompleted
            End If
            ' InvokeAsync returns at once and, when the reply or an error arrives, invokes the
            ' callback with an InvokeCompletedEventArgs. The base class tracks pending calls by
            ' userState, so a non-Nothing userState must not be reused while an earlier call with
            ' it is still pending.
            Me.InvokeAsync("SendSMS", New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds}, Me.SendSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' SendSMSCompletedEvent is the hidden delegate field Visual Basic creates for the
        ''' SendSMSCompleted event. When no handler is attached it is Nothing, and the reply,
        ''' including any error, is dropped without being raised.
        ''' </summary>
        Private Sub OnSendSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSMSCompletedEvent) Is Nothing) Then
                ' The cast succeeds for calls started by SendSMSAsync, because InvokeAsync passes
                ' an InvokeCompletedEventArgs to this callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the reply values, Error the exception if the call failed,
                ' Cancelled whether the call was stopped through CancelAsync1, and UserState the
                ' object given when the call started. All four are handed on unchanged.
                RaiseEvent SendSMSCompleted(Me, New SendSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS2(ByVal username As String, ByVal password As String, ByVal senderNumbers As String, ByVal recipientNumbers() As String, ByVal messageBodies As String, ByVal sendDate As String, ByVal messageClasses As Integer, ByVal checkingMessageIds() As Long) As Long()
            ' Unlike SendSMS, this request carries a single sender, message body, send date and
            ' message class as scalars, while recipient numbers and checking IDs remain arrays.
            ' The argument order must still follow the parameter list exactly.
            Dim results() As Object = Me.Invoke("SendSMS2",  _
                    New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds})
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendSMS2Async(ByVal username As String, ByVal password As String, ByVal senderNumbers As String, ByVal recipientNumbers() As String, ByVal messageBodies As String, ByVal sendDate As String, ByVal messageClasses As Integer, ByVal checkingMessageIds() As Long)
            Me.SendSMS2Async(username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendSMS2Async(ByVal username As String, ByVal password As String, ByVal senderNumbers As String, ByVal recipientNumbers() As String, ByVal messageBodies As String, ByVal sendDate As String, ByVal messageClasses As Integer, ByVal checkingMessageIds() As Long, ByVal userState As Object)
            If (Me.SendSMS2OperationCompleted Is Nothing) Then
                Me.SendSMS2OperationCompleted = AddressOf Me.OnSendSMS2OperationCompleted
            End If
            ' Uses its own callback field, so SendSMS2 and SendSMS calls pending on the same
            ' instance complete through separate events.
            Me.InvokeAsync("SendSMS2", New Object() {username, password, senderNumbers, recipientNumbers, messageBodies, sendDate, messageClasses, checkingMessageIds}, Me.SendSMS2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSMS2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSMS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments are built from the raw Results array, not from a value
                ' already cast to Long().
                RaiseEvent SendSMS2Completed(Me, New SendSMS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStatus(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long) As Integer()
            ' Sends the IDs as a Long array and expects an Integer array back. The call blocks
            ' until the reply or an exception arrives.
            Dim results() As Object = Me.Invoke("GetMessageStatus",  _
                    New Object() {username, password, MessageIDs})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long)
            Me.GetMessageStatusAsync(username, password, MessageIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long, ByVal userState As Object)
            If (Me.GetMessageStatusOperationCompleted Is Nothing) Then
                Me.GetMessageStatusOperationCompleted = AddressOf Me.OnGetMessageStatusOperationCompleted
            End If
            ' The argument array holds three items here, matching the three parameters of
            ' GetMessageStatus.
            Me.InvokeAsync("GetMessageStatus", New Object() {username, password, MessageIDs}, Me.GetMessageStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessageStatusCompleted(Me, New GetMessageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            ' Only credentials are sent; element zero of the reply is cast to Double.
            Dim results() As Object = Me.Invoke("GetCredit",  _
                    New Object() {username, password})
            ' If element zero is Nothing, CType converts it to 0 instead of throwing.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String)
            Me.GetCreditAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            ' Every asynchronous GetCredit entry point ends here, with userState either given by
            ' the caller or Nothing.
            Me.InvokeAsync("GetCredit", New Object() {username, password}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckMessageIDs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMessageIDs(ByVal username As String, ByVal password As String, ByVal checkingids() As Long) As Long()
            ' Sends a Long array of IDs and casts the reply to a Long array. Nothing in this
            ' method relates the lengths of the two arrays.
            Dim results() As Object = Me.Invoke("CheckMessageIDs",  _
                    New Object() {username, password, checkingids})
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckMessageIDsAsync(ByVal username As String, ByVal password As String, ByVal checkingids() As Long)
            Me.CheckMessageIDsAsync(username, password, checkingids, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckMessageIDsAsync(ByVal username As String, ByVal password As String, ByVal checkingids() As Long, ByVal userState As Object)
            If (Me.CheckMessageIDsOperationCompleted Is Nothing) Then
                Me.CheckMessageIDsOperationCompleted = AddressOf Me.OnCheckMessageIDsOperationCompleted
            End If
            Me.InvokeAsync("CheckMessageIDs", New Object() {username, password, checkingids}, Me.CheckMessageIDsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckMessageIDsOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckMessageIDsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckMessageIDsCompleted(Me, New CheckMessageIDsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiveMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceiveMessages(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer) As Messages()
            ' isRead is sent as a plain Integer; this class neither checks nor maps its value
            ' before serialising it.
            Dim results() As Object = Me.Invoke("GetReceiveMessages",  _
                    New Object() {username, password, destNumber, isRead})
            ' The XmlSerializer builds the Messages array from the reply body before this cast
            ' sees it.
            Return CType(results(0),Messages())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessagesAsync(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer)
            Me.GetReceiveMessagesAsync(username, password, destNumber, isRead, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessagesAsync(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer, ByVal userState As Object)
            If (Me.GetReceiveMessagesOperationCompleted Is Nothing) Then
                Me.GetReceiveMessagesOperationCompleted = AddressOf Me.OnGetReceiveMessagesOperationCompleted
            End If
            Me.InvokeAsync("GetReceiveMessages", New Object() {username, password, destNumber, isRead}, Me.GetReceiveMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReceiveMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReceiveMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReceiveMessagesCompleted(Me, New GetReceiveMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiveMessages2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceiveMessages2(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer) As ReciveMessageViewModel()
            ' Takes the same four arguments as GetReceiveMessages but calls a different web
            ' method, and casts the reply to ReciveMessageViewModel() instead of Messages().
            Dim results() As Object = Me.Invoke("GetReceiveMessages2",  _
                    New Object() {username, password, destNumber, isRead})
            Return CType(results(0),ReciveMessageViewModel())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessages2Async(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer)
            Me.GetReceiveMessages2Async(username, password, destNumber, isRead, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReceiveMessages2Async(ByVal username As String, ByVal password As String, ByVal destNumber As String, ByVal isRead As Integer, ByVal userState As Object)
            If (Me.GetReceiveMessages2OperationCompleted Is Nothing) Then
                Me.GetReceiveMessages2OperationCompleted = AddressOf Me.OnGetReceiveMessages2OperationCompleted
            End If
            Me.InvokeAsync("GetReceiveMessages2", New Object() {username, password, destNumber, isRead}, Me.GetReceiveMessages2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReceiveMessages2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReceiveMessages2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' InvokeAsync arranges for this handler to run on the synchronization context that
                ' was current when GetReceiveMessages2Async started. A handler attached from a UI
                ' thread therefore runs on that thread.
                RaiseEvent GetReceiveMessages2Completed(Me, New GetReceiveMessages2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCountForPostalCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountForPostalCode(ByVal username As String, ByVal password As String, ByVal postalcode As String) As Integer
            ' Returns a single Integer cast from element zero. As with the Double in GetCredit, a
            ' Nothing element becomes 0 rather than raising an error.
            Dim results() As Object = Me.Invoke("GetCountForPostalCode",  _
                    New Object() {username, password, postalcode})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCountForPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String)
            Me.GetCountForPostalCodeAsync(username, password, postalcode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCountForPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal userState As Object)
            If (Me.GetCountForPostalCodeOperationCompleted Is Nothing) Then
                Me.GetCountForPostalCodeOperationCompleted = AddressOf Me.OnGetCountForPostalCodeOperationCompleted
            End If
            Me.InvokeAsync("GetCountForPostalCode", New Object() {username, password, postalcode}, Me.GetCountForPostalCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountForPostalCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountForPostalCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountForPostalCodeCompleted(Me, New GetCountForPostalCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSmsToPostalCode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkSmsToPostalCode(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal originator As String, ByVal content As String, ByVal sendType As SendType, ByVal sendDate As Date, ByVal startIndex As Integer, ByVal count As Integer) As Long
            ' sendDate is a Date, which the XmlSerializer writes as an XML dateTime whose
            ' time-zone suffix depends on the value's Kind. startIndex and count are sent as plain
            ' Integers.
            Dim results() As Object = Me.Invoke("SendBulkSmsToPostalCode",  _
                    New Object() {username, password, postalcode, originator, content, sendType, sendDate, startIndex, count})
            ' The reply is cast to a Long, the same type GetBulkRequestInfo takes as its
            ' requestId.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendBulkSmsToPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal originator As String, ByVal content As String, ByVal sendType As SendType, ByVal sendDate As Date, ByVal startIndex As Integer, ByVal count As Integer)
            Me.SendBulkSmsToPostalCodeAsync(username, password, postalcode, originator, content, sendType, sendDate, startIndex, count, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendBulkSmsToPostalCodeAsync(ByVal username As String, ByVal password As String, ByVal postalcode As String, ByVal originator As String, ByVal content As String, ByVal sendType As SendType, ByVal sendDate As Date, ByVal startIndex As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.SendBulkSmsToPostalCodeOperationCompleted Is Nothing) Then
                Me.SendBulkSmsToPostalCodeOperationCompleted = AddressOf Me.OnSendBulkSmsToPostalCodeOperationCompleted
            End If
            ' This nine-element argument array mirrors the synchronous call. Adding or reordering
            ' a parameter needs the same change in the synchronous method, both asynchronous
            ' overloads and this array, or the request no longer matches the method signature.
            Me.InvokeAsync("SendBulkSmsToPostalCode", New Object() {username, password, postalcode, originator, content, sendType, sendDate, startIndex, count}, Me.SendBulkSmsToPostalCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendBulkSmsToPostalCodeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkSmsToPostalCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendBulkSmsToPostalCodeCompleted(Me, New SendBulkSmsToPostalCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkRequestInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkRequestInfo(ByVal username As String, ByVal password As String, ByVal requestId As Long) As RequestInfo
            ' Returns one RequestInfo instance cast from element zero, not an array.
            Dim results() As Object = Me.Invoke("GetBulkRequestInfo",  _
                    New Object() {username, password, requestId})
            Return CType(results(0),RequestInfo)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBulkRequestInfoAsync(ByVal username As String, ByVal password As String, ByVal requestId As Long)
            Me.GetBulkRequestInfoAsync(username, password, requestId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBulkRequestInfoAsync(ByVal username As String, ByVal password As String, ByVal requestId As Long, ByVal userState As Object)
            If (Me.GetBulkRequestInfoOperationCompleted Is Nothing) Then
                Me.GetBulkRequestInfoOperationCompleted = AddressOf Me.OnGetBulkRequestInfoOperationCompleted
            End If
            Me.InvokeAsync("GetBulkRequestInfo", New Object() {username, password, requestId}, Me.GetBulkRequestInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBulkRequestInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkRequestInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkRequestInfoCompleted(Me, New GetBulkRequestInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetNewsList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNewsList(ByVal username As String, ByVal password As String) As News()
            ' Sends only credentials and casts the reply to a News array.
            Dim results() As Object = Me.Invoke("GetNewsList",  _
                    New Object() {username, password})
            Return CType(results(0),News())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetNewsListAsync(ByVal username As String, ByVal password As String)
            Me.GetNewsListAsync(username, password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetNewsListAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetNewsListOperationCompleted Is Nothing) Then
                Me.GetNewsListOperationCompleted = AddressOf Me.OnGetNewsListOperationCompleted
            End If
            Me.InvokeAsync("GetNewsList", New Object() {username, password}, Me.GetNewsListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetNewsListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNewsListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNewsListCompleted(Me, New GetNewsListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Cancel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Cancel(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long) As Integer()
            ' Cancel is a web method whose request goes to the server. It is separate from
            ' stopping a pending asynchronous call on this client, which CancelAsync1 does.
            Dim results() As Object = Me.Invoke("Cancel",  _
                    New Object() {username, password, MessageIDs})
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub CancelAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long)
            ' These overloads take the CancelAsync name for the Cancel web method. The base
            ' class's own CancelAsync, which takes only a userState, is exposed publicly as
            ' CancelAsync1 instead.
            Me.CancelAsync(username, password, MessageIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CancelAsync(ByVal username As String, ByVal password As String, ByVal MessageIDs() As Long, ByVal userState As Object)
            If (Me.CancelOperationCompleted Is Nothing) Then
                Me.CancelOperationCompleted = AddressOf Me.OnCancelOperationCompleted
            End If
            Me.InvokeAsync("Cancel", New Object() {username, password, MessageIDs}, Me.CancelOperationCompleted, userState)
        End Sub
        
        Private Sub OnCancelOperationCompleted(ByVal arg As Object)
            If (Not (Me.CancelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CancelCompleted(Me, New CancelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPaymentUrl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPaymentUrl(ByVal username As String, ByVal price As Integer) As String
            ' This is the only request in the class that carries a username but no password. price
            ' is sent as an Integer, and the reply is cast to String.
            Dim results() As Object = Me.Invoke("GetPaymentUrl",  _
                    New Object() {username, price})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPaymentUrlAsync(ByVal username As String, ByVal price As Integer)
            Me.GetPaymentUrlAsync(username, price, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPaymentUrlAsync(ByVal username As String, ByVal price As Integer, ByVal userState As Object)
            If (Me.GetPaymentUrlOperationCompleted Is Nothing) Then
                Me.GetPaymentUrlOperationCompleted = AddressOf Me.OnGetPaymentUrlOperationCompleted
            End If
            Me.InvokeAsync("GetPaymentUrl", New Object() {username, price}, Me.GetPaymentUrlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPaymentUrlOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPaymentUrlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each operation here has its own callback field, event, synchronous function,
                ' pair of asynchronous overloads and completion handler. A new web method needs
                ' all of these added together for its asynchronous path to raise an event.
                RaiseEvent GetPaymentUrlCompleted(Me, New GetPaymentUrlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Sub CancelAsync1(ByVal userState As Object)
            ' Stops the pending asynchronous call started with the same userState object, and its
            ' Completed event is then raised with Cancelled set to True. It sends no request to
            ' the Cancel web method.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address points at a service on this machine. Nothing or String.Empty
        ''' returns False without parsing. Any other text is parsed by System.Uri, which throws
        ''' UriFormatException for a relative or malformed address, so such a value fails in the
        ''' constructor or the Url setter.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            Else
                Dim wsUri As System.Uri = New System.Uri(url)
                Return ((wsUri.Port >= 1024)  _
                            AndAlso (String.Compare(wsUri.Host, "localhost", System.StringComparison.OrdinalIgnoreCase) = 0))
            End If
        End Function
        
    End Class
    
End Namespace
