Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler

Namespace RALVELIN.SMS.WS_PayamKotah
    
    ''' <summary>
    ''' The XmlInclude entries let the serializer read Object elements in the Object() outputs as
    ''' IncomingMessage, OutgoingMessage or ContactGroup. Those outputs belong to
    ''' Get100MessagesFromDate, Get100SentMessagesFromRefrence, Get100SentMessagesFromDate and
    ''' Get_ContactGroup_List. A response that names a type not listed here fails to deserialize.
    ''' Every SOAP action and request namespace below is built on "SMSPanelWebService", which must
    ''' match the binding namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(IncomingMessage)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OutgoingMessage)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SMSPanelSoap", [Namespace]:="SMSPanelWebService"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContactGroup)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Public Class SMSPanel
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' There is one completion delegate per operation, created on the first async call of that
        ''' operation and reused afterwards.
        ''' </summary>
        Private FastSendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is filled by the FastSend2Async overload that takes userState and points at
        ''' OnFastSend2OperationCompleted. FastSend2 itself never reads it.
        ''' </summary>
        Private FastSend2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is bound to OnSendOperationCompleted on the first SendAsync call. An instance that
        ''' only ever calls Send keeps it as Nothing.
        ''' </summary>
        Private SendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This routes SendWithDescriptionAsync completions to
        ''' OnSendWithDescriptionOperationCompleted, which raises SendWithDescriptionCompleted.
        ''' </summary>
        Private SendWithDescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the delegate for SendAtSpecificTimeAsync, shared by every single-date scheduled
        ''' send started on this instance.
        ''' </summary>
        Private SendAtSpecificTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is set the first time SendAtSpecificTimeWithDescriptionAsync runs and is passed to
        ''' every later InvokeAsync for that operation.
        ''' </summary>
        Private SendAtSpecificTimeWithDescriptionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for the date-array send. It is separate from the
        ''' single-date field, so the two operations never share a callback.
        ''' </summary>
        Private SendAtSpecificTimeWithDateArrayOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' SendToPortAsync uses this; it stays Nothing until that method is first called.
        ''' </summary>
        Private SendToPortOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for SendBinaryAsync, the only send that carries Byte
        ''' arrays.
        ''' </summary>
        Private SendBinaryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetStatusAsync binds this to OnGetStatusOperationCompleted.
        ''' </summary>
        Private GetStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for the single-reference query
        ''' GetStatus_BlackListResendAsync.
        ''' </summary>
        Private GetStatus_BlackListResendOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetSocialStatusAsync uses this. It is separate from the GetStatus field even though both
        ''' operations take and return the same types.
        ''' </summary>
        Private GetSocialStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetCreditsAsync sets this and reuses it for every later balance query.
        ''' </summary>
        Private GetCreditsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for GetSocialCreditsAsync.
        ''' </summary>
        Private GetSocialCreditsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Get100MessagesFromDateDelphiAsync uses this; its completion carries four String arrays.
        ''' </summary>
        Private Get100MessagesFromDateDelphiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Get100MessagesFromDateAsync uses this; its completion carries one Object array.
        ''' </summary>
        Private Get100MessagesFromDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for GetMinimumRefrenceSentMessagesFromDateAsync.
        ''' </summary>
        Private GetMinimumRefrenceSentMessagesFromDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Get100SentMessagesFromRefrenceAsync uses this.
        ''' </summary>
        Private Get100SentMessagesFromRefrenceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Get100SentMessagesFromDateAsync uses this, apart from the reference-based field above
        ''' it.
        ''' </summary>
        Private Get100SentMessagesFromDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for GetTariffForLineNumberAsync.
        ''' </summary>
        Private GetTariffForLineNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for GetLineNumbersAsync.
        ''' </summary>
        Private GetLineNumbersOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Get_ContactGroup_ListAsync uses this.
        ''' </summary>
        Private Get_ContactGroup_ListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Create_ContactGroupAsync uses this.
        ''' </summary>
        Private Create_ContactGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Add_Contact_ToGroupAsync uses this.
        ''' </summary>
        Private Add_Contact_ToGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for Charge_AccountAsync.
        ''' </summary>
        Private Charge_AccountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is the completion route for GetChargeStatusAsync. Like every field above it, only
        ''' its own Async method writes it.
        ''' </summary>
        Private GetChargeStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is true when a caller has set UseDefaultCredentials, or when the starting address
        ''' was not local. While it is false, moving Url from localhost to a remote address turns
        ''' default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the proxy against the endpoint stored in application settings and then fixes the
        ''' starting credential mode from that address. No request is sent here; the network is
        ''' touched only when an operation is invoked.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs first, so the flag useDefaultCredentialsSetExplicitly
            ' still holds its default of False while the Url assignment below runs through the
            ' shadowed setter.
            MyBase.New
            ' The endpoint comes from the application setting RALVELIN_SMS_WS_PayamKotah_SMSPanel.
            ' This assignment goes through the shadowed Url setter. The test on the next line then
            ' parses the new address.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_PayamKotah_SMSPanel
            ' This test builds a System.Uri from the configured string, so a malformed setting
            ' throws UriFormatException here at the latest and no proxy is returned. For example,
            ' a localhost address on port 8080 takes the first branch, while a localhost address
            ' with no port has Port 80 and takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Default credentials are switched on only when the configured address is a
                ' localhost URL on port 1024 or higher. Any other address leaves the base setting
                ' as it is.
                Me.UseDefaultCredentials = true
                ' This line must follow the one above. Assigning through the shadowed
                ' UseDefaultCredentials setter marks the choice as explicit. Resetting the flag
                ' here lets a later switch to a non-local Url turn default credentials off again.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting address the flag is set to true, so the Url setter
                ' never clears UseDefaultCredentials on later address changes.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' This uses Shadows, not Overrides. Code that holds this object through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference reaches the base Url directly and
        ''' skips the credential handling below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing; all of the credential logic sits on the set side.
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold before credentials are cleared. Worked case: the base
                ' Url is a localhost address on port 8080 and the flag is False; assigning a
                ' remote host gives True, True, True, so default credentials go off. Assigning a
                ' localhost address on port 9000 instead makes the third test False, and the
                ' credentials stay on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly so the explicit flag stays false.
                    ' Going through the shadowed setter would mark the choice as explicit and stop
                    ' later address changes from affecting it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This assignment must come after the check above, which reads the old address
                ' from MyBase.Url. Swapped, the first test would parse the new value, making the
                ' first and third tests contradict each other, so the credentials would never be
                ' cleared.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is also Shadows. Setting UseDefaultCredentials through a base-typed reference does
        ''' not mark the choice as explicit, so a later Url change can still clear it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' The getter reads the base value, which the Url setter may have changed without
                ' touching the flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base is written before the flag is set. No member of this class sets the
                ' flag back to False except the constructor.
                MyBase.UseDefaultCredentials = value
                ' Once this is set, the Url setter no longer touches UseDefaultCredentials for the
                ' life of this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires only for the matching Async call. The synchronous methods never raise
        ''' it.
        ''' </summary>
        Public Event FastSendCompleted As FastSendCompletedEventHandler
        
        ''' <summary>
        ''' This is raised from OnFastSend2OperationCompleted. A handler attached after
        ''' FastSend2Async has started still gets that call's completion, because the handler list
        ''' is read only when the response arrives.
        ''' </summary>
        Public Event FastSend2Completed As FastSend2CompletedEventHandler
        
        ''' <summary>
        ''' This is raised for SendAsync. The response it wraps holds the status string and then the
        ''' Long array of references.
        ''' </summary>
        Public Event SendCompleted As SendCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for SendWithDescriptionAsync, with the same response layout as
        ''' SendCompleted.
        ''' </summary>
        Public Event SendWithDescriptionCompleted As SendWithDescriptionCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for SendAtSpecificTimeAsync.
        ''' </summary>
        Public Event SendAtSpecificTimeCompleted As SendAtSpecificTimeCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for SendAtSpecificTimeWithDescriptionAsync.
        ''' </summary>
        Public Event SendAtSpecificTimeWithDescriptionCompleted As SendAtSpecificTimeWithDescriptionCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for SendAtSpecificTimeWithDateArrayAsync.
        ''' </summary>
        Public Event SendAtSpecificTimeWithDateArrayCompleted As SendAtSpecificTimeWithDateArrayCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for SendToPortAsync. Its wrapped response has two elements, the status
        ''' and then a Long array.
        ''' </summary>
        Public Event SendToPortCompleted As SendToPortCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for SendBinaryAsync.
        ''' </summary>
        Public Event SendBinaryCompleted As SendBinaryCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetStatusAsync. The second response element is an Integer array, not
        ''' a Long array.
        ''' </summary>
        Public Event GetStatusCompleted As GetStatusCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetStatus_BlackListResendAsync, with one Integer after the status
        ''' string.
        ''' </summary>
        Public Event GetStatus_BlackListResendCompleted As GetStatus_BlackListResendCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetSocialStatusAsync.
        ''' </summary>
        Public Event GetSocialStatusCompleted As GetSocialStatusCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetCreditsAsync. The wrapped response holds the status string and one
        ''' Long.
        ''' </summary>
        Public Event GetCreditsCompleted As GetCreditsCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetSocialCreditsAsync.
        ''' </summary>
        Public Event GetSocialCreditsCompleted As GetSocialCreditsCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Get100MessagesFromDateDelphiAsync. Its wrapped response has five
        ''' elements.
        ''' </summary>
        Public Event Get100MessagesFromDateDelphiCompleted As Get100MessagesFromDateDelphiCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Get100MessagesFromDateAsync.
        ''' </summary>
        Public Event Get100MessagesFromDateCompleted As Get100MessagesFromDateCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetMinimumRefrenceSentMessagesFromDateAsync.
        ''' </summary>
        Public Event GetMinimumRefrenceSentMessagesFromDateCompleted As GetMinimumRefrenceSentMessagesFromDateCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Get100SentMessagesFromRefrenceAsync.
        ''' </summary>
        Public Event Get100SentMessagesFromRefrenceCompleted As Get100SentMessagesFromRefrenceCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Get100SentMessagesFromDateAsync.
        ''' </summary>
        Public Event Get100SentMessagesFromDateCompleted As Get100SentMessagesFromDateCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetTariffForLineNumberAsync. Its wrapped response has four elements.
        ''' </summary>
        Public Event GetTariffForLineNumberCompleted As GetTariffForLineNumberCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetLineNumbersAsync. Its wrapped response has five elements.
        ''' </summary>
        Public Event GetLineNumbersCompleted As GetLineNumbersCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Get_ContactGroup_ListAsync.
        ''' </summary>
        Public Event Get_ContactGroup_ListCompleted As Get_ContactGroup_ListCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Create_ContactGroupAsync. Its wrapped response holds only the status
        ''' string.
        ''' </summary>
        Public Event Create_ContactGroupCompleted As Create_ContactGroupCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Add_Contact_ToGroupAsync. Like Create_ContactGroupCompleted, it
        ''' carries a single element.
        ''' </summary>
        Public Event Add_Contact_ToGroupCompleted As Add_Contact_ToGroupCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for Charge_AccountAsync. Its wrapped response has three elements.
        ''' </summary>
        Public Event Charge_AccountCompleted As Charge_AccountCompletedEventHandler
        
        ''' <summary>
        ''' This is raised for GetChargeStatusAsync.
        ''' </summary>
        Public Event GetChargeStatusCompleted As GetChargeStatusCompletedEventHandler
        
        ''' <summary>
        ''' The action "SMSPanelWebService/FastSend" and the wrapped literal style fix the request
        ''' shape. The string passed to Invoke and InvokeAsync must equal this method's name,
        ''' because the proxy finds this attribute and the parameter list by that name. Each request
        ''' and response element is named after its parameter, so renaming a parameter changes the
        ''' XML on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/FastSend", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FastSend(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByRef Refrence As Long) As String
            ' Only the eight ByVal arguments are sent, in the order of the parameter list above;
            ' Refrence is output only. Username and Password travel in the body of every request
            ' as ordinary parameters. Failures surface as exceptions from Invoke: a SOAP fault as
            ' SoapException, a transport error as WebException.
            Dim results() As Object = Me.Invoke("FastSend", New Object() {Username, Password, LineNumber, Mobile, Message, FlashSend, WapPushSend, SendWithBusinessName})
            ' Index 0 of the response holds the return value, and the ByRef outputs follow from
            ' index 1 in declaration order. Reordering the ByRef parameters would shift these
            ' casts.
            Refrence = CType(results(1),Long)
            ' The status string comes from index 0. If that slot holds Nothing, CType passes
            ' Nothing through, so callers comparing the result should allow for a null string.
            ' Refrence is already assigned before this line returns.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This passes Nothing as userState, so the call cannot be told apart from other stateless
        ''' calls when using CancelAsync.
        ''' </summary>
        Public Overloads Sub FastSendAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean)
            ' Because userState is Nothing here, this overload can start several FastSend calls at
            ' once without InvokeAsync rejecting a repeated state. The price is that none of them
            ' can be cancelled on their own.
            Me.FastSendAsync(Username, Password, LineNumber, Mobile, Message, FlashSend, WapPushSend, SendWithBusinessName, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged as UserState in the completion arguments, and CancelAsync
        ''' uses it as the key. A fresh object per call, such as a new Object or a request
        ''' identifier, keeps concurrent calls apart.
        ''' </summary>
        Public Overloads Sub FastSendAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal userState As Object)
            ' The delegate is created lazily and stays attached to this instance for every later
            ' FastSendAsync call.
            If (Me.FastSendOperationCompleted Is Nothing) Then
                ' The check and the assignment are not locked. Two threads making the first call
                ' together may each create a delegate, but both target the same method, so either
                ' one routes the completion the same way.
                Me.FastSendOperationCompleted = AddressOf Me.OnFastSendOperationCompleted
            End If
            ' This returns at once. Reusing a non-null userState that still belongs to a pending
            ' call on this instance makes InvokeAsync throw, so concurrent calls need distinct
            ' states. The completion callback is posted to the synchronization context current at
            ' this call, so in a UI application the event handler runs on the UI thread.
            Me.InvokeAsync("FastSend", New Object() {Username, Password, LineNumber, Mobile, Message, FlashSend, WapPushSend, SendWithBusinessName}, Me.FastSendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This is the callback handed to InvokeAsync. It runs once per FastSendAsync call, whether
        ''' the request succeeded, failed or was cancelled, on the thread that the captured
        ''' synchronization context chooses.
        ''' </summary>
        Private Sub OnFastSendOperationCompleted(ByVal arg As Object)
            ' FastSendCompletedEvent is the backing field that Visual Basic declares for the
            ' FastSendCompleted event. When no handler is attached, the result, including any
            ' error, is dropped without notice.
            If (Not (Me.FastSendCompletedEvent) Is Nothing) Then
                ' The argument comes from InvokeAsync as InvokeCompletedEventArgs. Its Results
                ' array has the same layout as the synchronous call, with the return value first.
                ' On failure or cancellation the exception sits in Error rather than being thrown.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass into the event arguments in that
                ' order. When Error is set or Cancelled is True, Results holds no response values,
                ' so handlers should check those two first.
                RaiseEvent FastSendCompleted(Me, New FastSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same request and response shape as FastSend, under its own action
        ''' "SMSPanelWebService/FastSend2".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/FastSend2", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FastSend2(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByRef Refrence As Long) As String
            ' This sends the same eight values as FastSend. Only the action and method name
            ' differ, so any difference in behaviour lies on the service side.
            Dim results() As Object = Me.Invoke("FastSend2", New Object() {Username, Password, LineNumber, Mobile, Message, FlashSend, WapPushSend, SendWithBusinessName})
            ' With one ByRef output, a successful response array has two elements, and Refrence is
            ' the second.
            Refrence = CType(results(1),Long)
            ' The status string is read last, after the output has been copied to the caller's
            ' variable.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FastSend2Async(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean)
            ' Nothing as userState means concurrent FastSend2 calls started here share the same
            ' null state.
            Me.FastSend2Async(Username, Password, LineNumber, Mobile, Message, FlashSend, WapPushSend, SendWithBusinessName, Nothing)
        End Sub
        
        ''' <summary>
        ''' This follows the FastSendAsync pattern, with its own delegate field and completion
        ''' event.
        ''' </summary>
        Public Overloads Sub FastSend2Async(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobile As String, ByVal Message As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal userState As Object)
            If (Me.FastSend2OperationCompleted Is Nothing) Then
                Me.FastSend2OperationCompleted = AddressOf Me.OnFastSend2OperationCompleted
            End If
            ' The request array must list values in the same order as the FastSend2 parameters,
            ' because the serializer maps them by position.
            Me.InvokeAsync("FastSend2", New Object() {Username, Password, LineNumber, Mobile, Message, FlashSend, WapPushSend, SendWithBusinessName}, Me.FastSend2OperationCompleted, userState)
        End Sub
        
        Private Sub OnFastSend2OperationCompleted(ByVal arg As Object)
            ' With no FastSend2Completed handler attached, the response is discarded, including
            ' any SoapException or WebException it carries.
            If (Not (Me.FastSend2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped Results has FastSend2's two-element layout: the status string, then
                ' the boxed Long reference.
                RaiseEvent FastSend2Completed(Me, New FastSend2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mobiles and Messages go as two separate arrays. This proxy does not compare their
        ''' lengths.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Send", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Send(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByRef Results() As Long) As String
            ' The local is named results1 because the ByRef parameter already uses the name
            ' Results, and Visual Basic names are case-insensitive.
            Dim results1() As Object = Me.Invoke("Send", New Object() {Username, Password, LineNumber, Mobiles, Messages, FlashSend, WapPushSend, SendWithBusinessName})
            ' Results receives the Long array from index 1. These are Long values, the same type
            ' GetStatus takes as MessagesRefrence.
            Results = CType(results1(1),Long())
            ' Results is set before the return, so it already holds the reference array when the
            ' status string reaches the caller. If the service sent no array, CType leaves Results
            ' as Nothing rather than an empty array.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub SendAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean)
            ' This forwards with userState Nothing, so a caller who may need to cancel should use
            ' the overload that takes userState.
            Me.SendAsync(Username, Password, LineNumber, Mobiles, Messages, FlashSend, WapPushSend, SendWithBusinessName, Nothing)
        End Sub
        
        Public Overloads Sub SendAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal userState As Object)
            ' The delegate is created only once per instance, whatever arrays later calls pass in.
            If (Me.SendOperationCompleted Is Nothing) Then
                Me.SendOperationCompleted = AddressOf Me.OnSendOperationCompleted
            End If
            ' The Mobiles and Messages arrays are placed in the request by reference; changing
            ' them before the request is written may change what is sent.
            Me.InvokeAsync("Send", New Object() {Username, Password, LineNumber, Mobiles, Messages, FlashSend, WapPushSend, SendWithBusinessName}, Me.SendOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendOperationCompleted(ByVal arg As Object)
            ' The explicit null test avoids the cast and the event-args allocation when no handler
            ' is attached.
            If (Not (Me.SendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the Long array from the second slot of the wrapped Results, the
                ' same layout Send returns synchronously.
                RaiseEvent SendCompleted(Me, New SendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is Send plus Description, which is sent after SendWithBusinessName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/SendWithDescription", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendWithDescription(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal Description As String, ByRef Results() As Long) As String
            ' Nine values are sent, with Description last. It must stay last here to match the
            ' order of the parameter list.
            Dim results1() As Object = Me.Invoke("SendWithDescription", New Object() {Username, Password, LineNumber, Mobiles, Messages, FlashSend, WapPushSend, SendWithBusinessName, Description})
            ' The response layout matches Send: two elements, status then references.
            Results = CType(results1(1),Long())
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub SendWithDescriptionAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal Description As String)
            ' Description stays before the Nothing userState so the call binds to the ten-argument
            ' overload.
            Me.SendWithDescriptionAsync(Username, Password, LineNumber, Mobiles, Messages, FlashSend, WapPushSend, SendWithBusinessName, Description, Nothing)
        End Sub
        
        Public Overloads Sub SendWithDescriptionAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal Description As String, ByVal userState As Object)
            ' This is lazily bound, exactly like SendAsync, but on a separate field.
            If (Me.SendWithDescriptionOperationCompleted Is Nothing) Then
                Me.SendWithDescriptionOperationCompleted = AddressOf Me.OnSendWithDescriptionOperationCompleted
            End If
            ' The same nine-value array as the synchronous method is built here. Both must change
            ' together if a parameter is added.
            Me.InvokeAsync("SendWithDescription", New Object() {Username, Password, LineNumber, Mobiles, Messages, FlashSend, WapPushSend, SendWithBusinessName, Description}, Me.SendWithDescriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendWithDescriptionOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when SendWithDescriptionCompleted has no handler.
            If (Not (Me.SendWithDescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped Results follow the synchronous layout: status, then the Long array.
                RaiseEvent SendWithDescriptionCompleted(Me, New SendWithDescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendDate is written as an xs:dateTime. The Kind of the Date decides whether a UTC marker
        ''' or a local offset goes with it. An Unspecified value is sent with no offset, which
        ''' leaves the time zone to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/SendAtSpecificTime", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendAtSpecificTime(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate As Date, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByRef Results() As Long) As String
            ' SendDate is sent between Messages and FlashSend. This array must keep the same order
            ' as the parameter list.
            Dim results1() As Object = Me.Invoke("SendAtSpecificTime", New Object() {Username, Password, LineNumber, Mobiles, Messages, SendDate, FlashSend, WapPushSend, SendWithBusinessName})
            ' Even for a scheduled send, the second response slot is the Long reference array, as
            ' with an immediate Send.
            Results = CType(results1(1),Long())
            ' The status string is returned once the references are in place.
            Return CType(results1(0),String)
        End Function
        
        ''' <summary>
        ''' SendDate is a Date value, so it cannot be Nothing; passing Nothing gives Date.MinValue,
        ''' and that is what gets sent.
        ''' </summary>
        Public Overloads Sub SendAtSpecificTimeAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate As Date, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean)
            Me.SendAtSpecificTimeAsync(Username, Password, LineNumber, Mobiles, Messages, SendDate, FlashSend, WapPushSend, SendWithBusinessName, Nothing)
        End Sub
        
        ''' <summary>
        ''' This starts the scheduled send without blocking and binds its completion delegate on
        ''' first use.
        ''' </summary>
        Public Overloads Sub SendAtSpecificTimeAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate As Date, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal userState As Object)
            If (Me.SendAtSpecificTimeOperationCompleted Is Nothing) Then
                Me.SendAtSpecificTimeOperationCompleted = AddressOf Me.OnSendAtSpecificTimeOperationCompleted
            End If
            ' SendDate keeps the sixth position here, as in the synchronous request.
            Me.InvokeAsync("SendAtSpecificTime", New Object() {Username, Password, LineNumber, Mobiles, Messages, SendDate, FlashSend, WapPushSend, SendWithBusinessName}, Me.SendAtSpecificTimeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendAtSpecificTimeOperationCompleted(ByVal arg As Object)
            ' The handler check avoids building the event args when nothing listens.
            If (Not (Me.SendAtSpecificTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the two-element response, status and references.
                RaiseEvent SendAtSpecificTimeCompleted(Me, New SendAtSpecificTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This combines SendAtSpecificTime and SendWithDescription; Description is sent last,
        ''' after the three flags.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/SendAtSpecificTimeWithDescription", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendAtSpecificTimeWithDescription(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate As Date, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal Description As String, ByRef Results() As Long) As String
            ' Ten values are sent, ending with Description after the three Boolean flags.
            Dim results1() As Object = Me.Invoke("SendAtSpecificTimeWithDescription", New Object() {Username, Password, LineNumber, Mobiles, Messages, SendDate, FlashSend, WapPushSend, SendWithBusinessName, Description})
            ' The second response slot is the Long reference array, as in the other send variants.
            Results = CType(results1(1),Long())
            ' The status string is returned after Results is filled.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub SendAtSpecificTimeWithDescriptionAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate As Date, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal Description As String)
            ' This forwards with Nothing as userState, so the call cannot be cancelled on its own.
            Me.SendAtSpecificTimeWithDescriptionAsync(Username, Password, LineNumber, Mobiles, Messages, SendDate, FlashSend, WapPushSend, SendWithBusinessName, Description, Nothing)
        End Sub
        
        ''' <summary>
        ''' It mirrors the synchronous parameter order exactly; the forwarding overload depends on
        ''' that order too.
        ''' </summary>
        Public Overloads Sub SendAtSpecificTimeWithDescriptionAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate As Date, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal Description As String, ByVal userState As Object)
            If (Me.SendAtSpecificTimeWithDescriptionOperationCompleted Is Nothing) Then
                Me.SendAtSpecificTimeWithDescriptionOperationCompleted = AddressOf Me.OnSendAtSpecificTimeWithDescriptionOperationCompleted
            End If
            ' Description is last in the request array, matching the synchronous call.
            Me.InvokeAsync("SendAtSpecificTimeWithDescription", New Object() {Username, Password, LineNumber, Mobiles, Messages, SendDate, FlashSend, WapPushSend, SendWithBusinessName, Description}, Me.SendAtSpecificTimeWithDescriptionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendAtSpecificTimeWithDescriptionOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no SendAtSpecificTimeWithDescriptionCompleted handler is
            ' attached.
            If (Not (Me.SendAtSpecificTimeWithDescriptionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results layout matches the synchronous two-element response.
                RaiseEvent SendAtSpecificTimeWithDescriptionCompleted(Me, New SendAtSpecificTimeWithDescriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendDate and description are arrays sent before the three flags. The request element for
        ''' description is lower-case because it is named after this parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/SendAtSpecificTimeWithDateArray", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendAtSpecificTimeWithDateArray(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate() As Date, ByVal description() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByRef Results() As Long) As String
            ' Ten values go out. SendDate and description sit between Messages and the flags, and
            ' neither array is checked against Mobiles here. For example, three mobiles with two
            ' dates are sent as they are.
            Dim results1() As Object = Me.Invoke("SendAtSpecificTimeWithDateArray", New Object() {Username, Password, LineNumber, Mobiles, Messages, SendDate, description, FlashSend, WapPushSend, SendWithBusinessName})
            ' The Long reference array comes back in the second slot, as for the other sends.
            Results = CType(results1(1),Long())
            ' The status string is returned after Results is assigned.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub SendAtSpecificTimeWithDateArrayAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate() As Date, ByVal description() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean)
            ' The forwarder passes the two arrays through untouched, with a Nothing userState.
            Me.SendAtSpecificTimeWithDateArrayAsync(Username, Password, LineNumber, Mobiles, Messages, SendDate, description, FlashSend, WapPushSend, SendWithBusinessName, Nothing)
        End Sub
        
        ''' <summary>
        ''' It uses the same parameter order as the synchronous method, with userState appended.
        ''' </summary>
        Public Overloads Sub SendAtSpecificTimeWithDateArrayAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SendDate() As Date, ByVal description() As String, ByVal FlashSend As Boolean, ByVal WapPushSend As Boolean, ByVal SendWithBusinessName As Boolean, ByVal userState As Object)
            If (Me.SendAtSpecificTimeWithDateArrayOperationCompleted Is Nothing) Then
                Me.SendAtSpecificTimeWithDateArrayOperationCompleted = AddressOf Me.OnSendAtSpecificTimeWithDateArrayOperationCompleted
            End If
            ' The request array order must match the synchronous call position for position.
            Me.InvokeAsync("SendAtSpecificTimeWithDateArray", New Object() {Username, Password, LineNumber, Mobiles, Messages, SendDate, description, FlashSend, WapPushSend, SendWithBusinessName}, Me.SendAtSpecificTimeWithDateArrayOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendAtSpecificTimeWithDateArrayOperationCompleted(ByVal arg As Object)
            ' The completion is silent when nobody has subscribed.
            If (Not (Me.SendAtSpecificTimeWithDateArrayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args carry the status string and the Long reference array.
                RaiseEvent SendAtSpecificTimeWithDateArrayCompleted(Me, New SendAtSpecificTimeWithDateArrayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SourcePorts and DestinationPorts are Integer arrays sent after Messages. This operation
        ''' takes no flash, WAP push or business-name flags.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/SendToPort", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendToPort(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SourcePorts() As Integer, ByVal DestinationPorts() As Integer, ByRef Results() As Long) As String
            ' Seven values are sent. The two port arrays follow Messages, and nothing here checks
            ' that their lengths match Mobiles.
            Dim results1() As Object = Me.Invoke("SendToPort", New Object() {Username, Password, LineNumber, Mobiles, Messages, SourcePorts, DestinationPorts})
            ' Port sends return references in the same Long-array form as the text sends.
            Results = CType(results1(1),Long())
            ' The status string is returned after the references are copied out.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub SendToPortAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SourcePorts() As Integer, ByVal DestinationPorts() As Integer)
            ' Nothing is passed as userState, which makes this call indistinguishable from other
            ' stateless calls.
            Me.SendToPortAsync(Username, Password, LineNumber, Mobiles, Messages, SourcePorts, DestinationPorts, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two port arrays are passed on without copying or validation.
        ''' </summary>
        Public Overloads Sub SendToPortAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages() As String, ByVal SourcePorts() As Integer, ByVal DestinationPorts() As Integer, ByVal userState As Object)
            If (Me.SendToPortOperationCompleted Is Nothing) Then
                Me.SendToPortOperationCompleted = AddressOf Me.OnSendToPortOperationCompleted
            End If
            ' The request array order is Mobiles, Messages, SourcePorts, DestinationPorts, the
            ' same as the synchronous method.
            Me.InvokeAsync("SendToPort", New Object() {Username, Password, LineNumber, Mobiles, Messages, SourcePorts, DestinationPorts}, Me.SendToPortOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendToPortOperationCompleted(ByVal arg As Object)
            ' The null test skips building the event args when no handler is attached.
            If (Not (Me.SendToPortCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the two-element response: status, then references.
                RaiseEvent SendToPortCompleted(Me, New SendToPortCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Messages is a jagged array holding one Byte array per message. Each inner array is
        ''' written as base64 text, which grows the payload by a third: 300 bytes become 400
        ''' characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/SendBinary", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBinary(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages()() As Byte, ByVal SourcePorts() As Integer, ByVal DestinationPorts() As Integer, ByRef Results() As Long) As String
            ' The jagged Messages array goes in unchanged; its base64 encoding happens during
            ' serialization, not here.
            Dim results1() As Object = Me.Invoke("SendBinary", New Object() {Username, Password, LineNumber, Mobiles, Messages, SourcePorts, DestinationPorts})
            ' Binary sends also return a Long reference array in the second slot.
            Results = CType(results1(1),Long())
            ' The status string is returned last.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub SendBinaryAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages()() As Byte, ByVal SourcePorts() As Integer, ByVal DestinationPorts() As Integer)
            ' This forwards to the userState overload with Nothing.
            Me.SendBinaryAsync(Username, Password, LineNumber, Mobiles, Messages, SourcePorts, DestinationPorts, Nothing)
        End Sub
        
        ''' <summary>
        ''' Byte payloads are not copied, so changing an inner array before the request is written
        ''' may change what is sent.
        ''' </summary>
        Public Overloads Sub SendBinaryAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Mobiles() As String, ByVal Messages()() As Byte, ByVal SourcePorts() As Integer, ByVal DestinationPorts() As Integer, ByVal userState As Object)
            If (Me.SendBinaryOperationCompleted Is Nothing) Then
                Me.SendBinaryOperationCompleted = AddressOf Me.OnSendBinaryOperationCompleted
            End If
            ' The seven values are in the same order as SendBinary.
            Me.InvokeAsync("SendBinary", New Object() {Username, Password, LineNumber, Mobiles, Messages, SourcePorts, DestinationPorts}, Me.SendBinaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendBinaryOperationCompleted(ByVal arg As Object)
            ' The completion is dropped unless SendBinaryCompleted has a handler.
            If (Not (Me.SendBinaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the status string and the Long reference array.
                RaiseEvent SendBinaryCompleted(Me, New SendBinaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes a Long array of references and returns an Integer array in Results. The proxy
        ''' passes the codes through without reading them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetStatus", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatus(ByVal Username As String, ByVal Password As String, ByVal MessagesRefrence() As Long, ByRef Results() As Integer) As String
            ' Three values are sent. MessagesRefrence takes Long references such as those in
            ' Send's Results array.
            Dim results1() As Object = Me.Invoke("GetStatus", New Object() {Username, Password, MessagesRefrence})
            ' The statuses come back as an Integer array in the second slot. Casting it to Long()
            ' would fail with InvalidCastException.
            Results = CType(results1(1),Integer())
            ' The status string in slot 0 is separate from the per-message codes in Results.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub GetStatusAsync(ByVal Username As String, ByVal Password As String, ByVal MessagesRefrence() As Long)
            ' This forwards with a Nothing userState.
            Me.GetStatusAsync(Username, Password, MessagesRefrence, Nothing)
        End Sub
        
        ''' <summary>
        ''' It queries statuses without blocking and binds its delegate once per instance.
        ''' </summary>
        Public Overloads Sub GetStatusAsync(ByVal Username As String, ByVal Password As String, ByVal MessagesRefrence() As Long, ByVal userState As Object)
            If (Me.GetStatusOperationCompleted Is Nothing) Then
                Me.GetStatusOperationCompleted = AddressOf Me.OnGetStatusOperationCompleted
            End If
            ' The request holds just the credentials and the reference array.
            Me.InvokeAsync("GetStatus", New Object() {Username, Password, MessagesRefrence}, Me.GetStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatusOperationCompleted(ByVal arg As Object)
            ' The result is dropped when nobody has subscribed to GetStatusCompleted.
            If (Not (Me.GetStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped Results holds the status string and then the Integer array.
                RaiseEvent GetStatusCompleted(Me, New GetStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keep the name Staus as it stands. The output element read from the response is named
        ''' after this parameter, so renaming it changes the element the serializer looks for.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetStatus_BlackListResend", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStatus_BlackListResend(ByVal Username As String, ByVal Password As String, ByVal MessageRefrence As Long, ByRef Staus As Integer) As String
            ' Three values are sent, ending with one Long reference, not an array.
            Dim results() As Object = Me.Invoke("GetStatus_BlackListResend", New Object() {Username, Password, MessageRefrence})
            ' Slot 1 holds a single Integer, unlike GetStatus, which returns an array.
            Staus = CType(results(1),Integer)
            ' The status string is returned after Staus is set.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetStatus_BlackListResendAsync(ByVal Username As String, ByVal Password As String, ByVal MessageRefrence As Long)
            ' This forwards with userState Nothing.
            Me.GetStatus_BlackListResendAsync(Username, Password, MessageRefrence, Nothing)
        End Sub
        
        ''' <summary>
        ''' It follows the same lazy delegate pattern as the other Async methods.
        ''' </summary>
        Public Overloads Sub GetStatus_BlackListResendAsync(ByVal Username As String, ByVal Password As String, ByVal MessageRefrence As Long, ByVal userState As Object)
            If (Me.GetStatus_BlackListResendOperationCompleted Is Nothing) Then
                Me.GetStatus_BlackListResendOperationCompleted = AddressOf Me.OnGetStatus_BlackListResendOperationCompleted
            End If
            ' The request array holds the credentials and the single reference.
            Me.InvokeAsync("GetStatus_BlackListResend", New Object() {Username, Password, MessageRefrence}, Me.GetStatus_BlackListResendOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStatus_BlackListResendOperationCompleted(ByVal arg As Object)
            ' The null test avoids allocating the event args when no handler is attached.
            If (Not (Me.GetStatus_BlackListResendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped Results is two elements long: status, then the Integer code.
                RaiseEvent GetStatus_BlackListResendCompleted(Me, New GetStatus_BlackListResendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same shape as GetStatus, under the action GetSocialStatus.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetSocialStatus", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSocialStatus(ByVal Username As String, ByVal Password As String, ByVal MessagesRefrence() As Long, ByRef Results() As Integer) As String
            ' It has the same three-value request as GetStatus under a different action.
            Dim results1() As Object = Me.Invoke("GetSocialStatus", New Object() {Username, Password, MessagesRefrence})
            ' Social statuses also come back as an Integer array in slot 1.
            Results = CType(results1(1),Integer())
            ' The status string from slot 0 is returned.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub GetSocialStatusAsync(ByVal Username As String, ByVal Password As String, ByVal MessagesRefrence() As Long)
            ' This forwards with a Nothing userState.
            Me.GetSocialStatusAsync(Username, Password, MessagesRefrence, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the social-status completion delegate on first use.
        ''' </summary>
        Public Overloads Sub GetSocialStatusAsync(ByVal Username As String, ByVal Password As String, ByVal MessagesRefrence() As Long, ByVal userState As Object)
            If (Me.GetSocialStatusOperationCompleted Is Nothing) Then
                Me.GetSocialStatusOperationCompleted = AddressOf Me.OnGetSocialStatusOperationCompleted
            End If
            ' The request is the credentials followed by the Long reference array.
            Me.InvokeAsync("GetSocialStatus", New Object() {Username, Password, MessagesRefrence}, Me.GetSocialStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSocialStatusOperationCompleted(ByVal arg As Object)
            ' The completion is silent without a handler.
            If (Not (Me.GetSocialStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the two-element response, the same layout as GetStatusCompleted.
                RaiseEvent GetSocialStatusCompleted(Me, New GetSocialStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only Username and Password are sent. The Long at index 1 goes to Results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetCredits", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredits(ByVal Username As String, ByVal Password As String, ByRef Results As Long) As String
            ' Only the two credential strings are sent, so the response depends on the account
            ' alone.
            Dim results1() As Object = Me.Invoke("GetCredits", New Object() {Username, Password})
            ' The balance arrives as a Long; the proxy applies no unit or scaling.
            Results = CType(results1(1),Long)
            ' The status string is returned after the balance is copied out.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub GetCreditsAsync(ByVal Username As String, ByVal Password As String)
            ' This forwards with userState Nothing.
            Me.GetCreditsAsync(Username, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds its delegate once and reuses it for later balance queries.
        ''' </summary>
        Public Overloads Sub GetCreditsAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.GetCreditsOperationCompleted Is Nothing) Then
                Me.GetCreditsOperationCompleted = AddressOf Me.OnGetCreditsOperationCompleted
            End If
            ' The request array holds just Username and Password.
            Me.InvokeAsync("GetCredits", New Object() {Username, Password}, Me.GetCreditsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditsOperationCompleted(ByVal arg As Object)
            ' The result is dropped when GetCreditsCompleted has no handler.
            If (Not (Me.GetCreditsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the status string and the Long balance.
                RaiseEvent GetCreditsCompleted(Me, New GetCreditsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This has the same shape as GetCredits, under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetSocialCredits", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSocialCredits(ByVal Username As String, ByVal Password As String, ByRef Results As Long) As String
            ' The request holds the credentials only, as for GetCredits.
            Dim results1() As Object = Me.Invoke("GetSocialCredits", New Object() {Username, Password})
            ' Slot 1 is a Long, read the same way as in GetCredits.
            Results = CType(results1(1),Long)
            ' The status string is returned last.
            Return CType(results1(0),String)
        End Function
        
        Public Overloads Sub GetSocialCreditsAsync(ByVal Username As String, ByVal Password As String)
            ' This forwards with a Nothing userState.
            Me.GetSocialCreditsAsync(Username, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the social-credit delegate on first use.
        ''' </summary>
        Public Overloads Sub GetSocialCreditsAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.GetSocialCreditsOperationCompleted Is Nothing) Then
                Me.GetSocialCreditsOperationCompleted = AddressOf Me.OnGetSocialCreditsOperationCompleted
            End If
            ' It has the same two-value request as the synchronous call.
            Me.InvokeAsync("GetSocialCredits", New Object() {Username, Password}, Me.GetSocialCreditsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSocialCreditsOperationCompleted(ByVal arg As Object)
            ' The null test skips the event args when nothing listens.
            If (Not (Me.GetSocialCreditsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the two-element response.
                RaiseEvent GetSocialCreditsCompleted(Me, New GetSocialCreditsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Date is bracketed because it is a Visual Basic keyword; the request element is still
        ''' named "Date". Four String arrays come back at indexes 1 to 4, in the order sendNumber,
        ''' Lines, MessagesArray, dateArray. Dates arrive as strings and are not parsed here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Get100MessagesFromDateDelphi", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get100MessagesFromDateDelphi(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByRef sendNumber() As String, ByRef Lines() As String, ByRef MessagesArray() As String, ByRef dateArray() As String) As String
            ' Four values are sent, with the Date as the last request element.
            Dim results() As Object = Me.Invoke("Get100MessagesFromDateDelphi", New Object() {Username, Password, LineNumber, [Date]})
            ' Slot 1 fills sendNumber. The four outputs are assigned in slot order 1 to 4, so
            ' reordering the ByRef parameters would scramble them.
            sendNumber = CType(results(1),String())
            ' Slot 2 fills Lines.
            Lines = CType(results(2),String())
            ' Slot 3 fills MessagesArray.
            MessagesArray = CType(results(3),String())
            ' Slot 4 fills dateArray, still as strings, so the caller must parse any dates.
            dateArray = CType(results(4),String())
            ' The status string is returned after all four arrays are assigned.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get100MessagesFromDateDelphiAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date)
            ' [Date] is a value type, so it cannot be Nothing; the forwarder passes it on as
            ' given.
            Me.Get100MessagesFromDateDelphiAsync(Username, Password, LineNumber, [Date], Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the delegate for this four-array query on first use.
        ''' </summary>
        Public Overloads Sub Get100MessagesFromDateDelphiAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByVal userState As Object)
            If (Me.Get100MessagesFromDateDelphiOperationCompleted Is Nothing) Then
                Me.Get100MessagesFromDateDelphiOperationCompleted = AddressOf Me.OnGet100MessagesFromDateDelphiOperationCompleted
            End If
            ' The request array matches the synchronous call: credentials, line, then the date.
            Me.InvokeAsync("Get100MessagesFromDateDelphi", New Object() {Username, Password, LineNumber, [Date]}, Me.Get100MessagesFromDateDelphiOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet100MessagesFromDateDelphiOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.Get100MessagesFromDateDelphiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the five-element response: status first, then the four arrays.
                RaiseEvent Get100MessagesFromDateDelphiCompleted(Me, New Get100MessagesFromDateDelphiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Messages is an Object array. Each element's concrete type comes from the xsi:type in the
        ''' response, so it can only be one of the XmlInclude types on this class. Callers need to
        ''' check the type before casting.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Get100MessagesFromDate", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get100MessagesFromDate(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByRef Messages() As Object) As String
            ' The request is credentials, LineNumber and the Date, the same four values as the
            ' Delphi variant.
            Dim results() As Object = Me.Invoke("Get100MessagesFromDate", New Object() {Username, Password, LineNumber, [Date]})
            ' Slot 1 is cast to Object(); an element whose xsi:type is not listed in XmlInclude
            ' makes deserialization throw before this line is reached.
            Messages = CType(results(1),Object())
            ' The status string comes from slot 0.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get100MessagesFromDateAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date)
            ' This forwards with userState Nothing.
            Me.Get100MessagesFromDateAsync(Username, Password, LineNumber, [Date], Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the delegate once per instance.
        ''' </summary>
        Public Overloads Sub Get100MessagesFromDateAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByVal userState As Object)
            If (Me.Get100MessagesFromDateOperationCompleted Is Nothing) Then
                Me.Get100MessagesFromDateOperationCompleted = AddressOf Me.OnGet100MessagesFromDateOperationCompleted
            End If
            ' The four-value request matches the synchronous method.
            Me.InvokeAsync("Get100MessagesFromDate", New Object() {Username, Password, LineNumber, [Date]}, Me.Get100MessagesFromDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet100MessagesFromDateOperationCompleted(ByVal arg As Object)
            ' The null test avoids building the event args when nothing listens.
            If (Not (Me.Get100MessagesFromDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the status string and the Object array.
                RaiseEvent Get100MessagesFromDateCompleted(Me, New Get100MessagesFromDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This returns one Long at index 1, the same type Get100SentMessagesFromRefrence takes as
        ''' Refrence.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetMinimumRefrenceSentMessagesFromDate", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinimumRefrenceSentMessagesFromDate(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByRef Refrence As Long) As String
            ' Four values are sent: credentials, line and the Date.
            Dim results() As Object = Me.Invoke("GetMinimumRefrenceSentMessagesFromDate", New Object() {Username, Password, LineNumber, [Date]})
            ' Slot 1 is one Long, ready to pass as Refrence to Get100SentMessagesFromRefrence.
            Refrence = CType(results(1),Long)
            ' The status string is returned after Refrence is set.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMinimumRefrenceSentMessagesFromDateAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date)
            ' This forwards with a Nothing userState.
            Me.GetMinimumRefrenceSentMessagesFromDateAsync(Username, Password, LineNumber, [Date], Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds its delegate on first use.
        ''' </summary>
        Public Overloads Sub GetMinimumRefrenceSentMessagesFromDateAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByVal userState As Object)
            If (Me.GetMinimumRefrenceSentMessagesFromDateOperationCompleted Is Nothing) Then
                Me.GetMinimumRefrenceSentMessagesFromDateOperationCompleted = AddressOf Me.OnGetMinimumRefrenceSentMessagesFromDateOperationCompleted
            End If
            ' The request array matches the synchronous call.
            Me.InvokeAsync("GetMinimumRefrenceSentMessagesFromDate", New Object() {Username, Password, LineNumber, [Date]}, Me.GetMinimumRefrenceSentMessagesFromDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMinimumRefrenceSentMessagesFromDateOperationCompleted(ByVal arg As Object)
            ' The completion is silent without a handler.
            If (Not (Me.GetMinimumRefrenceSentMessagesFromDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the status string and the Long reference.
                RaiseEvent GetMinimumRefrenceSentMessagesFromDateCompleted(Me, New GetMinimumRefrenceSentMessagesFromDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Elements of Messages are typed Object for the same reason as in Get100MessagesFromDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Get100SentMessagesFromRefrence", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get100SentMessagesFromRefrence(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Refrence As Long, ByRef Messages() As Object) As String
            ' Four values are sent, with Refrence as a Long where the date-based variants send a
            ' Date.
            Dim results() As Object = Me.Invoke("Get100SentMessagesFromRefrence", New Object() {Username, Password, LineNumber, Refrence})
            ' Slot 1 is an Object array whose elements have the types named by the response.
            Messages = CType(results(1),Object())
            ' The status string is returned last.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get100SentMessagesFromRefrenceAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Refrence As Long)
            ' This forwards with userState Nothing.
            Me.Get100SentMessagesFromRefrenceAsync(Username, Password, LineNumber, Refrence, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the delegate once per instance.
        ''' </summary>
        Public Overloads Sub Get100SentMessagesFromRefrenceAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal Refrence As Long, ByVal userState As Object)
            If (Me.Get100SentMessagesFromRefrenceOperationCompleted Is Nothing) Then
                Me.Get100SentMessagesFromRefrenceOperationCompleted = AddressOf Me.OnGet100SentMessagesFromRefrenceOperationCompleted
            End If
            ' The request array order matches the synchronous method.
            Me.InvokeAsync("Get100SentMessagesFromRefrence", New Object() {Username, Password, LineNumber, Refrence}, Me.Get100SentMessagesFromRefrenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet100SentMessagesFromRefrenceOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.Get100SentMessagesFromRefrenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the status string and the Object array.
                RaiseEvent Get100SentMessagesFromRefrenceCompleted(Me, New Get100SentMessagesFromRefrenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This takes a Date where Get100SentMessagesFromRefrence takes a Long Refrence, and
        ''' returns the same kind of Object array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Get100SentMessagesFromDate", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get100SentMessagesFromDate(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByRef Messages() As Object) As String
            ' Four values are sent, ending with the Date.
            Dim results() As Object = Me.Invoke("Get100SentMessagesFromDate", New Object() {Username, Password, LineNumber, [Date]})
            ' Slot 1 is an Object array; callers test each element's type before casting.
            Messages = CType(results(1),Object())
            ' The status string is returned after Messages is assigned.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get100SentMessagesFromDateAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date)
            ' This forwards with a Nothing userState.
            Me.Get100SentMessagesFromDateAsync(Username, Password, LineNumber, [Date], Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the delegate on first use.
        ''' </summary>
        Public Overloads Sub Get100SentMessagesFromDateAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal [Date] As Date, ByVal userState As Object)
            If (Me.Get100SentMessagesFromDateOperationCompleted Is Nothing) Then
                Me.Get100SentMessagesFromDateOperationCompleted = AddressOf Me.OnGet100SentMessagesFromDateOperationCompleted
            End If
            ' The request array matches the synchronous call.
            Me.InvokeAsync("Get100SentMessagesFromDate", New Object() {Username, Password, LineNumber, [Date]}, Me.Get100SentMessagesFromDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet100SentMessagesFromDateOperationCompleted(ByVal arg As Object)
            ' The null test skips the event args when nothing listens.
            If (Not (Me.Get100SentMessagesFromDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the two-element response.
                RaiseEvent Get100SentMessagesFromDateCompleted(Me, New Get100SentMessagesFromDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three Integer outputs come back at indexes 1 to 3, in the order TariffEn, TariffFa,
        ''' TariffReceive. Swapping these ByRef parameters would swap the values silently, because
        ''' all three share a type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetTariffForLineNumber", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTariffForLineNumber(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByRef TariffEn As Integer, ByRef TariffFa As Integer, ByRef TariffReceive As Integer) As String
            ' Three values are sent, and a successful response has four elements.
            Dim results() As Object = Me.Invoke("GetTariffForLineNumber", New Object() {Username, Password, LineNumber})
            ' Slot 1 fills TariffEn.
            TariffEn = CType(results(1),Integer)
            ' Slot 2 fills TariffFa.
            TariffFa = CType(results(2),Integer)
            ' Slot 3 fills TariffReceive.
            TariffReceive = CType(results(3),Integer)
            ' The status string in slot 0 is returned after the three tariffs.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetTariffForLineNumberAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String)
            ' This forwards with userState Nothing.
            Me.GetTariffForLineNumberAsync(Username, Password, LineNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds its delegate on first use.
        ''' </summary>
        Public Overloads Sub GetTariffForLineNumberAsync(ByVal Username As String, ByVal Password As String, ByVal LineNumber As String, ByVal userState As Object)
            If (Me.GetTariffForLineNumberOperationCompleted Is Nothing) Then
                Me.GetTariffForLineNumberOperationCompleted = AddressOf Me.OnGetTariffForLineNumberOperationCompleted
            End If
            ' The request holds the credentials and the line number.
            Me.InvokeAsync("GetTariffForLineNumber", New Object() {Username, Password, LineNumber}, Me.GetTariffForLineNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTariffForLineNumberOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.GetTariffForLineNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap all four response elements in slot order.
                RaiseEvent GetTariffForLineNumberCompleted(Me, New GetTariffForLineNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four arrays come back at indexes 1 to 4: LineNumbers, then the three tariff arrays. The
        ''' proxy does not check that they have matching lengths.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetLineNumbers", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLineNumbers(ByVal Username As String, ByVal Password As String, ByRef LineNumbers() As String, ByRef TariffEn() As Integer, ByRef TariffFa() As Integer, ByRef TariffReceive() As Integer) As String
            ' Only the credentials are sent; a successful response has five elements.
            Dim results() As Object = Me.Invoke("GetLineNumbers", New Object() {Username, Password})
            ' Slot 1 fills LineNumbers.
            LineNumbers = CType(results(1),String())
            ' Slot 2 fills TariffEn. The three tariff arrays share the type Integer(), so swapping
            ' their slots would not raise an error.
            TariffEn = CType(results(2),Integer())
            ' Slot 3 fills TariffFa.
            TariffFa = CType(results(3),Integer())
            ' Slot 4 fills TariffReceive.
            TariffReceive = CType(results(4),Integer())
            ' The status string is returned after all four arrays.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetLineNumbersAsync(ByVal Username As String, ByVal Password As String)
            ' This forwards with a Nothing userState.
            Me.GetLineNumbersAsync(Username, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the delegate once per instance.
        ''' </summary>
        Public Overloads Sub GetLineNumbersAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.GetLineNumbersOperationCompleted Is Nothing) Then
                Me.GetLineNumbersOperationCompleted = AddressOf Me.OnGetLineNumbersOperationCompleted
            End If
            ' The request array holds only Username and Password.
            Me.InvokeAsync("GetLineNumbers", New Object() {Username, Password}, Me.GetLineNumbersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLineNumbersOperationCompleted(ByVal arg As Object)
            ' The completion is silent without a handler.
            If (Not (Me.GetLineNumbersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the five-element response in slot order.
                RaiseEvent GetLineNumbersCompleted(Me, New GetLineNumbersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GroupList is an Object array. ContactGroup is listed in XmlInclude so its elements can
        ''' be read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Get_ContactGroup_List", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_ContactGroup_List(ByVal Username As String, ByVal Password As String, ByRef GroupList() As Object) As String
            ' Only the credentials are sent.
            Dim results() As Object = Me.Invoke("Get_ContactGroup_List", New Object() {Username, Password})
            ' Slot 1 is an Object array whose elements are expected to be ContactGroup, though
            ' callers should still check the type before casting.
            GroupList = CType(results(1),Object())
            ' The status string is returned last.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Get_ContactGroup_ListAsync(ByVal Username As String, ByVal Password As String)
            ' This forwards with userState Nothing.
            Me.Get_ContactGroup_ListAsync(Username, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds its delegate on first use.
        ''' </summary>
        Public Overloads Sub Get_ContactGroup_ListAsync(ByVal Username As String, ByVal Password As String, ByVal userState As Object)
            If (Me.Get_ContactGroup_ListOperationCompleted Is Nothing) Then
                Me.Get_ContactGroup_ListOperationCompleted = AddressOf Me.OnGet_ContactGroup_ListOperationCompleted
            End If
            ' The request array holds just the credentials.
            Me.InvokeAsync("Get_ContactGroup_List", New Object() {Username, Password}, Me.Get_ContactGroup_ListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_ContactGroup_ListOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.Get_ContactGroup_ListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the status string and the group array.
                RaiseEvent Get_ContactGroup_ListCompleted(Me, New Get_ContactGroup_ListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the status string at index 0 comes back; this call returns no group ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Create_ContactGroup", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Create_ContactGroup(ByVal Username As String, ByVal Password As String, ByVal Name As String, ByVal LineNumber As String, ByVal WelcomeMessage As String, ByVal Description As String) As String
            ' Six values are sent, in the order of the parameter list. The new group's identifier
            ' is not returned, so a caller who needs it must look it up with
            ' Get_ContactGroup_List.
            Dim results() As Object = Me.Invoke("Create_ContactGroup", New Object() {Username, Password, Name, LineNumber, WelcomeMessage, Description})
            ' The status string from slot 0 is the only output.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Create_ContactGroupAsync(ByVal Username As String, ByVal Password As String, ByVal Name As String, ByVal LineNumber As String, ByVal WelcomeMessage As String, ByVal Description As String)
            ' This forwards with a Nothing userState.
            Me.Create_ContactGroupAsync(Username, Password, Name, LineNumber, WelcomeMessage, Description, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds the delegate once per instance.
        ''' </summary>
        Public Overloads Sub Create_ContactGroupAsync(ByVal Username As String, ByVal Password As String, ByVal Name As String, ByVal LineNumber As String, ByVal WelcomeMessage As String, ByVal Description As String, ByVal userState As Object)
            If (Me.Create_ContactGroupOperationCompleted Is Nothing) Then
                Me.Create_ContactGroupOperationCompleted = AddressOf Me.OnCreate_ContactGroupOperationCompleted
            End If
            ' The six-value request matches the synchronous call.
            Me.InvokeAsync("Create_ContactGroup", New Object() {Username, Password, Name, LineNumber, WelcomeMessage, Description}, Me.Create_ContactGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreate_ContactGroupOperationCompleted(ByVal arg As Object)
            ' The null test avoids building the event args when nothing listens.
            If (Not (Me.Create_ContactGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap a one-element response holding only the status string.
                RaiseEvent Create_ContactGroupCompleted(Me, New Create_ContactGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IsNullable on BirthDay and AnniversaryDay makes a Nothing value go out as an element
        ''' marked xsi:nil, rather than being left out. The Async overloads lack these attributes
        ''' but still get the same encoding, because InvokeAsync reads this method's metadata by its
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Add_Contact_ToGroup", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Add_Contact_ToGroup(ByVal Username As String, ByVal Password As String, ByVal ContactGroupID As Long, ByVal Name As String, ByVal Family As String, ByVal Company As String, ByVal Mobile As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal BirthDay As System.Nullable(Of Date), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal AnniversaryDay As System.Nullable(Of Date), ByVal Address As String, ByVal Email As String, ByVal Description As String, ByVal SendWelcomMessage As Boolean) As String
            ' Thirteen values are sent. A Nullable Date with no value is boxed as a null
            ' reference, which the IsNullable setting writes as an element marked xsi:nil; one
            ' with a value is boxed as a Date.
            Dim results() As Object = Me.Invoke("Add_Contact_ToGroup", New Object() {Username, Password, ContactGroupID, Name, Family, Company, Mobile, BirthDay, AnniversaryDay, Address, Email, Description, SendWelcomMessage})
            ' Only the status string comes back.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Add_Contact_ToGroupAsync(ByVal Username As String, ByVal Password As String, ByVal ContactGroupID As Long, ByVal Name As String, ByVal Family As String, ByVal Company As String, ByVal Mobile As String, ByVal BirthDay As System.Nullable(Of Date), ByVal AnniversaryDay As System.Nullable(Of Date), ByVal Address As String, ByVal Email As String, ByVal Description As String, ByVal SendWelcomMessage As Boolean)
            ' This forwards all thirteen values with userState Nothing.
            Me.Add_Contact_ToGroupAsync(Username, Password, ContactGroupID, Name, Family, Company, Mobile, BirthDay, AnniversaryDay, Address, Email, Description, SendWelcomMessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds its delegate on first use.
        ''' </summary>
        Public Overloads Sub Add_Contact_ToGroupAsync(ByVal Username As String, ByVal Password As String, ByVal ContactGroupID As Long, ByVal Name As String, ByVal Family As String, ByVal Company As String, ByVal Mobile As String, ByVal BirthDay As System.Nullable(Of Date), ByVal AnniversaryDay As System.Nullable(Of Date), ByVal Address As String, ByVal Email As String, ByVal Description As String, ByVal SendWelcomMessage As Boolean, ByVal userState As Object)
            If (Me.Add_Contact_ToGroupOperationCompleted Is Nothing) Then
                Me.Add_Contact_ToGroupOperationCompleted = AddressOf Me.OnAdd_Contact_ToGroupOperationCompleted
            End If
            ' The thirteen-value array must match the synchronous call, including where the two
            ' nullable dates sit.
            Me.InvokeAsync("Add_Contact_ToGroup", New Object() {Username, Password, ContactGroupID, Name, Family, Company, Mobile, BirthDay, AnniversaryDay, Address, Email, Description, SendWelcomMessage}, Me.Add_Contact_ToGroupOperationCompleted, userState)
        End Sub
        
        Private Sub OnAdd_Contact_ToGroupOperationCompleted(ByVal arg As Object)
            ' The completion is silent without a handler.
            If (Not (Me.Add_Contact_ToGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap a one-element response.
                RaiseEvent Add_Contact_ToGroupCompleted(Me, New Add_Contact_ToGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' BankUrl comes back at index 1 and Refrence at index 2. Refrence is a Long, the type
        ''' GetChargeStatus takes as ChargeRefrence.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/Charge_Account", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Charge_Account(ByVal Username As String, ByVal Password As String, ByVal Amount As Long, ByVal BackUrl As String, ByRef BankUrl As String, ByRef Refrence As Long) As String
            ' Four values are sent: credentials, the Long Amount and BackUrl. A successful
            ' response has three elements.
            Dim results() As Object = Me.Invoke("Charge_Account", New Object() {Username, Password, Amount, BackUrl})
            ' Slot 1 fills BankUrl.
            BankUrl = CType(results(1),String)
            ' Slot 2 fills Refrence, which GetChargeStatus takes later as ChargeRefrence.
            Refrence = CType(results(2),Long)
            ' The status string is returned after both outputs are set.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Charge_AccountAsync(ByVal Username As String, ByVal Password As String, ByVal Amount As Long, ByVal BackUrl As String)
            ' This forwards with userState Nothing.
            Me.Charge_AccountAsync(Username, Password, Amount, BackUrl, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds its delegate once per instance.
        ''' </summary>
        Public Overloads Sub Charge_AccountAsync(ByVal Username As String, ByVal Password As String, ByVal Amount As Long, ByVal BackUrl As String, ByVal userState As Object)
            If (Me.Charge_AccountOperationCompleted Is Nothing) Then
                Me.Charge_AccountOperationCompleted = AddressOf Me.OnCharge_AccountOperationCompleted
            End If
            ' The request array matches the synchronous call.
            Me.InvokeAsync("Charge_Account", New Object() {Username, Password, Amount, BackUrl}, Me.Charge_AccountOperationCompleted, userState)
        End Sub
        
        Private Sub OnCharge_AccountOperationCompleted(ByVal arg As Object)
            ' The result is dropped when no handler is attached.
            If (Not (Me.Charge_AccountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap all three response elements.
                RaiseEvent Charge_AccountCompleted(Me, New Charge_AccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Status comes back as an Integer at index 1. The proxy leaves its meaning to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("SMSPanelWebService/GetChargeStatus", RequestNamespace:="SMSPanelWebService", ResponseNamespace:="SMSPanelWebService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChargeStatus(ByVal Username As String, ByVal Password As String, ByVal ChargeRefrence As Long, ByRef Status As Integer) As String
            ' Three values are sent: the credentials and the Long reference from Charge_Account.
            Dim results() As Object = Me.Invoke("GetChargeStatus", New Object() {Username, Password, ChargeRefrence})
            ' Slot 1 is one Integer status.
            Status = CType(results(1),Integer)
            ' The status string is returned after Status is set.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetChargeStatusAsync(ByVal Username As String, ByVal Password As String, ByVal ChargeRefrence As Long)
            ' This forwards with a Nothing userState.
            Me.GetChargeStatusAsync(Username, Password, ChargeRefrence, Nothing)
        End Sub
        
        ''' <summary>
        ''' It binds its delegate on first use.
        ''' </summary>
        Public Overloads Sub GetChargeStatusAsync(ByVal Username As String, ByVal Password As String, ByVal ChargeRefrence As Long, ByVal userState As Object)
            If (Me.GetChargeStatusOperationCompleted Is Nothing) Then
                Me.GetChargeStatusOperationCompleted = AddressOf Me.OnGetChargeStatusOperationCompleted
            End If
            ' The request array matches the synchronous method.
            Me.InvokeAsync("GetChargeStatus", New Object() {Username, Password, ChargeRefrence}, Me.GetChargeStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChargeStatusOperationCompleted(ByVal arg As Object)
            ' The null test skips building the event args when nothing listens.
            If (Not (Me.GetChargeStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args wrap the status string and the Integer.
                RaiseEvent GetChargeStatusCompleted(Me, New GetChargeStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' HttpWebClientProtocol declares CancelAsync as Protected; this Shadows it as Public. It
        ''' targets the pending call started with the given userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This forwards userState unchanged. Only calls started with that same object through
            ' a userState overload can be matched, and synchronous calls are unaffected.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Despite the name, this recognises only an address whose host is "localhost", in any
        ''' letter case, with a port of 1024 or higher. A file URI, any other host or a lower port
        ''' returns false.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null URL returns false without being parsed, so an address that is not yet set
            ' does not throw here.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An unset address counts as not local, so the Url setter and the constructor take
                ' their non-local paths.
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException. The
            ' exception reaches the caller of the constructor or of the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port reads the scheme default when none is written. A localhost address with no port
            ' gives 80 and fails, https gives 443 and fails, port 1023 fails, and port 1024
            ' passes. The host test ignores case, so LOCALHOST on port 5000 passes.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Only a localhost address on a port of 1024 or higher reaches this line.
                Return true
            End If
            ' Every other host, including a loopback IP address written as digits, returns false
            ' here.
            Return false
        End Function
    End Class
    
End Namespace
