' Wraps a remote SOAP messaging service as a client proxy built on SoapHttpClientProtocol. For
' each remote operation there is a blocking method, two Async overloads and a Completed event. The
' blocking method sends its arguments through Invoke and casts the first result. The Async
' overloads start InvokeAsync, and a private On...OperationCompleted callback later turns the base
' class's InvokeCompletedEventArgs into the operation's own event-argument type before raising the
' event. The constructor reads the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share one flag, so default credentials switched on for a local
' endpoint are dropped when the URL moves elsewhere, unless a caller set them directly.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_MeliPayamak_Recive

    ''' <summary>
    ''' Binds the class to the SOAP binding named ReceiveSoap. The XmlInclude entry lets
    ''' XmlSerializer recognise the BaseBL type when it meets it where a less specific type is
    ''' declared, so removing it can break serialization of such data. DebuggerStepThrough makes the
    ''' debugger step over these members instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ReceiveSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Receive
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each SendOrPostCallback field belongs to one operation. It is created on the first Async
        ''' call for that operation and reused afterwards. InvokeAsync returns it through the
        ''' synchronization context captured when the call started, so the completion reaches the
        ''' caller's context (for example a UI thread) rather than a network thread.
        ''' </summary>
        Private GetInboxCountOperationCompleted As System.Threading.SendOrPostCallback

        Private GetOutBoxCountOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessagesOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessagesWithChangeIsReadOperationCompleted As System.Threading.SendOrPostCallback

        Private ChangeMessageIsReadOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessagesByDateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessagesFilterByDateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetUsersMessagesByDateOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessageStrOperationCompleted As System.Threading.SendOrPostCallback

        Private RemoveMessagesOperationCompleted As System.Threading.SendOrPostCallback

        Private RemoveMessages2OperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessagesReceptionsOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessagesAfterIDOperationCompleted As System.Threading.SendOrPostCallback

        Private GetMessagesAfterIDJsonOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' Same lazy, per-instance callback as the fields above, used only by the
        ''' GetLatestReceiveMsgAsync overloads.
        ''' </summary>
        Private GetLatestReceiveMsgOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' False means UseDefaultCredentials was switched on only because the endpoint looked
        ''' local, so the Url setter may switch it off again. True means a caller, or the
        ''' constructor for a non-local endpoint, took charge, and the Url setter then leaves
        ''' credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Starts from the endpoint in the settings file and records whether default credentials
        ''' are implicit, based on whether that endpoint looks local.
        ''' </summary>
        Public Sub New()
            ' Runs the base constructor first, so the base Url and credential defaults exist
            ' before the shadowed Url setter below reads them.
            MyBase.New
            ' Assigns through the shadowed Url property, so its credential check runs against
            ' whatever URL the base class held before. The value comes from the application
            ' settings entry, so the endpoint can change without touching this code.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_MeliPayanak_Recive_Receive
            ' A URL counts as local only when IsLocalFileSystemWebService finds host localhost and
            ' a port of 1024 or higher.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which also sets the flag to True. The next
                ' line must follow it to reset the flag to False.
                Me.UseDefaultCredentials = true
                ' Marks the credentials as implicit, so a later move to a remote Url clears them.
                ' Swapping this line with the one above would leave the flag True and the
                ' credentials switched on for any later endpoint.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag becomes True at once, so later Url changes
                ' never alter UseDefaultCredentials, whatever value the base class holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Hides the base Url so that the credential bookkeeping runs on every assignment. Shadows
        ''' is not an override, so code that holds this object through a SoapHttpClientProtocol or
        ''' WebClientProtocol reference reaches the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three conditions hold: the current URL is
                ' local, nobody set UseDefaultCredentials explicitly, and the new URL is not
                ' local. Example: after construction with a localhost endpoint on port 8080 (flag
                ' False), setting a remote host drops default credentials, while setting a
                ' localhost URL on port 9000 keeps them. Because AndAlso short-circuits, the new
                ' value is parsed into a Uri only when the first two conditions hold.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property, not the shadowed one, so the flag stays False.
                    ' Nothing here switches credentials back on if the URL later returns to a
                    ' local address.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the check, because the check reads the old URL from
                ' MyBase.Url.
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Any assignment, even of False or of the current value, marks credentials as explicit.
        ''' After that, Url changes no longer touch them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set after the base write, which is why the constructor must reset it when it
                ' wants the credentials treated as implicit.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' Raised from OnGetInboxCountOperationCompleted when a GetInboxCountAsync call ends. The
        ''' handler receives the Results, Error, Cancelled and UserState values produced by the base
        ''' class. VB stores handlers in the hidden field GetInboxCountCompletedEvent, which the
        ''' callback tests.
        ''' </summary>
        Public Event GetInboxCountCompleted As GetInboxCountCompletedEventHandler

        Public Event GetOutBoxCountCompleted As GetOutBoxCountCompletedEventHandler

        ''' <summary>
        ''' Each event from here down works like GetInboxCountCompleted and is raised only for its
        ''' own operation's Async overloads. Subscribe before starting the call, or the outcome is
        ''' dropped.
        ''' </summary>
        Public Event GetMessagesCompleted As GetMessagesCompletedEventHandler

        Public Event GetMessagesWithChangeIsReadCompleted As GetMessagesWithChangeIsReadCompletedEventHandler

        Public Event ChangeMessageIsReadCompleted As ChangeMessageIsReadCompletedEventHandler

        Public Event GetMessagesByDateCompleted As GetMessagesByDateCompletedEventHandler

        Public Event GetMessagesFilterByDateCompleted As GetMessagesFilterByDateCompletedEventHandler

        Public Event GetUsersMessagesByDateCompleted As GetUsersMessagesByDateCompletedEventHandler

        Public Event GetMessageStrCompleted As GetMessageStrCompletedEventHandler

        Public Event RemoveMessagesCompleted As RemoveMessagesCompletedEventHandler

        Public Event RemoveMessages2Completed As RemoveMessages2CompletedEventHandler

        Public Event GetMessagesReceptionsCompleted As GetMessagesReceptionsCompletedEventHandler

        Public Event GetMessagesAfterIDCompleted As GetMessagesAfterIDCompletedEventHandler

        Public Event GetMessagesAfterIDJsonCompleted As GetMessagesAfterIDJsonCompletedEventHandler

        Public Event GetLatestReceiveMsgCompleted As GetLatestReceiveMsgCompletedEventHandler

        ''' <summary>
        ''' Document/literal, wrapped: the arguments become child elements of a request element
        ''' named after the operation, using the names and order of this method's parameters.
        ''' Renaming or reordering the parameters therefore changes the message the server receives.
        ''' The first attribute argument supplies the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount(ByVal username As String, ByVal [password] As String, ByVal isRead As Boolean) As Integer
            ' Invoke is synchronous. It serializes the array positionally against this method's
            ' parameters, blocks until the reply arrives, and throws on failure instead of
            ' returning an error value (a SoapException for a SOAP fault, a WebException for
            ' transport errors).
            Dim results() As Object = Me.Invoke("GetInboxCount", New Object() {username, [password], isRead})
            ' The unwrapped reply yields one element holding the return value. The cast assumes it
            ' deserialized as Integer.
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState. To cancel one call through CancelAsync, or to tell
        ''' concurrent calls apart in the handler, use the overload that takes a state object unique
        ''' to that call.
        ''' </summary>
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal [password] As String, ByVal isRead As Boolean)
            Me.GetInboxCountAsync(username, [password], isRead, Nothing)
        End Sub

        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal [password] As String, ByVal isRead As Boolean, ByVal userState As Object)
            ' The delegate is built only on the first call and then shared by every later
            ' GetInboxCountAsync call on this instance.
            If (Me.GetInboxCountOperationCompleted Is Nothing) Then
                Me.GetInboxCountOperationCompleted = AddressOf Me.OnGetInboxCountOperationCompleted
            End If
            ' Returns at once. The result, error or cancellation arrives later through the
            ' callback, together with the same userState object.
            Me.InvokeAsync("GetInboxCount", New Object() {username, [password], isRead}, Me.GetInboxCountOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs on the context captured by InvokeAsync. arg holds the InvokeCompletedEventArgs
        ''' passed by the base class, so the cast below matches what InvokeAsync delivers.
        ''' </summary>
        Private Sub OnGetInboxCountOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field. With no handler attached, no arguments are built
            ' and the outcome, including any error, is discarded.
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through rather than thrown, so failures on the
                ' asynchronous path reach only the subscribers of this event.
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same wrapped literal form as GetInboxCount, but the request carries only the two
        ''' credential arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetOutBoxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutBoxCount(ByVal username As String, ByVal [password] As String) As Integer
            Dim results() As Object = Me.Invoke("GetOutBoxCount", New Object() {username, [password]})
            ' An Integer reply, cast the same way as in GetInboxCount. Errors arrive as exceptions
            ' from Invoke, not as special return values.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub GetOutBoxCountAsync(ByVal username As String, ByVal [password] As String)
            Me.GetOutBoxCountAsync(username, [password], Nothing)
        End Sub

        Public Overloads Sub GetOutBoxCountAsync(ByVal username As String, ByVal [password] As String, ByVal userState As Object)
            If (Me.GetOutBoxCountOperationCompleted Is Nothing) Then
                Me.GetOutBoxCountOperationCompleted = AddressOf Me.OnGetOutBoxCountOperationCompleted
            End If
            ' Shares the lazily created GetOutBoxCountOperationCompleted delegate with every other
            ' GetOutBoxCountAsync call on this instance.
            Me.InvokeAsync("GetOutBoxCount", New Object() {username, [password]}, Me.GetOutBoxCountOperationCompleted, userState)
        End Sub

        Private Sub OnGetOutBoxCountOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nobody has subscribed to
            ' GetOutBoxCountCompleted.
            If (Not (Me.GetOutBoxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOutBoxCountCompleted(Me, New GetOutBoxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Six positional arguments. location is a plain Integer here, unlike RemoveMessages, where
        ''' it is typed MessageLocation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessages(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As MessagesBL()
            ' The array order must match the parameter list above exactly, because both the
            ' synchronous and asynchronous paths serialize it by position.
            Dim results() As Object = Me.Invoke("GetMessages", New Object() {username, [password], location, from, index, count})
            ' With XmlSerializer, an absent result element gives Nothing and an empty one gives an
            ' empty array, so callers should handle both before indexing.
            Return CType(results(0),MessagesBL())
        End Function

        Public Overloads Sub GetMessagesAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            Me.GetMessagesAsync(username, [password], location, from, index, count, Nothing)
        End Sub

        Public Overloads Sub GetMessagesAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetMessagesOperationCompleted Is Nothing) Then
                Me.GetMessagesOperationCompleted = AddressOf Me.OnGetMessagesOperationCompleted
            End If
            ' The asynchronous call sends the same six values in the same order as GetMessages;
            ' keep the two arrays in step when the signature changes.
            Me.InvokeAsync("GetMessages", New Object() {username, [password], location, from, index, count}, Me.GetMessagesOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesCompleted(Me, New GetMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the GetMessages argument list and appends two Booleans after count. The service
        ''' decides what they mean; this client only forwards them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesWithChangeIsRead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesWithChangeIsRead(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal isRead As Boolean, ByVal changeIsRead As Boolean) As MessagesBL()
            ' isRead and changeIsRead are the seventh and eighth entries. Passing them in swapped
            ' order compiles, but sends each value under the other element name.
            Dim results() As Object = Me.Invoke("GetMessagesWithChangeIsRead", New Object() {username, [password], location, from, index, count, isRead, changeIsRead})
            Return CType(results(0),MessagesBL())
        End Function

        Public Overloads Sub GetMessagesWithChangeIsReadAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal isRead As Boolean, ByVal changeIsRead As Boolean)
            Me.GetMessagesWithChangeIsReadAsync(username, [password], location, from, index, count, isRead, changeIsRead, Nothing)
        End Sub

        Public Overloads Sub GetMessagesWithChangeIsReadAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal isRead As Boolean, ByVal changeIsRead As Boolean, ByVal userState As Object)
            If (Me.GetMessagesWithChangeIsReadOperationCompleted Is Nothing) Then
                Me.GetMessagesWithChangeIsReadOperationCompleted = AddressOf Me.OnGetMessagesWithChangeIsReadOperationCompleted
            End If
            ' Mirrors the synchronous array. Any parameter added to GetMessagesWithChangeIsRead
            ' must be added here at the same position.
            Me.InvokeAsync("GetMessagesWithChangeIsRead", New Object() {username, [password], location, from, index, count, isRead, changeIsRead}, Me.GetMessagesWithChangeIsReadOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesWithChangeIsReadOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesWithChangeIsReadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesWithChangeIsReadCompleted(Me, New GetMessagesWithChangeIsReadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' msgIds travels as one string, so its format is agreed between caller and server. This
        ''' client neither builds nor checks the list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ChangeMessageIsRead", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangeMessageIsRead(ByVal username As String, ByVal [password] As String, ByVal msgIds As String) As Integer
            Dim results() As Object = Me.Invoke("ChangeMessageIsRead", New Object() {username, [password], msgIds})
            ' The Integer reply is returned unchanged. Interpreting it is left to the caller.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub ChangeMessageIsReadAsync(ByVal username As String, ByVal [password] As String, ByVal msgIds As String)
            Me.ChangeMessageIsReadAsync(username, [password], msgIds, Nothing)
        End Sub

        Public Overloads Sub ChangeMessageIsReadAsync(ByVal username As String, ByVal [password] As String, ByVal msgIds As String, ByVal userState As Object)
            If (Me.ChangeMessageIsReadOperationCompleted Is Nothing) Then
                Me.ChangeMessageIsReadOperationCompleted = AddressOf Me.OnChangeMessageIsReadOperationCompleted
            End If
            ' Runs asynchronously with the same three arguments. The reply reaches
            ' ChangeMessageIsReadCompleted subscribers instead of the caller.
            Me.InvokeAsync("ChangeMessageIsRead", New Object() {username, [password], msgIds}, Me.ChangeMessageIsReadOperationCompleted, userState)
        End Sub

        Private Sub OnChangeMessageIsReadOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChangeMessageIsReadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChangeMessageIsReadCompleted(Me, New ChangeMessageIsReadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' dateFrom and dateTo are sent as XML date-times. XmlSerializer writes a Local Date with
        ''' its offset, a Utc Date with a Z, and an Unspecified Date with neither, so the Kind of
        ''' the values passed decides how the server reads them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesByDate(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date) As MessagesBL()
            ' Eight positional arguments: the six GetMessages values followed by the two dates.
            Dim results() As Object = Me.Invoke("GetMessagesByDate", New Object() {username, [password], location, from, index, count, dateFrom, dateTo})
            Return CType(results(0),MessagesBL())
        End Function

        Public Overloads Sub GetMessagesByDateAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date)
            Me.GetMessagesByDateAsync(username, [password], location, from, index, count, dateFrom, dateTo, Nothing)
        End Sub

        Public Overloads Sub GetMessagesByDateAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date, ByVal userState As Object)
            If (Me.GetMessagesByDateOperationCompleted Is Nothing) Then
                Me.GetMessagesByDateOperationCompleted = AddressOf Me.OnGetMessagesByDateOperationCompleted
            End If
            ' Sends the dates exactly as passed. No time-zone conversion happens in this client on
            ' either path.
            Me.InvokeAsync("GetMessagesByDate", New Object() {username, [password], location, from, index, count, dateFrom, dateTo}, Me.GetMessagesByDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesByDateCompleted(Me, New GetMessagesByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The GetMessagesByDate arguments plus isRead as the ninth entry. Here the Boolean follows
        ''' the dates, whereas in GetMessagesWithChangeIsRead the Booleans follow count.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesFilterByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesFilterByDate(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date, ByVal isRead As Boolean) As MessagesBL()
            ' The position of isRead at the end of the array must match its place in the signature
            ' for the wrapped serializer to pair the value with the right element.
            Dim results() As Object = Me.Invoke("GetMessagesFilterByDate", New Object() {username, [password], location, from, index, count, dateFrom, dateTo, isRead})
            Return CType(results(0),MessagesBL())
        End Function

        Public Overloads Sub GetMessagesFilterByDateAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date, ByVal isRead As Boolean)
            Me.GetMessagesFilterByDateAsync(username, [password], location, from, index, count, dateFrom, dateTo, isRead, Nothing)
        End Sub

        Public Overloads Sub GetMessagesFilterByDateAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date, ByVal isRead As Boolean, ByVal userState As Object)
            If (Me.GetMessagesFilterByDateOperationCompleted Is Nothing) Then
                Me.GetMessagesFilterByDateOperationCompleted = AddressOf Me.OnGetMessagesFilterByDateOperationCompleted
            End If
            ' Same nine arguments in the same order as the synchronous call, with completion
            ' routed through GetMessagesFilterByDateOperationCompleted.
            Me.InvokeAsync("GetMessagesFilterByDate", New Object() {username, [password], location, from, index, count, dateFrom, dateTo, isRead}, Me.GetMessagesFilterByDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesFilterByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesFilterByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesFilterByDateCompleted(Me, New GetMessagesFilterByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same argument list and types as GetMessagesByDate; only the operation name and
        ''' SOAPAction differ. A call sent to the wrong one still serializes cleanly, so any
        ''' difference is decided by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUsersMessagesByDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersMessagesByDate(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date) As MessagesBL()
            Dim results() As Object = Me.Invoke("GetUsersMessagesByDate", New Object() {username, [password], location, from, index, count, dateFrom, dateTo})
            ' Returns MessagesBL() the same way as the other message queries, so an absent reply
            ' element gives Nothing.
            Return CType(results(0),MessagesBL())
        End Function

        Public Overloads Sub GetUsersMessagesByDateAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date)
            Me.GetUsersMessagesByDateAsync(username, [password], location, from, index, count, dateFrom, dateTo, Nothing)
        End Sub

        Public Overloads Sub GetUsersMessagesByDateAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal dateFrom As Date, ByVal dateTo As Date, ByVal userState As Object)
            If (Me.GetUsersMessagesByDateOperationCompleted Is Nothing) Then
                Me.GetUsersMessagesByDateOperationCompleted = AddressOf Me.OnGetUsersMessagesByDateOperationCompleted
            End If
            ' The userState given here comes back in GetUsersMessagesByDateCompleted and is also
            ' the key CancelAsync uses for this call.
            Me.InvokeAsync("GetUsersMessagesByDate", New Object() {username, [password], location, from, index, count, dateFrom, dateTo}, Me.GetUsersMessagesByDateOperationCompleted, userState)
        End Sub

        Private Sub OnGetUsersMessagesByDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUsersMessagesByDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUsersMessagesByDateCompleted(Me, New GetUsersMessagesByDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same arguments as GetMessages, but the reply is a plain String. Any parsing of its
        ''' content is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessageStr", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessageStr(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As String
            Dim results() As Object = Me.Invoke("GetMessageStr", New Object() {username, [password], location, from, index, count})
            ' The cast to String cannot fail for a string reply. A missing result element gives
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetMessageStrAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            Me.GetMessageStrAsync(username, [password], location, from, index, count, Nothing)
        End Sub

        Public Overloads Sub GetMessageStrAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.GetMessageStrOperationCompleted Is Nothing) Then
                Me.GetMessageStrOperationCompleted = AddressOf Me.OnGetMessageStrOperationCompleted
            End If
            ' Asynchronous form with the same six arguments; the String result reaches
            ' GetMessageStrCompleted subscribers.
            Me.InvokeAsync("GetMessageStr", New Object() {username, [password], location, from, index, count}, Me.GetMessageStrOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessageStrOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessageStrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessageStrCompleted(Me, New GetMessageStrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' location is typed MessageLocation here but Integer in RemoveMessages2. The two are
        ''' separate SOAP operations, and each serializes location according to its own declared
        ''' type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RemoveMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveMessages(ByVal username As String, ByVal [password] As String, ByVal location As MessageLocation, ByVal msgIds As String) As Integer
            ' msgIds is a single string again, as in ChangeMessageIsRead, so its list format is
            ' the caller's responsibility.
            Dim results() As Object = Me.Invoke("RemoveMessages", New Object() {username, [password], location, msgIds})
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub RemoveMessagesAsync(ByVal username As String, ByVal [password] As String, ByVal location As MessageLocation, ByVal msgIds As String)
            Me.RemoveMessagesAsync(username, [password], location, msgIds, Nothing)
        End Sub

        Public Overloads Sub RemoveMessagesAsync(ByVal username As String, ByVal [password] As String, ByVal location As MessageLocation, ByVal msgIds As String, ByVal userState As Object)
            If (Me.RemoveMessagesOperationCompleted Is Nothing) Then
                Me.RemoveMessagesOperationCompleted = AddressOf Me.OnRemoveMessagesOperationCompleted
            End If
            ' Sends location with its MessageLocation type, so XmlSerializer uses that type's XML
            ' form on the asynchronous path as well.
            Me.InvokeAsync("RemoveMessages", New Object() {username, [password], location, msgIds}, Me.RemoveMessagesOperationCompleted, userState)
        End Sub

        Private Sub OnRemoveMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveMessagesCompleted(Me, New RemoveMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Differs from RemoveMessages only in taking location as an Integer and in its operation
        ''' name. Switching callers between the two changes how location is written on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RemoveMessages2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveMessages2(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal msgIds As String) As Integer
            Dim results() As Object = Me.Invoke("RemoveMessages2", New Object() {username, [password], location, msgIds})
            ' The Integer reply is returned unchanged, as in RemoveMessages.
            Return CType(results(0),Integer)
        End Function

        Public Overloads Sub RemoveMessages2Async(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal msgIds As String)
            Me.RemoveMessages2Async(username, [password], location, msgIds, Nothing)
        End Sub

        Public Overloads Sub RemoveMessages2Async(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal msgIds As String, ByVal userState As Object)
            If (Me.RemoveMessages2OperationCompleted Is Nothing) Then
                Me.RemoveMessages2OperationCompleted = AddressOf Me.OnRemoveMessages2OperationCompleted
            End If
            ' The same four arguments go out asynchronously, and completion is reported through
            ' RemoveMessages2Completed.
            Me.InvokeAsync("RemoveMessages2", New Object() {username, [password], location, msgIds}, Me.RemoveMessages2OperationCompleted, userState)
        End Sub

        Private Sub OnRemoveMessages2OperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveMessages2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveMessages2Completed(Me, New RemoveMessages2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes one msgId plus fromRows instead of the paging arguments used by the message
        ''' queries, and returns MsgReceptions() rather than MessagesBL().
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesReceptions", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesReceptions(ByVal username As String, ByVal [password] As String, ByVal msgId As Integer, ByVal fromRows As Integer) As MsgReceptions()
            Dim results() As Object = Me.Invoke("GetMessagesReceptions", New Object() {username, [password], msgId, fromRows})
            ' An absent result element gives Nothing, so check before iterating.
            Return CType(results(0),MsgReceptions())
        End Function

        Public Overloads Sub GetMessagesReceptionsAsync(ByVal username As String, ByVal [password] As String, ByVal msgId As Integer, ByVal fromRows As Integer)
            Me.GetMessagesReceptionsAsync(username, [password], msgId, fromRows, Nothing)
        End Sub

        Public Overloads Sub GetMessagesReceptionsAsync(ByVal username As String, ByVal [password] As String, ByVal msgId As Integer, ByVal fromRows As Integer, ByVal userState As Object)
            If (Me.GetMessagesReceptionsOperationCompleted Is Nothing) Then
                Me.GetMessagesReceptionsOperationCompleted = AddressOf Me.OnGetMessagesReceptionsOperationCompleted
            End If
            ' Asynchronous form with the same two Integer arguments after the credentials, in the
            ' same order as the synchronous call.
            Me.InvokeAsync("GetMessagesReceptions", New Object() {username, [password], msgId, fromRows}, Me.GetMessagesReceptionsOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesReceptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesReceptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesReceptionsCompleted(Me, New GetMessagesReceptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Unlike GetMessages there is no index argument, and count comes before msgId. Swapping
        ''' the two Integer arguments compiles, but sends each value under the other element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesAfterID", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesAfterID(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer) As MessagesBL()
            ' Six positional entries, with count at index four and msgId at index five, matching
            ' the parameter order above.
            Dim results() As Object = Me.Invoke("GetMessagesAfterID", New Object() {username, [password], location, from, count, msgId})
            Return CType(results(0),MessagesBL())
        End Function

        Public Overloads Sub GetMessagesAfterIDAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer)
            Me.GetMessagesAfterIDAsync(username, [password], location, from, count, msgId, Nothing)
        End Sub

        Public Overloads Sub GetMessagesAfterIDAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer, ByVal userState As Object)
            If (Me.GetMessagesAfterIDOperationCompleted Is Nothing) Then
                Me.GetMessagesAfterIDOperationCompleted = AddressOf Me.OnGetMessagesAfterIDOperationCompleted
            End If
            ' Keeps the same count-then-msgId order as the synchronous array.
            Me.InvokeAsync("GetMessagesAfterID", New Object() {username, [password], location, from, count, msgId}, Me.GetMessagesAfterIDOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesAfterIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesAfterIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesAfterIDCompleted(Me, New GetMessagesAfterIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same arguments as GetMessagesAfterID, but the reply is returned as a plain String. This
        ''' client does not parse it, so turning it into objects falls to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesAfterIDJson", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesAfterIDJson(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer) As String
            Dim results() As Object = Me.Invoke("GetMessagesAfterIDJson", New Object() {username, [password], location, from, count, msgId})
            ' Returns the raw string, or Nothing if the reply has no result element.
            Return CType(results(0),String)
        End Function

        Public Overloads Sub GetMessagesAfterIDJsonAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer)
            Me.GetMessagesAfterIDJsonAsync(username, [password], location, from, count, msgId, Nothing)
        End Sub

        Public Overloads Sub GetMessagesAfterIDJsonAsync(ByVal username As String, ByVal [password] As String, ByVal location As Integer, ByVal from As String, ByVal count As Integer, ByVal msgId As Integer, ByVal userState As Object)
            If (Me.GetMessagesAfterIDJsonOperationCompleted Is Nothing) Then
                Me.GetMessagesAfterIDJsonOperationCompleted = AddressOf Me.OnGetMessagesAfterIDJsonOperationCompleted
            End If
            ' Same argument order as GetMessagesAfterIDAsync, with its own completion delegate and
            ' event.
            Me.InvokeAsync("GetMessagesAfterIDJson", New Object() {username, [password], location, from, count, msgId}, Me.GetMessagesAfterIDJsonOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesAfterIDJsonOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesAfterIDJsonCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesAfterIDJsonCompleted(Me, New GetMessagesAfterIDJsonCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' sender and receiver are ordinary String arguments sent as elements with those names. The
        ''' method returns a single LatestMsgReport rather than an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLatestReceiveMsg", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestReceiveMsg(ByVal username As String, ByVal [password] As String, ByVal sender As String, ByVal receiver As String) As LatestMsgReport
            Dim results() As Object = Me.Invoke("GetLatestReceiveMsg", New Object() {username, [password], sender, receiver})
            ' A missing result element deserializes to Nothing, so callers should check the
            ' returned object before reading its members.
            Return CType(results(0),LatestMsgReport)
        End Function

        Public Overloads Sub GetLatestReceiveMsgAsync(ByVal username As String, ByVal [password] As String, ByVal sender As String, ByVal receiver As String)
            Me.GetLatestReceiveMsgAsync(username, [password], sender, receiver, Nothing)
        End Sub

        Public Overloads Sub GetLatestReceiveMsgAsync(ByVal username As String, ByVal [password] As String, ByVal sender As String, ByVal receiver As String, ByVal userState As Object)
            If (Me.GetLatestReceiveMsgOperationCompleted Is Nothing) Then
                Me.GetLatestReceiveMsgOperationCompleted = AddressOf Me.OnGetLatestReceiveMsgOperationCompleted
            End If
            ' The userState passed here returns with GetLatestReceiveMsgCompleted and identifies
            ' this call to CancelAsync.
            Me.InvokeAsync("GetLatestReceiveMsg", New Object() {username, [password], sender, receiver}, Me.GetLatestReceiveMsgOperationCompleted, userState)
        End Sub

        Private Sub OnGetLatestReceiveMsgOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLatestReceiveMsgCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLatestReceiveMsgCompleted(Me, New GetLatestReceiveMsgCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Passes straight to the base class, which cancels the pending call started with this same
        ''' userState. That call's Completed event then reports Cancelled instead of a result. To
        ''' cancel one call among several, start it with a state object unique to that call.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' A missing URL counts as not local and does not reach the Uri constructor below.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor needs an absolute URL. A relative or malformed value throws
            ' UriFormatException, which then comes out of the constructor or the Url setter,
            ' whichever called this.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            ' Port reports the scheme's default when the URL has none, so a bare localhost address
            ' over http reads as 80 and fails this test.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

End Namespace
