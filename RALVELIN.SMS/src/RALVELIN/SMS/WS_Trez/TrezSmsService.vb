Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System
Imports System.Diagnostics

Namespace RALVELIN.SMS.WS_Trez
    
    ''' <summary>
    ''' Names the SOAP binding this proxy talks to. Together with the SoapDocumentMethod attribute
    ''' on each operation, it tells the base class how to shape requests. DebuggerStepThrough makes
    ''' the debugger step over these members, and the designer category opens the class in code view
    ''' rather than on a designer surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TrezSmsServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class TrezSmsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback passed to InvokeAsync for the SendMessage operation. It
        ''' starts as Nothing, is created on the first asynchronous call, and is then reused for
        ''' every later call on this instance. Each of the following OperationCompleted fields plays
        ''' the same role for the operation its name starts with.
        ''' </summary>
        Private SendMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMessageWithUDHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMessagesWithUDHOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMultiMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMessageForPhpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendOneMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSchaduleMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSchaduleMessageForPhpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendCourseMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSmsPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveContactOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReciveMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUnReciveMessageCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendOneMessageQuicklyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as the caller's choice. It is False only
        ''' when the constructor switched credentials on because the configured address is local. It
        ''' becomes True when the starting address is not local, or as soon as the caller assigns
        ''' UseDefaultCredentials. The Url setter reads it to decide whether it may switch
        ''' credentials off again on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Points the proxy at the address stored in application settings, then settles the
        ''' credential flag based on whether that address is local. The order matters: the address
        ''' must be in place before IsLocalFileSystemWebService inspects Me.Url on the next line.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url setter rather than MyBase.Url, so the credential
            ' rule in that setter is applied to the configured address as well.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_Trez_TrezSmsService
            ' A configured address on localhost with a port of 1024 or above switches on the
            ' current Windows credentials automatically. The flag stays False so that a later move
            ' to a remote address can switch them off again.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For any other address, the credentials are left as the base class has them. The
                ' flag is set to True so that the Url setter never changes them by itself.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo the automatic credential
        ''' choice made in the constructor. Shadows hides rather than overrides, so code that holds
        ''' this object as a SoapHttpClientProtocol reaches the base property directly and skips
        ''' this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Three conditions must all hold: the current address is local, the credentials
                ' were switched on automatically, and the new address is not local. Example:
                ' constructed with LOCALHOST on port 8080, so the flag is False, and then given an
                ' address on another host; all three checks pass and credentials are turned off
                ' before the address changes. If the caller had assigned UseDefaultCredentials
                ' first, the flag would be True and the credentials would stay as chosen.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the choice as explicit and stop later
                    ' automatic changes.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the check has to read
                ' the old address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made a choice. Whether the
        ''' value assigned is True or False, the Url setter will no longer change credentials on its
        ''' own afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value goes to the base class first, then the flag is set. Both steps run on
                ' every assignment, including one that repeats the current value.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when an asynchronous SendMessage call ends, whether it succeeded, failed or was
        ''' cancelled; the event argument carries the outcome. The events declared below are the
        ''' counterparts for the other operations, each paired with its own Async method and
        ''' completion handler.
        ''' </summary>
        Public Event SendMessageCompleted As SendMessageCompletedEventHandler
        
        Public Event SendMessageWithUDHCompleted As SendMessageWithUDHCompletedEventHandler
        
        Public Event SendMessagesWithUDHCompleted As SendMessagesWithUDHCompletedEventHandler
        
        Public Event SendMultiMessageCompleted As SendMultiMessageCompletedEventHandler
        
        Public Event SendMessageForPhpCompleted As SendMessageForPhpCompletedEventHandler
        
        Public Event SendOneMessageCompleted As SendOneMessageCompletedEventHandler
        
        Public Event GetMessageStatusCompleted As GetMessageStatusCompletedEventHandler
        
        Public Event SendSchaduleMessageCompleted As SendSchaduleMessageCompletedEventHandler
        
        Public Event SendSchaduleMessageForPhpCompleted As SendSchaduleMessageForPhpCompletedEventHandler
        
        Public Event SendCourseMessageCompleted As SendCourseMessageCompletedEventHandler
        
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        Public Event GetSmsPriceCompleted As GetSmsPriceCompletedEventHandler
        
        Public Event SaveContactCompleted As SaveContactCompletedEventHandler
        
        Public Event GetReciveMessageCompleted As GetReciveMessageCompletedEventHandler
        
        Public Event GetUnReciveMessageCountCompleted As GetUnReciveMessageCountCompletedEventHandler
        
        Public Event SendOneMessageQuicklyCompleted As SendOneMessageQuicklyCompletedEventHandler
        
        ''' <summary>
        ''' Supplies the SOAP action and the request and response namespaces. Literal use with
        ''' wrapped parameters means each argument becomes a child element of one request element
        ''' named after the operation, and each element takes its name from the parameter as written
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessage(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long) As Long()
            ' Invoke finds this method's metadata by the name passed in and serializes the array
            ' items in order against the parameter list. It then sends the request synchronously
            ' and returns the deserialized return value as the first array element. The array
            ' order must therefore match the parameter order exactly. Transport errors and SOAP
            ' faults surface as exceptions from this call, not as a return value.
            Dim results() As Object = Me.Invoke("SendMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId})
            ' Casts the first response value to the declared array of Long. How its items line up
            ' with ReciptionNumbers or UserMessageId is decided by the service, not by this code.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Starts the call without a user state, so the completion event cannot tell this call
        ''' apart from others started the same way.
        ''' </summary>
        Public Overloads Sub SendMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long)
            Me.SendMessageAsync(Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once; the outcome arrives through SendMessageCompleted. userState is handed
        ''' back unchanged in the event argument and is also the key that CancelAsync uses to find
        ''' this call. The base class expects a distinct userState for each call that is pending at
        ''' the same time.
        ''' </summary>
        Public Overloads Sub SendMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long, ByVal userState As Object)
            ' Creates the callback delegate only once per instance and reuses it for every later
            ' SendMessage call started here.
            If (Me.SendMessageOperationCompleted Is Nothing) Then
                Me.SendMessageOperationCompleted = AddressOf Me.OnSendMessageOperationCompleted
            End If
            ' The argument array uses the same order as in SendMessage. The base class runs the
            ' request in the background and then calls the cached callback through the
            ' synchronization context captured when the call started. In a Windows Forms or WPF
            ' application, the Completed event therefore fires on the thread that started the
            ' call.
            Me.InvokeAsync("SendMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId}, Me.SendMessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object typed as Object and forwards it as the
        ''' strongly typed SendMessageCompleted event.
        ''' </summary>
        Private Sub OnSendMessageOperationCompleted(ByVal arg As Object)
            ' SendMessageCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the event. When nobody has subscribed, no event argument is built and the outcome,
            ' including any error, is dropped without notice.
            If (Not (Me.SendMessageCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync passes an InvokeCompletedEventArgs to this
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through untouched. On failure or cancellation it may be
                ' Nothing, and the event argument class guards reading it through
                ' RaiseExceptionIfNecessary.
                RaiseEvent SendMessageCompleted(Me, New SendMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SendMessage, but with one message body, one ReciptionNumbers string, one
        ''' UserMessageId and an extra UDH string sent as given. The reply is still an array of
        ''' Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMessageWithUDH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessageWithUDH(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal UDH As String, ByVal [Class] As Integer, ByVal UserMessageId As Long) As Long()
            ' UDH sits sixth, between ReciptionNumbers and [Class], matching the parameter list.
            ' Swapping it with any other String argument would still compile but would send the
            ' values under the wrong element names.
            Dim results() As Object = Me.Invoke("SendMessageWithUDH", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, UDH, [Class], UserMessageId})
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendMessageWithUDHAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal UDH As String, ByVal [Class] As Integer, ByVal UserMessageId As Long)
            Me.SendMessageWithUDHAsync(Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, UDH, [Class], UserMessageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as SendMessageAsync, using its own cached callback so that completions of
        ''' this operation raise only SendMessageWithUDHCompleted.
        ''' </summary>
        Public Overloads Sub SendMessageWithUDHAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal UDH As String, ByVal [Class] As Integer, ByVal UserMessageId As Long, ByVal userState As Object)
            If (Me.SendMessageWithUDHOperationCompleted Is Nothing) Then
                Me.SendMessageWithUDHOperationCompleted = AddressOf Me.OnSendMessageWithUDHOperationCompleted
            End If
            Me.InvokeAsync("SendMessageWithUDH", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, UDH, [Class], UserMessageId}, Me.SendMessageWithUDHOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMessageWithUDHOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one handler is attached; otherwise the result
            ' of this call is discarded.
            If (Not (Me.SendMessageWithUDHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMessageWithUDHCompleted(Me, New SendMessageWithUDHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes arrays of bodies, recipients and user ids, but a single UDH string and a single
        ''' [Class] value that apply to the whole request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMessagesWithUDH", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessagesWithUDH(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody() As String, ByVal ReciptionNumbers() As String, ByVal UDH As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long) As Long()
            ' [Class] is bracketed because Class is a reserved word in Visual Basic. The request
            ' element still takes the plain parameter name.
            Dim results() As Object = Me.Invoke("SendMessagesWithUDH", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, UDH, [Class], UserMessageId})
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendMessagesWithUDHAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody() As String, ByVal ReciptionNumbers() As String, ByVal UDH As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long)
            Me.SendMessagesWithUDHAsync(Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, UDH, [Class], UserMessageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The eight positional arguments are repeated here in the same order as in the synchronous
        ''' call. Any change to SendMessagesWithUDH's parameters has to be made in both argument
        ''' arrays.
        ''' </summary>
        Public Overloads Sub SendMessagesWithUDHAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody() As String, ByVal ReciptionNumbers() As String, ByVal UDH As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long, ByVal userState As Object)
            If (Me.SendMessagesWithUDHOperationCompleted Is Nothing) Then
                Me.SendMessagesWithUDHOperationCompleted = AddressOf Me.OnSendMessagesWithUDHOperationCompleted
            End If
            Me.InvokeAsync("SendMessagesWithUDH", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, UDH, [Class], UserMessageId}, Me.SendMessagesWithUDHOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMessagesWithUDHOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMessagesWithUDHCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the same four pieces of the base completion object (results, error,
                ' cancelled flag and user state) that every handler in this class forwards.
                RaiseEvent SendMessagesWithUDHCompleted(Me, New SendMessagesWithUDHCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like SendMessage but with an array of bodies instead of one; no UDH is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMultiMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMultiMessage(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody() As String, ByVal ReciptionNumbers() As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long) As Long()
            ' Seven values in the order of the parameter list; both array arguments are serialized
            ' as repeated child elements.
            Dim results() As Object = Me.Invoke("SendMultiMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId})
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendMultiMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody() As String, ByVal ReciptionNumbers() As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long)
            Me.SendMultiMessageAsync(Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Cancelling through CancelAsync requires passing a non-Nothing userState here, since that
        ''' object is how the pending call is found.
        ''' </summary>
        Public Overloads Sub SendMultiMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody() As String, ByVal ReciptionNumbers() As String, ByVal [Class] As Integer, ByVal UserMessageId() As Long, ByVal userState As Object)
            If (Me.SendMultiMessageOperationCompleted Is Nothing) Then
                Me.SendMultiMessageOperationCompleted = AddressOf Me.OnSendMultiMessageOperationCompleted
            End If
            Me.InvokeAsync("SendMultiMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId}, Me.SendMultiMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMultiMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMultiMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMultiMessageCompleted(Me, New SendMultiMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This variant passes recipients and the user message id as single strings rather than
        ''' arrays. Any list of several values must be packed into those strings in whatever form
        ''' the service expects; this client neither splits nor checks them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMessageForPhp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMessageForPhp(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal [Class] As Integer, ByVal UserMessageId As String) As Long()
            ' The parameter here is Password, whereas most send methods use Passwod. The spelling
            ' becomes the request element name, so it must stay as the service defines it for each
            ' operation.
            Dim results() As Object = Me.Invoke("SendMessageForPhp", New Object() {Username, Password, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId})
            Return CType(results(0),Long())
        End Function
        
        Public Overloads Sub SendMessageForPhpAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal [Class] As Integer, ByVal UserMessageId As String)
            Me.SendMessageForPhpAsync(Username, Password, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId, Nothing)
        End Sub
        
        Public Overloads Sub SendMessageForPhpAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal [Class] As Integer, ByVal UserMessageId As String, ByVal userState As Object)
            If (Me.SendMessageForPhpOperationCompleted Is Nothing) Then
                Me.SendMessageForPhpOperationCompleted = AddressOf Me.OnSendMessageForPhpOperationCompleted
            End If
            ' Argument order and spellings match SendMessageForPhp exactly, so the asynchronous
            ' request is identical to the blocking one.
            Me.InvokeAsync("SendMessageForPhp", New Object() {Username, Password, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId}, Me.SendMessageForPhpOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendMessageForPhpOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMessageForPhpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMessageForPhpCompleted(Me, New SendMessageForPhpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one message and gets back a single Long instead of an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendOneMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendOneMessage(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal [Class] As Integer, ByVal UserMessageId As Long) As Long
            Dim results() As Object = Me.Invoke("SendOneMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId})
            ' If the first result is Nothing, Visual Basic's CType turns it into 0 rather than
            ' throwing. A returned 0 alone does not show that the service actually sent 0.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub SendOneMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal [Class] As Integer, ByVal UserMessageId As Long)
            Me.SendOneMessageAsync(Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId, Nothing)
        End Sub
        
        Public Overloads Sub SendOneMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal [Class] As Integer, ByVal UserMessageId As Long, ByVal userState As Object)
            If (Me.SendOneMessageOperationCompleted Is Nothing) Then
                Me.SendOneMessageOperationCompleted = AddressOf Me.OnSendOneMessageOperationCompleted
            End If
            Me.InvokeAsync("SendOneMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, [Class], UserMessageId}, Me.SendOneMessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SendOneMessage; its only difference from the others is the event
        ''' and argument type it uses.
        ''' </summary>
        Private Sub OnSendOneMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendOneMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendOneMessageCompleted(Me, New SendOneMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an array of message ids and returns one array of Integer. The meaning of each
        ''' status number is defined by the service, not by this code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStatus(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageId() As Long) As Integer()
            Dim results() As Object = Me.Invoke("GetMessageStatus", New Object() {Username, Passwod, SenderNumebr, MessageId})
            ' The returned array is whatever the service sent back; it may be shorter or longer
            ' than MessageId, and this code does not compare the two.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetMessageStatusAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageId() As Long)
            Me.GetMessageStatusAsync(Username, Passwod, SenderNumebr, MessageId, Nothing)
        End Sub
        
        Public Overloads Sub GetMessageStatusAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageId() As Long, ByVal userState As Object)
            If (Me.GetMessageStatusOperationCompleted Is Nothing) Then
                Me.GetMessageStatusOperationCompleted = AddressOf Me.OnGetMessageStatusOperationCompleted
            End If
            Me.InvokeAsync("GetMessageStatus", New Object() {Username, Passwod, SenderNumebr, MessageId}, Me.GetMessageStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMessageStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessageStatusCompleted(Me, New GetMessageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The spelling SendSchaduleMessage matches the operation name given to Invoke and the SOAP
        ''' action, so it must stay as written. SendDate is serialized as an XML dateTime, so its
        ''' Kind (local, UTC or unspecified) decides whether a time zone offset is written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSchaduleMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSchaduleMessage(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal SendDate As Date, ByVal [Class] As Integer) As String
            Dim results() As Object = Me.Invoke("SendSchaduleMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, SendDate, [Class]})
            ' Unlike the immediate send methods, the result is a String, and its content is
            ' whatever the service writes.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendSchaduleMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal SendDate As Date, ByVal [Class] As Integer)
            Me.SendSchaduleMessageAsync(Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, SendDate, [Class], Nothing)
        End Sub
        
        Public Overloads Sub SendSchaduleMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal SendDate As Date, ByVal [Class] As Integer, ByVal userState As Object)
            If (Me.SendSchaduleMessageOperationCompleted Is Nothing) Then
                Me.SendSchaduleMessageOperationCompleted = AddressOf Me.OnSendSchaduleMessageOperationCompleted
            End If
            ' The same seven values, with the same Date handling as the blocking call; the outcome
            ' is read later from SendSchaduleMessageCompletedEventArgs.Result as a String.
            Me.InvokeAsync("SendSchaduleMessage", New Object() {Username, Passwod, SenderNumebr, MessageBody, ReciptionNumbers, SendDate, [Class]}, Me.SendSchaduleMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSchaduleMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSchaduleMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSchaduleMessageCompleted(Me, New SendSchaduleMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Scheduled counterpart of SendMessageForPhp. Recipients arrive as one string, and the
        ''' parameter is spelled Password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSchaduleMessageForPhp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSchaduleMessageForPhp(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal SendDate As Date, ByVal [Class] As Integer) As String
            Dim results() As Object = Me.Invoke("SendSchaduleMessageForPhp", New Object() {Username, Password, SenderNumebr, MessageBody, ReciptionNumbers, SendDate, [Class]})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendSchaduleMessageForPhpAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal SendDate As Date, ByVal [Class] As Integer)
            Me.SendSchaduleMessageForPhpAsync(Username, Password, SenderNumebr, MessageBody, ReciptionNumbers, SendDate, [Class], Nothing)
        End Sub
        
        Public Overloads Sub SendSchaduleMessageForPhpAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumbers As String, ByVal SendDate As Date, ByVal [Class] As Integer, ByVal userState As Object)
            If (Me.SendSchaduleMessageForPhpOperationCompleted Is Nothing) Then
                Me.SendSchaduleMessageForPhpOperationCompleted = AddressOf Me.OnSendSchaduleMessageForPhpOperationCompleted
            End If
            Me.InvokeAsync("SendSchaduleMessageForPhp", New Object() {Username, Password, SenderNumebr, MessageBody, ReciptionNumbers, SendDate, [Class]}, Me.SendSchaduleMessageForPhpOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSchaduleMessageForPhpOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSchaduleMessageForPhpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSchaduleMessageForPhpCompleted(Me, New SendSchaduleMessageForPhpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a repeating message between StartDate and EndDate, with a Topic and a Period
        ''' value. The unit of Period and how the dates bound the series are up to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendCourseMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendCourseMessage(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal Topic As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Period As Integer, ByVal [Class] As Integer) As String
            ' Ten values are passed in parameter order. StartDate and EndDate are serialized the
            ' same way as SendDate, so their Kind matters as well.
            Dim results() As Object = Me.Invoke("SendCourseMessage", New Object() {Username, Passwod, SenderNumebr, Topic, MessageBody, ReciptionNumbers, StartDate, EndDate, Period, [Class]})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendCourseMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal Topic As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Period As Integer, ByVal [Class] As Integer)
            Me.SendCourseMessageAsync(Username, Passwod, SenderNumebr, Topic, MessageBody, ReciptionNumbers, StartDate, EndDate, Period, [Class], Nothing)
        End Sub
        
        ''' <summary>
        ''' The longest argument list in the class. The order here must match SendCourseMessage, or
        ''' dates and the two Integer values could arrive under each other's element names.
        ''' </summary>
        Public Overloads Sub SendCourseMessageAsync(ByVal Username As String, ByVal Passwod As String, ByVal SenderNumebr As String, ByVal Topic As String, ByVal MessageBody As String, ByVal ReciptionNumbers() As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal Period As Integer, ByVal [Class] As Integer, ByVal userState As Object)
            If (Me.SendCourseMessageOperationCompleted Is Nothing) Then
                Me.SendCourseMessageOperationCompleted = AddressOf Me.OnSendCourseMessageOperationCompleted
            End If
            Me.InvokeAsync("SendCourseMessage", New Object() {Username, Passwod, SenderNumebr, Topic, MessageBody, ReciptionNumbers, StartDate, EndDate, Period, [Class]}, Me.SendCourseMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendCourseMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendCourseMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendCourseMessageCompleted(Me, New SendCourseMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Spells SenderNumber correctly and uses Password; these names are part of the request and
        ''' differ from the send methods. Returns a single Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String) As Long
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {Username, Password, SenderNumber})
            ' Unboxes the first result; as with the other Long results, Nothing becomes 0 here.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub GetCreditAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String)
            Me.GetCreditAsync(Username, Password, SenderNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result arrives later as GetCreditCompletedEventArgs.Result; reading it there
        ''' rethrows any error from the call.
        ''' </summary>
        Public Overloads Sub GetCreditAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String, ByVal userState As Object)
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            Me.InvokeAsync("GetCredit", New Object() {Username, Password, SenderNumber}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same three inputs as GetCredit but returns an array of Integer, whose layout is fixed by
        ''' the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSmsPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSmsPrice(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String) As Integer()
            Dim results() As Object = Me.Invoke("GetSmsPrice", New Object() {Username, Password, SenderNumber})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetSmsPriceAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String)
            Me.GetSmsPriceAsync(Username, Password, SenderNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetSmsPriceAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String, ByVal userState As Object)
            If (Me.GetSmsPriceOperationCompleted Is Nothing) Then
                Me.GetSmsPriceOperationCompleted = AddressOf Me.OnGetSmsPriceOperationCompleted
            End If
            Me.InvokeAsync("GetSmsPrice", New Object() {Username, Password, SenderNumber}, Me.GetSmsPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSmsPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmsPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSmsPriceCompleted(Me, New GetSmsPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one contact's name, mobile number and description together with the account
        ''' details, and returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveContact", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveContact(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String, ByVal ContactName As String, ByVal Mobile As String, ByVal Description As String) As Boolean
            Dim results() As Object = Me.Invoke("SaveContact", New Object() {Username, Password, SenderNumber, ContactName, Mobile, Description})
            ' A False result is the service's own answer. Transport failures and SOAP faults throw
            ' from Invoke instead of returning False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SaveContactAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String, ByVal ContactName As String, ByVal Mobile As String, ByVal Description As String)
            Me.SaveContactAsync(Username, Password, SenderNumber, ContactName, Mobile, Description, Nothing)
        End Sub
        
        Public Overloads Sub SaveContactAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String, ByVal ContactName As String, ByVal Mobile As String, ByVal Description As String, ByVal userState As Object)
            If (Me.SaveContactOperationCompleted Is Nothing) Then
                Me.SaveContactOperationCompleted = AddressOf Me.OnSaveContactOperationCompleted
            End If
            Me.InvokeAsync("SaveContact", New Object() {Username, Password, SenderNumber, ContactName, Mobile, Description}, Me.SaveContactOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards SaveContact completions; the Boolean is read later through
        ''' SaveContactCompletedEventArgs.Result.
        ''' </summary>
        Private Sub OnSaveContactOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveContactCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveContactCompleted(Me, New SaveContactCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single String; whatever list or format of received messages it holds is left
        ''' to the caller to parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReciveMessage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReciveMessage(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String) As String
            Dim results() As Object = Me.Invoke("GetReciveMessage", New Object() {Username, Password, SenderNumber})
            ' A missing result becomes Nothing after this cast, not an empty string, so callers
            ' must handle both.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReciveMessageAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String)
            Me.GetReciveMessageAsync(Username, Password, SenderNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetReciveMessageAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String, ByVal userState As Object)
            If (Me.GetReciveMessageOperationCompleted Is Nothing) Then
                Me.GetReciveMessageOperationCompleted = AddressOf Me.OnGetReciveMessageOperationCompleted
            End If
            Me.InvokeAsync("GetReciveMessage", New Object() {Username, Password, SenderNumber}, Me.GetReciveMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReciveMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReciveMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReciveMessageCompleted(Me, New GetReciveMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a single Integer count taken from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUnReciveMessageCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUnReciveMessageCount(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String) As Integer
            Dim results() As Object = Me.Invoke("GetUnReciveMessageCount", New Object() {Username, Password, SenderNumber})
            ' As with the Long results, a Nothing result converts to 0 here.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetUnReciveMessageCountAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String)
            Me.GetUnReciveMessageCountAsync(Username, Password, SenderNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetUnReciveMessageCountAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumber As String, ByVal userState As Object)
            If (Me.GetUnReciveMessageCountOperationCompleted Is Nothing) Then
                Me.GetUnReciveMessageCountOperationCompleted = AddressOf Me.OnGetUnReciveMessageCountOperationCompleted
            End If
            Me.InvokeAsync("GetUnReciveMessageCount", New Object() {Username, Password, SenderNumber}, Me.GetUnReciveMessageCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnReciveMessageCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnReciveMessageCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUnReciveMessageCountCompleted(Me, New GetUnReciveMessageCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The shortest send call: five strings, with no [Class] value and no user message id, and
        ''' a single Long in return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendOneMessageQuickly", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendOneMessageQuickly(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumber As String) As Long
            ' Parameter names here include both Password and SenderNumebr, which is a different
            ' mix from any other operation; each name becomes an element name in the request.
            Dim results() As Object = Me.Invoke("SendOneMessageQuickly", New Object() {Username, Password, SenderNumebr, MessageBody, ReciptionNumber})
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub SendOneMessageQuicklyAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumber As String)
            Me.SendOneMessageQuicklyAsync(Username, Password, SenderNumebr, MessageBody, ReciptionNumber, Nothing)
        End Sub
        
        Public Overloads Sub SendOneMessageQuicklyAsync(ByVal Username As String, ByVal Password As String, ByVal SenderNumebr As String, ByVal MessageBody As String, ByVal ReciptionNumber As String, ByVal userState As Object)
            If (Me.SendOneMessageQuicklyOperationCompleted Is Nothing) Then
                Me.SendOneMessageQuicklyOperationCompleted = AddressOf Me.OnSendOneMessageQuicklyOperationCompleted
            End If
            ' Uses the same five-element array as the blocking call; the cached callback makes
            ' SendOneMessageQuicklyCompleted carry the Long result.
            Me.InvokeAsync("SendOneMessageQuickly", New Object() {Username, Password, SenderNumebr, MessageBody, ReciptionNumber}, Me.SendOneMessageQuicklyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendOneMessageQuicklyOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendOneMessageQuicklyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendOneMessageQuicklyCompleted(Me, New SendOneMessageQuicklyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base method is Protected, so this Shadows member makes it public. It finds the
        ''' pending call by the userState given to the Async overload, so calls started without a
        ''' user state cannot be singled out.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local server for the credential rule. Example:
        ''' host LOCALHOST on port 8080 gives True. The same host on the default HTTP port 80 gives
        ''' False. An address on any other host gives False whatever the port.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing or empty address counts as not local, which keeps it away from the Uri
            ' constructor below.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed address,
            ' so a bad value in settings, or one passed to Url, fails here before any request is
            ' sent.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            Else
                Return false
            End If
        End Function
    End Class
    

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendMessageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw array from InvokeCompletedEventArgs.Results; it stays Nothing when the
    ''' constructor is given Nothing.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so instances are created only inside this assembly, by the proxy's completion
    ''' handler. The error, cancelled flag and user state go to AsyncCompletedEventArgs, which
    ''' exposes them as Error, Cancelled and UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long()
        Get
            ' RaiseExceptionIfNecessary throws when the call failed or was cancelled: a
            ' TargetInvocationException wrapping Error, or an InvalidOperationException for
            ' cancellation. The index on the next line is therefore reached only after a
            ' successful call.
            Me.RaiseExceptionIfNecessary
            ' The first element is the operation's return value, mirroring results(0) in the
            ' synchronous SendMessage.
            Return CType(Me.results(0),Long())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendMessageWithUDHCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Same construction as the other event argument classes; only the type of Result below
    ''' differs.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long()
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the array of Long from a SendMessageWithUDH reply once the error check has
            ' passed.
            Return CType(Me.results(0),Long())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendMessagesWithUDHCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' A Nothing results array is left unassigned, so the field keeps its default of Nothing;
    ''' Result is only safe to read after the error check.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long()
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast matches the Long() return type of SendMessagesWithUDH, so the blocking and
            ' event-based paths give the same type.
            Return CType(Me.results(0),Long())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendMultiMessageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Builds the argument for SendMultiMessageCompleted from the pieces forwarded by
    ''' OnSendMultiMessageOperationCompleted.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long()
        Get
            Me.RaiseExceptionIfNecessary
            ' Reading Result after a cancelled call throws rather than returning Nothing, because
            ' the check above runs first.
            Return CType(Me.results(0),Long())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendMessageForPhpCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for SendMessageForPhpCompleted; the result type is an array of Long, as in
    ''' the synchronous method.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long()
        Get
            Me.RaiseExceptionIfNecessary
            ' The error check must come before the index, since results may be Nothing after a
            ' failed call.
            Return CType(Me.results(0),Long())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendOneMessageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Argument object for SendOneMessageCompleted, whose Result is a single Long rather than an
    ''' array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing first element converts to 0 through CType, matching the behaviour of the
            ' synchronous SendOneMessage.
            Return CType(Me.results(0),Long)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetMessageStatusCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Argument object for GetMessageStatusCompleted; the result is an array of Integer status
    ''' values.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer()
        Get
            Me.RaiseExceptionIfNecessary
            ' Returns the status array unchanged, in whatever order and length the service sent
            ' it.
            Return CType(Me.results(0),Integer())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendSchaduleMessageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for SendSchaduleMessageCompleted; the result is a String.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Yields Nothing rather than an empty string when the service sent no value.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendSchaduleMessageForPhpCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for SendSchaduleMessageForPhpCompleted, with the same String result as the
    ''' array-based scheduled send.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendCourseMessageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for SendCourseMessageCompleted; the result is a String.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Returned only after the error and cancellation check above, like every Result in
            ' this file.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetCreditCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Argument object for GetCreditCompleted; Result is a single Long.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long
        Get
            Me.RaiseExceptionIfNecessary
            ' As in GetCredit, a Nothing first element becomes 0 after this conversion.
            Return CType(Me.results(0),Long)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetSmsPriceCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for GetSmsPriceCompleted; the result is an array of Integer.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer()
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Integer())
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SaveContactCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for SaveContactCompleted; the result is a Boolean.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing first element converts to False, which looks the same as a False answer
            ' from the service.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetReciveMessageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Argument object for GetReciveMessageCompleted; the result is a String.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class GetUnReciveMessageCountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for GetUnReciveMessageCountCompleted; the result is an Integer.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Integer
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing first element converts to 0 here, as it does in the synchronous
            ' GetUnReciveMessageCount.
            Return CType(Me.results(0),Integer)
        End Get
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class SendOneMessageQuicklyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Argument object for SendOneMessageQuicklyCompleted; the result is a single Long.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        If (Not (results) Is Nothing) Then
            Me.results = results
        End If
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As Long
        Get
            Me.RaiseExceptionIfNecessary
            ' Same conversion as SendOneMessageQuickly, so both paths give 0 for a Nothing result.
            Return CType(Me.results(0),Long)
        End Get
    End Property
End Class

    
    ''' <summary>
    ''' Handler signature for SendMessageCompleted. sender is the proxy instance that raised the
    ''' event, and e carries the result, error, cancellation flag and user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessageCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for SendSchaduleMessageCompleted; e.Result is the String returned by the scheduled
    ''' send.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSchaduleMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendSchaduleMessageCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for SendOneMessageCompleted; e.Result is a single Long.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendOneMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendOneMessageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendOneMessageQuicklyCompletedEventHandler(ByVal sender As Object, ByVal e As SendOneMessageQuicklyCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for SendMultiMessageCompleted; e.Result is an array of Long.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMultiMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendMultiMessageCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUnReciveMessageCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnReciveMessageCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetReciveMessageCompletedEventHandler(ByVal sender As Object, ByVal e As GetReciveMessageCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for GetMessageStatusCompleted; e.Result is the array of Integer status values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendCourseMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendCourseMessageCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for GetCreditCompleted; check e.Error or e.Cancelled before reading e.Result, which
    ''' throws in either case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSmsPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsPriceCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for SaveContactCompleted; e.Result is the Boolean answer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SaveContactCompletedEventHandler(ByVal sender As Object, ByVal e As SaveContactCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSchaduleMessageForPhpCompletedEventHandler(ByVal sender As Object, ByVal e As SendSchaduleMessageForPhpCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for SendMessageForPhpCompleted; e.Result is an array of Long, the same as for the
    ''' array-based send.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessageForPhpCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessageForPhpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessageWithUDHCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessageWithUDHCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for SendMessagesWithUDHCompleted. e.UserState is the object passed to the Async
    ''' overload, which lets a handler match several pending calls to their results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMessagesWithUDHCompletedEventHandler(ByVal sender As Object, ByVal e As SendMessagesWithUDHCompletedEventArgs)
    
End Namespace
