' Wraps a remote SOAP SMS service as a client class. Each operation has a blocking method that
' packs its inputs into an Object array for Invoke and casts the returned Object array back to
' typed values. Each also has Async overloads that start the same request through InvokeAsync and
' finish in a private handler, reached through a delegate cached in a per-operation field. That
' handler copies the InvokeCompletedEventArgs into the operation's own AsyncCompletedEventArgs
' subclass and raises its Completed event. The subclasses rethrow any error or cancellation before
' exposing results, and username, password and domain travel as plain arguments on every call.
Option Strict On
Option Explicit On


Namespace RALVELIN.SMS.WS_Trez
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TrezSmsServiceSoap", [Namespace]:="http://ws.trez.net/")>  _
    Partial Public Class TrezSmsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegates, one per operation. Each starts as Nothing, is set by its
        ''' operation's Async overload on first use, and is then reused for every later asynchronous
        ''' call on this instance, so no delegate is built per call.
        ''' </summary>
        Private wrappDLRMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappDLRFileOperationCompleted after the first DLRFileAsync call.
        ''' </summary>
        Private wrappDLRFileOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappSendOneMessageOperationCompleted after the first SendOneMessageAsync call.
        ''' </summary>
        Private wrappSendOneMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappSendMultiMessageOperationCompleted after the first SendMultiMessageAsync
        ''' call.
        ''' </summary>
        Private wrappSendMultiMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetMessageStatusOperationCompleted after the first GetMessageStatusAsync
        ''' call.
        ''' </summary>
        Private wrappGetMessageStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetCreditOperationCompleted after the first GetCreditAsync call.
        ''' </summary>
        Private wrappGetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetSentMsgOperationCompleted after the first GetSentMsgAsync call.
        ''' </summary>
        Private wrappGetSentMsgOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetReciveMessageOperationCompleted after the first GetReciveMessageAsync
        ''' call.
        ''' </summary>
        Private wrappGetReciveMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetReciveMessageByTimeOperationCompleted after the first
        ''' GetReciveMessageByTimeAsync call.
        ''' </summary>
        Private wrappGetReciveMessageByTimeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetPanelCodeOperationCompleted after the first GetPanelCodeAsync call.
        ''' </summary>
        Private wrappGetPanelCodeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetExpireDateOperationCompleted after the first GetExpireDateAsync call.
        ''' </summary>
        Private wrappGetExpireDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds OnwrappGetUnderOperatorPhoneNumberOperationCompleted after the first
        ''' GetUnderOperatorPhoneNumberAsync call.
        ''' </summary>
        Private wrappGetUnderOperatorPhoneNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor leaves Timeout at its default of 100 seconds. SetCredentials in
            ' SmsProvider later sets it to 60 seconds on its shared instance.
            MyBase.New
            ' The endpoint is read from application settings only here. Changing that setting
            ' later does not move an instance already built, though Url can still be assigned
            ' directly.
            Me.Url = Global.My.MySettings.Default.RALVELIN_SMS_WS_Trez_TrezSmsService
        End Sub
        
        '''<remarks/>
        Public Event DLRMessageCompleted As DLRMessageCompletedEventHandler
        
        '''<remarks/>
        Public Event DLRFileCompleted As DLRFileCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSentMsgCompleted As GetSentMsgCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReciveMessageByTimeCompleted As GetReciveMessageByTimeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPanelCodeCompleted As GetPanelCodeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetExpireDateCompleted As GetExpireDateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUnderOperatorPhoneNumberCompleted As GetUnderOperatorPhoneNumberCompletedEventHandler
        
        '''<remarks/>
        Public Event SendOneMessageCompleted As SendOneMessageCompletedEventHandler
        
        '''<remarks/>
        Public Event SendMultiMessageCompleted As SendMultiMessageCompletedEventHandler
        
        '''<remarks/>
        Public Event GetMessageStatusCompleted As GetMessageStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        '''<remarks/>
        Public Event GetReciveMessageCompleted As GetReciveMessageCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/DLRMessage", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function DLRMessage(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String,  _
                    ByVal MsgID() As Long,  _
                    ByRef Status() As Integer) As Boolean
            ' Invoke finds the method named by its first argument on this class to read its SOAP
            ' attributes and parameter names, so the string must match this method's name. It
            ' blocks until the reply arrives or Timeout passes, and a SOAP fault or network error
            ' surfaces as an exception. Only the input parameters are sent, in declaration order,
            ' so any value Status holds on entry is never transmitted.
            Dim results() As Object = Me.Invoke("DLRMessage", New Object() {username, password, Domain, MsgID})
            ' Invoke returns the return value first and then each ByRef parameter in order, so
            ' slot 1 is Status. Option Strict requires these explicit casts from Object.
            Status = CType(results(1),Integer())
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DLRMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal MsgID() As Long)
            ' Starts the call with userState Nothing, so CancelAsync has no value of its own to
            ' match it by.
            Me.DLRMessageAsync(username, password, Domain, MsgID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DLRMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal MsgID() As Long, ByVal userState As Object)
            ' Built on the first DLRMessageAsync call and kept, so every later asynchronous
            ' DLRMessage on this instance completes through the same handler.
            If (Me.wrappDLRMessageOperationCompleted Is Nothing) Then
                Me.wrappDLRMessageOperationCompleted = AddressOf Me.OnwrappDLRMessageOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply later reaches the handler through the
            ' synchronization context that was current when this line ran; for a UI thread, that
            ' means back on that thread. userState must differ from that of any call still pending
            ' on this instance.
            Me.InvokeAsync("DLRMessage", New Object() {username, password, Domain, MsgID}, Me.wrappDLRMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappDLRMessageOperationCompleted(ByVal arg As Object)
            ' DLRMessageCompletedEvent is the hidden delegate field VB declares behind the
            ' DLRMessageCompleted event. With no handler attached, the outcome, including any
            ' error, is dropped without notice.
            If (Not (Me.DLRMessageCompletedEvent) Is Nothing) Then
                ' SendOrPostCallback delivers its argument as Object, so it is cast back to the
                ' InvokeCompletedEventArgs that InvokeAsync supplied.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps the synchronous layout, return value first and Status second.
                ' Error and Cancelled pass through so the event arguments can rethrow them.
                RaiseEvent DLRMessageCompleted(Me, New DLRMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/DLRFile", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function DLRFile(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String,  _
                    ByVal msgDate As String,  _
                    ByRef Status() As Integer) As Boolean
            ' Follows the same path as DLRMessage, but the fourth input is the msgDate text, sent
            ' as given with no formatting here.
            Dim results() As Object = Me.Invoke("DLRFile", New Object() {username, password, Domain, msgDate})
            ' Status is read from the second reply slot, as in DLRMessage.
            Status = CType(results(1),Integer())
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DLRFileAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal msgDate As String)
            ' Forwards with userState Nothing.
            Me.DLRFileAsync(username, password, Domain, msgDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DLRFileAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal msgDate As String, ByVal userState As Object)
            ' Created on the first DLRFileAsync call; later calls reuse it.
            If (Me.wrappDLRFileOperationCompleted Is Nothing) Then
                Me.wrappDLRFileOperationCompleted = AddressOf Me.OnwrappDLRFileOperationCompleted
            End If
            ' Sends the same four inputs as DLRFile and returns before the reply comes.
            Me.InvokeAsync("DLRFile", New Object() {username, password, Domain, msgDate}, Me.wrappDLRFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappDLRFileOperationCompleted(ByVal arg As Object)
            ' Without a DLRFileCompleted subscriber, the reply and any fault are discarded.
            If (Not (Me.DLRFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result and Status on the new arguments read slots 0 and 1 of this array.
                RaiseEvent DLRFileCompleted(Me, New DLRFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/SendOneMessage", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function SendOneMessage(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String,  _
                    ByVal Message As String,  _
                    ByVal PhoneNumber As String,  _
                    ByVal PanelCode As Integer,  _
                    ByVal DateTime As Long) As Double
            ' The request is RPC style, so each parameter's name becomes the element name in the
            ' message and its place sets the order. Renaming or reordering a parameter therefore
            ' changes what the service receives. SendSms passes 1 as PanelCode and 0 as DateTime.
            Dim results() As Object = Me.Invoke("SendOneMessage", New Object() {username, password, Domain, Message, PhoneNumber, PanelCode, DateTime})
            ' Returned unchecked. SendSms treats 1000 or more as a message id and smaller values
            ' as an error code.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendOneMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal Message As String, ByVal PhoneNumber As String, ByVal PanelCode As Integer, ByVal DateTime As Long)
            ' Forwards with userState Nothing.
            Me.SendOneMessageAsync(username, password, Domain, Message, PhoneNumber, PanelCode, DateTime, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendOneMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal Message As String, ByVal PhoneNumber As String, ByVal PanelCode As Integer, ByVal DateTime As Long, ByVal userState As Object)
            ' Created on the first SendOneMessageAsync call; later calls reuse it.
            If (Me.wrappSendOneMessageOperationCompleted Is Nothing) Then
                Me.wrappSendOneMessageOperationCompleted = AddressOf Me.OnwrappSendOneMessageOperationCompleted
            End If
            ' PanelCode and DateTime are boxed as Integer and Long, matching the declared
            ' parameter types.
            Me.InvokeAsync("SendOneMessage", New Object() {username, password, Domain, Message, PhoneNumber, PanelCode, DateTime}, Me.wrappSendOneMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappSendOneMessageOperationCompleted(ByVal arg As Object)
            ' With no SendOneMessageCompleted handler, the reply is dropped.
            If (Not (Me.SendOneMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Double return sits in slot 0 for SendOneMessageCompletedEventArgs.Result.
                RaiseEvent SendOneMessageCompleted(Me, New SendOneMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/SendMultiMessage", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function SendMultiMessage(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String,  _
                    ByVal Message() As String,  _
                    ByVal PhoneNumber() As String,  _
                    ByVal PanelCode As Integer,  _
                    ByVal DateTime() As Long) As Long()
            ' Message, PhoneNumber and DateTime are sent whole as parallel arrays, and their
            ' lengths are not checked here. SmsProvider passes Nothing for DateTime and 1 for
            ' PanelCode.
            Dim results() As Object = Me.Invoke("SendMultiMessage", New Object() {username, password, Domain, Message, PhoneNumber, PanelCode, DateTime})
            ' SendGroupSms and SendMultipleSms read a first element below 1 as the service's
            ' failure code.
            Return CType(results(0),Long())
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendMultiMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal Message() As String, ByVal PhoneNumber() As String, ByVal PanelCode As Integer, ByVal DateTime() As Long)
            ' Forwards with userState Nothing.
            Me.SendMultiMessageAsync(username, password, Domain, Message, PhoneNumber, PanelCode, DateTime, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendMultiMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal Message() As String, ByVal PhoneNumber() As String, ByVal PanelCode As Integer, ByVal DateTime() As Long, ByVal userState As Object)
            ' Created on the first SendMultiMessageAsync call; later calls reuse it.
            If (Me.wrappSendMultiMessageOperationCompleted Is Nothing) Then
                Me.wrappSendMultiMessageOperationCompleted = AddressOf Me.OnwrappSendMultiMessageOperationCompleted
            End If
            ' The arrays are placed in the argument array by reference, so changing them before
            ' the request is serialized changes what is sent.
            Me.InvokeAsync("SendMultiMessage", New Object() {username, password, Domain, Message, PhoneNumber, PanelCode, DateTime}, Me.wrappSendMultiMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappSendMultiMessageOperationCompleted(ByVal arg As Object)
            ' With no SendMultiMessageCompleted handler, the returned ids are lost.
            If (Not (Me.SendMultiMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Long array in slot 0 becomes SendMultiMessageCompletedEventArgs.Result.
                RaiseEvent SendMultiMessageCompleted(Me, New SendMultiMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetMessageStatus", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetMessageStatus(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String,  _
                    ByVal MsgID() As Long) As Integer()
            ' Sends an array of message ids and gets back an Integer array. GetMessagesStatus in
            ' SmsProvider calls this in slices, one slice per call.
            Dim results() As Object = Me.Invoke("GetMessageStatus", New Object() {username, password, Domain, MsgID})
            ' Slot 0 is the whole status array; there are no ByRef outputs here.
            Return CType(results(0),Integer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal MsgID() As Long)
            ' Forwards with userState Nothing.
            Me.GetMessageStatusAsync(username, password, Domain, MsgID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMessageStatusAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal MsgID() As Long, ByVal userState As Object)
            ' Created on the first GetMessageStatusAsync call; later calls reuse it.
            If (Me.wrappGetMessageStatusOperationCompleted Is Nothing) Then
                Me.wrappGetMessageStatusOperationCompleted = AddressOf Me.OnwrappGetMessageStatusOperationCompleted
            End If
            ' Same four inputs as GetMessageStatus, started without waiting.
            Me.InvokeAsync("GetMessageStatus", New Object() {username, password, Domain, MsgID}, Me.wrappGetMessageStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetMessageStatusOperationCompleted(ByVal arg As Object)
            ' With no GetMessageStatusCompleted handler, statuses and errors are dropped.
            If (Not (Me.GetMessageStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Slot 0, the status array, becomes the event's Result.
                RaiseEvent GetMessageStatusCompleted(Me, New GetMessageStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetCredit", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetCredit(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String) As Single
            ' Sends only the three account arguments.
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {username, password, Domain})
            ' GetRemainingCredit turns this Single into text and back into a whole number.
            Return CType(results(0),Single)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal Domain As String)
            ' Forwards with userState Nothing.
            Me.GetCreditAsync(username, password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal userState As Object)
            ' Created on the first GetCreditAsync call; later calls reuse it.
            If (Me.wrappGetCreditOperationCompleted Is Nothing) Then
                Me.wrappGetCreditOperationCompleted = AddressOf Me.OnwrappGetCreditOperationCompleted
            End If
            ' Same three inputs as GetCredit, without blocking.
            Me.InvokeAsync("GetCredit", New Object() {username, password, Domain}, Me.wrappGetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetCreditOperationCompleted(ByVal arg As Object)
            ' With no GetCreditCompleted handler, the balance reply is ignored.
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Single in slot 0 is exposed as the event's Result.
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetSentMsg", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetSentMsg(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String,  _
                    ByVal FromDate As String,  _
                    ByVal ToDate As String) As String
            ' FromDate and ToDate go out as plain strings, so the caller must build whatever date
            ' text the service reads.
            Dim results() As Object = Me.Invoke("GetSentMsg", New Object() {username, password, Domain, FromDate, ToDate})
            ' The whole reply is one String, and any structure inside it is left to the caller to
            ' parse.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSentMsgAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal FromDate As String, ByVal ToDate As String)
            ' Forwards with userState Nothing.
            Me.GetSentMsgAsync(username, password, Domain, FromDate, ToDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSentMsgAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal FromDate As String, ByVal ToDate As String, ByVal userState As Object)
            ' Created on the first GetSentMsgAsync call; later calls reuse it.
            If (Me.wrappGetSentMsgOperationCompleted Is Nothing) Then
                Me.wrappGetSentMsgOperationCompleted = AddressOf Me.OnwrappGetSentMsgOperationCompleted
            End If
            ' Same five inputs as GetSentMsg, returning before the reply.
            Me.InvokeAsync("GetSentMsg", New Object() {username, password, Domain, FromDate, ToDate}, Me.wrappGetSentMsgOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetSentMsgOperationCompleted(ByVal arg As Object)
            ' With no GetSentMsgCompleted handler, the reply is dropped.
            If (Not (Me.GetSentMsgCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String in slot 0 becomes the event's Result.
                RaiseEvent GetSentMsgCompleted(Me, New GetSentMsgCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetReciveMessage", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetReciveMessage(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String) As String
            ' The reply is one String. GetReceivedMessages splits it on '$' into records and on
            ' '-' into fields.
            Dim results() As Object = Me.Invoke("GetReciveMessage", New Object() {username, password, Domain})
            ' Returned as received, with no splitting here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReciveMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String)
            ' Forwards with userState Nothing.
            Me.GetReciveMessageAsync(username, password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReciveMessageAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal userState As Object)
            ' Created on the first GetReciveMessageAsync call; later calls reuse it.
            If (Me.wrappGetReciveMessageOperationCompleted Is Nothing) Then
                Me.wrappGetReciveMessageOperationCompleted = AddressOf Me.OnwrappGetReciveMessageOperationCompleted
            End If
            ' Same three inputs as GetReciveMessage, without blocking.
            Me.InvokeAsync("GetReciveMessage", New Object() {username, password, Domain}, Me.wrappGetReciveMessageOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetReciveMessageOperationCompleted(ByVal arg As Object)
            ' With no GetReciveMessageCompleted handler, the received text is lost.
            If (Not (Me.GetReciveMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String in slot 0 becomes the event's Result.
                RaiseEvent GetReciveMessageCompleted(Me, New GetReciveMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetReciveMessageByTime", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetReciveMessageByTime(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String,  _
                    ByVal FromTime As String) As String
            ' Works like GetReciveMessage with a FromTime string added, which is sent as given.
            Dim results() As Object = Me.Invoke("GetReciveMessageByTime", New Object() {username, password, Domain, FromTime})
            ' One String, in whatever layout the service returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetReciveMessageByTimeAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal FromTime As String)
            ' Forwards with userState Nothing.
            Me.GetReciveMessageByTimeAsync(username, password, Domain, FromTime, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetReciveMessageByTimeAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal FromTime As String, ByVal userState As Object)
            ' Created on the first GetReciveMessageByTimeAsync call; later calls reuse it.
            If (Me.wrappGetReciveMessageByTimeOperationCompleted Is Nothing) Then
                Me.wrappGetReciveMessageByTimeOperationCompleted = AddressOf Me.OnwrappGetReciveMessageByTimeOperationCompleted
            End If
            ' Same four inputs as GetReciveMessageByTime, returning at once.
            Me.InvokeAsync("GetReciveMessageByTime", New Object() {username, password, Domain, FromTime}, Me.wrappGetReciveMessageByTimeOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetReciveMessageByTimeOperationCompleted(ByVal arg As Object)
            ' With no GetReciveMessageByTimeCompleted handler, the reply is dropped.
            If (Not (Me.GetReciveMessageByTimeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String in slot 0 becomes the event's Result.
                RaiseEvent GetReciveMessageByTimeCompleted(Me, New GetReciveMessageByTimeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetPanelCode", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetPanelCode(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String) As Integer
            ' Sends only the account arguments; the reply is a single Integer.
            Dim results() As Object = Me.Invoke("GetPanelCode", New Object() {username, password, Domain})
            ' Unboxes slot 0; a Nothing there would become 0 under CType.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPanelCodeAsync(ByVal username As String, ByVal password As String, ByVal Domain As String)
            ' Forwards with userState Nothing.
            Me.GetPanelCodeAsync(username, password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPanelCodeAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal userState As Object)
            ' Created on the first GetPanelCodeAsync call; later calls reuse it.
            If (Me.wrappGetPanelCodeOperationCompleted Is Nothing) Then
                Me.wrappGetPanelCodeOperationCompleted = AddressOf Me.OnwrappGetPanelCodeOperationCompleted
            End If
            ' Same three inputs as GetPanelCode, without blocking.
            Me.InvokeAsync("GetPanelCode", New Object() {username, password, Domain}, Me.wrappGetPanelCodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetPanelCodeOperationCompleted(ByVal arg As Object)
            ' With no GetPanelCodeCompleted handler, the reply is dropped.
            If (Not (Me.GetPanelCodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer in slot 0 becomes the event's Result.
                RaiseEvent GetPanelCodeCompleted(Me, New GetPanelCodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetExpireDate", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetExpireDate(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String) As String
            ' The reply comes back as text, not a Date, so any parsing is left to the caller.
            Dim results() As Object = Me.Invoke("GetExpireDate", New Object() {username, password, Domain})
            ' Returned as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetExpireDateAsync(ByVal username As String, ByVal password As String, ByVal Domain As String)
            ' Forwards with userState Nothing.
            Me.GetExpireDateAsync(username, password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetExpireDateAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal userState As Object)
            ' Created on the first GetExpireDateAsync call; later calls reuse it.
            If (Me.wrappGetExpireDateOperationCompleted Is Nothing) Then
                Me.wrappGetExpireDateOperationCompleted = AddressOf Me.OnwrappGetExpireDateOperationCompleted
            End If
            ' Same three inputs as GetExpireDate, returning before the reply.
            Me.InvokeAsync("GetExpireDate", New Object() {username, password, Domain}, Me.wrappGetExpireDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetExpireDateOperationCompleted(ByVal arg As Object)
            ' With no GetExpireDateCompleted handler, the reply is dropped.
            If (Not (Me.GetExpireDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String in slot 0 becomes the event's Result.
                RaiseEvent GetExpireDateCompleted(Me, New GetExpireDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://ws.trez.net/GetUnderOperatorPhoneNumber", RequestNamespace:="http://ws.trez.net/", ResponseNamespace:="http://ws.trez.net/")>  _
        Public Function GetUnderOperatorPhoneNumber(  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal Domain As String) As String
            ' Sends only the account arguments and returns one String.
            Dim results() As Object = Me.Invoke("GetUnderOperatorPhoneNumber", New Object() {username, password, Domain})
            ' Returned as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUnderOperatorPhoneNumberAsync(ByVal username As String, ByVal password As String, ByVal Domain As String)
            ' Forwards with userState Nothing.
            Me.GetUnderOperatorPhoneNumberAsync(username, password, Domain, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUnderOperatorPhoneNumberAsync(ByVal username As String, ByVal password As String, ByVal Domain As String, ByVal userState As Object)
            ' Created on the first GetUnderOperatorPhoneNumberAsync call; later calls reuse it.
            If (Me.wrappGetUnderOperatorPhoneNumberOperationCompleted Is Nothing) Then
                Me.wrappGetUnderOperatorPhoneNumberOperationCompleted = AddressOf Me.OnwrappGetUnderOperatorPhoneNumberOperationCompleted
            End If
            ' Same three inputs as GetUnderOperatorPhoneNumber, without blocking.
            Me.InvokeAsync("GetUnderOperatorPhoneNumber", New Object() {username, password, Domain}, Me.wrappGetUnderOperatorPhoneNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnwrappGetUnderOperatorPhoneNumberOperationCompleted(ByVal arg As Object)
            ' With no GetUnderOperatorPhoneNumberCompleted handler, the reply is dropped.
            If (Not (Me.GetUnderOperatorPhoneNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String in slot 0 becomes the event's Result.
                RaiseEvent GetUnderOperatorPhoneNumberCompleted(Me, New GetUnderOperatorPhoneNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Hands the request to the base class, which cancels the pending call started with
            ' this same userState. When that call completes, its event arguments report Cancelled,
            ' and reading Result then throws InvalidOperationException.
            MyBase.CancelAsync(userState)
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub DLRMessageCompletedEventHandler(ByVal sender As Object, ByVal e As DLRMessageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DLRMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array from InvokeCompletedEventArgs.Results: slot 0 holds the Boolean return and
        ''' slot 1 the Status array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, here the completion handler, creates these. The
        ''' base class keeps exception, cancelled and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference that was passed in; the array is not copied here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws TargetInvocationException around Error if the call failed, or
                ' InvalidOperationException if it was cancelled. A failed or cancelled call
                ' therefore never reaches the indexing below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Status() As Integer()
            Get
                ' Each property repeats the check, so Status throws the same way Result does.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 matches the position of the ByRef Status in the synchronous DLRMessage.
                Return CType(Me.results(1),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub DLRFileCompletedEventHandler(ByVal sender As Object, ByVal e As DLRFileCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DLRFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as for DLRMessage: the Boolean in slot 0, Status in slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Rethrows a failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property Status() As Integer()
            Get
                ' Repeats the check for Status.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is the Status array the service sent back.
                Return CType(Me.results(1),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub SendOneMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendOneMessageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendOneMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the single-slot reply, whose slot 0 is the Double.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Double
            Get
                ' A failed call throws here instead of returning a number.
                Me.RaiseExceptionIfNecessary
                ' SendSms applies the same 1000 threshold only on the synchronous path; this value
                ' is passed through raw.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub SendMultiMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SendMultiMessageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendMultiMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the Long array of ids or codes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                ' Rethrows before the array is read.
                Me.RaiseExceptionIfNecessary
                ' The array is returned by reference, so changes by the caller are seen by any
                ' later reader of Result.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the Integer status array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                ' Rethrows before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the boxed Single.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Single
            Get
                ' Rethrows before unboxing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Single)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetSentMsgCompletedEventHandler(ByVal sender As Object, ByVal e As GetSentMsgCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSentMsgCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the reply text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows before reading.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetReciveMessageCompletedEventHandler(ByVal sender As Object, ByVal e As GetReciveMessageCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReciveMessageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the received-message text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows before reading.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetReciveMessageByTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetReciveMessageByTimeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetReciveMessageByTimeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the reply text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows before reading.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetPanelCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetPanelCodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPanelCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the boxed Integer.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Rethrows before unboxing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetExpireDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetExpireDateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetExpireDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the reply text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows before reading.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2")>  _
    Public Delegate Sub GetUnderOperatorPhoneNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetUnderOperatorPhoneNumberCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.2"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUnderOperatorPhoneNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the reply text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows before reading.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
