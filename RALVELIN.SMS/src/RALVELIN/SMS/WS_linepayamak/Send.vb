Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_linepayamak
    
    ''' <summary>
    ''' The binding name and namespace must match the service description, because they form the
    ''' SOAP action and the element names. XmlInclude registers BaseBL with the serializer so it can
    ''' be read and written where a related declared type is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SendSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Send
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation keeps its own completion callback, so several different operations can be
        ''' pending at the same time on one instance.
        ''' </summary>
        Private SendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds Nothing until CorrespondSMSAsync first runs on this instance. From then on it
        ''' points at OnCorrespondSMSOperationCompleted for the life of the object.
        ''' </summary>
        Private CorrespondSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSimpleSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' GetCreditAsync fills this on first use. The same delegate is then passed to every later
        ''' InvokeAsync call for GetCredit.
        ''' </summary>
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkTextToVoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSendTextToVoiceStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendBulkVoiceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSendVoiceStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Authentication keeps its own callback as well. An Authentication call can finish while a
        ''' SendSms call is still pending, and each completion reaches only its own event.
        ''' </summary>
        Private AuthenticationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPacketCountNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAllShortNumbersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeliveryBulkSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxCount2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetExpireDateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The lowercase name follows the getMessages operation. getMessagesAsync assigns the
        ''' delegate to this exact field, so a rename must change both places.
        ''' </summary>
        Private getMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is false only while default credentials were turned on by the constructor for a
        ''' local address. Once it is true, changing Url never alters UseDefaultCredentials again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The address comes from application settings at construction. For a local address the
        ''' constructor turns default credentials on but leaves the flag false. A later move to a
        ''' non-local Url then switches them off again. For any other address the flag starts true,
        ''' so Url changes leave credentials alone.
        ''' </summary>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol constructor before any member here is touched.
            ' MyBase.Url and MyBase.UseDefaultCredentials therefore hold the base defaults when
            ' the shadowing Url setter first reads them.
            MyBase.New
            ' Setting Url here goes through the shadowing property, but
            ' useDefaultCredentialsSetExplicitly is still false at this point. It also starts as
            ' an empty or null address inside the base class, so the setter's credential logic
            ' does nothing on this first assignment.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_linepayamak_Send
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing UseDefaultCredentials setter, which sets the
                ' flag to True as a side effect. The next line must come after it. Otherwise the
                ' flag would stay True and a later move to a remote Url would leave default
                ' credentials switched on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local address keeps the base default for credentials. Later Url
                ' assignments through this class can then never change them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. The credential logic runs
        ''' only when Url is set through a reference typed as Send. Setting it through a
        ''' SoapHttpClientProtocol reference skips it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The getter adds nothing; only the setter differs from the base property.
                Return MyBase.Url
            End Get
            Set
                ' The check reads MyBase.Url before it is overwritten, so it compares the old
                ' address with the new value. Assigning first would make both tests look at the
                ' new address. Default credentials are cleared only when all three conditions
                ' hold: the old address is local, nobody set UseDefaultCredentials by hand, and
                ' the new address is not local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes through MyBase, not Me, so useDefaultCredentialsSetExplicitly
                    ' stays false. Going through the shadowing property would mark the value as
                    ' set by hand.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Invoke and InvokeAsync calls that start after this assignment use the new
                ' address.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows here too. Only assignments through a Send reference mark the credentials as set
        ''' by hand.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads straight from the base, so a value set through a SoapHttpClientProtocol
                ' reference shows here even though it never set the flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment, even of the value already in place, sets the flag below and
                ' stops the Url setter from touching credentials.
                MyBase.UseDefaultCredentials = value
                ' Nothing in the class sets the flag back to False except the constructor, right
                ' after its own assignment through this setter.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires once per finished async call of its operation, whether the call
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Public Event SendSmsCompleted As SendSmsCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OnCorrespondSMSOperationCompleted. Attach handlers before calling
        ''' CorrespondSMSAsync, because a completion that finds no handler is dropped.
        ''' </summary>
        Public Event CorrespondSMSCompleted As CorrespondSMSCompletedEventHandler
        
        Public Event SendSimpleSMSCompleted As SendSimpleSMSCompletedEventHandler
        
        ''' <summary>
        ''' Handlers get the outcome of GetCreditAsync through GetCreditCompletedEventArgs. On
        ''' failure that outcome is the Error, not a number.
        ''' </summary>
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        Public Event SendBulkSMSCompleted As SendBulkSMSCompletedEventHandler
        
        Public Event SendBulkTextToVoiceCompleted As SendBulkTextToVoiceCompletedEventHandler
        
        Public Event GetSendTextToVoiceStatusCompleted As GetSendTextToVoiceStatusCompletedEventHandler
        
        Public Event SendBulkVoiceCompleted As SendBulkVoiceCompletedEventHandler
        
        Public Event GetSendVoiceStatusCompleted As GetSendVoiceStatusCompletedEventHandler
        
        Public Event AuthenticationCompleted As AuthenticationCompletedEventHandler
        
        Public Event GetPacketCountNumberCompleted As GetPacketCountNumberCompletedEventHandler
        
        Public Event GetAllShortNumbersCompleted As GetAllShortNumbersCompletedEventHandler
        
        Public Event DeliveryBulkSMSCompleted As DeliveryBulkSMSCompletedEventHandler
        
        Public Event GetDeliveryCompleted As GetDeliveryCompletedEventHandler
        
        Public Event GetInboxCountCompleted As GetInboxCountCompletedEventHandler
        
        ''' <summary>
        ''' Kept apart from GetInboxCountCompleted, so handlers for the two count operations never
        ''' see each other's results.
        ''' </summary>
        Public Event GetInboxCount2Completed As GetInboxCount2CompletedEventHandler
        
        Public Event GetExpireDateCompleted As GetExpireDateCompletedEventHandler
        
        ''' <summary>
        ''' The lowercase event name follows the operation. OngetMessagesOperationCompleted raises
        ''' it under exactly this name.
        ''' </summary>
        Public Event getMessagesCompleted As getMessagesCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action string, the request and response namespaces, Literal use and the Wrapped
        ''' style together fix the XML on the wire. With Wrapped, each parameter becomes a child
        ''' element named after the parameter as written. Renaming a parameter, even changing its
        ''' letter case, changes the request the server receives. The same holds for every operation
        ''' below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to] As String(), ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, <System.Xml.Serialization.XmlArrayItemAttribute("long", IsNullable:=false)> ByRef recId As String(), ByRef status() As SByte) As Integer
            ' The first argument to Invoke must equal this method's name. The array must list the
            ' parameters in the same order as the signature, because the values are matched to the
            ' method's parameters by position. recId and status are sent in the request as well as
            ' read back.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' results(0) holds the return value. The ByRef parameters follow in declaration order,
            ' so recId is at 1 and status at 2. The caller's arrays are replaced by the ones the
            ' server returns.
            recId = CType(results(1),String())
            ' CType on a slot holding Nothing gives Nothing. So status, and recId above, can come
            ' back as Nothing rather than as empty arrays; check them before indexing. Their
            ' lengths are whatever the server sent, not necessarily the length of the to array.
            status = CType(results(2),SByte())
            ' Reading index 0 last does not change the outcome. The three casts are independent
            ' reads of the same results array, all done after Invoke has returned.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' recId and status are ByVal in the async form, so the caller's arrays are never replaced.
        ''' Values sent back by the server reach the caller only through the SendSmsCompleted event.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As String, ByVal status() As SByte)
            ' With Nothing as userState, handlers see Nothing in UserState. Two overlapping
            ' SendSms calls started this way cannot be told apart in the event, and CancelAsync
            ' has no distinct object to pick one of them.
            Me.SendSmsAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns once the request is started. A SOAP fault or network error is not thrown here;
        ''' it reaches handlers through the Error of SendSmsCompleted.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As String, ByVal status() As SByte, ByVal userState As Object)
            ' The callback delegate is created once, on first use, and then reused for every later
            ' async SendSms call on this instance. Each operation below follows the same pattern
            ' with its own field.
            If (Me.SendSmsOperationCompleted Is Nothing) Then
                ' The delegate is stored, so later calls hand the same instance to InvokeAsync
                ' instead of building a new one each time.
                Me.SendSmsOperationCompleted = AddressOf Me.OnSendSmsOperationCompleted
            End If
            ' The completion callback runs on the synchronization context captured when this call
            ' starts. A non-null userState must not match one still in use by a pending call on
            ' this instance.
            Me.InvokeAsync("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendSmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this through the stored SendOrPostCallback. It is the only place
        ''' SendSmsCompleted is raised.
        ''' </summary>
        Private Sub OnSendSmsOperationCompleted(ByVal arg As Object)
            ' SendSmsCompletedEvent is the hidden field VB creates for the event. With no handler
            ' attached, the result and any error or cancellation are discarded without notice.
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes InvokeCompletedEventArgs to this callback, so the cast
                ' holds. Results stays empty when Error is set or the call was cancelled.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Me is passed as sender, so one handler attached to several Send instances can
                ' tell which client finished. The values the server returns for recId and status
                ' travel inside Results, never in the arrays the caller passed in.
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both to and text are arrays. IsNullable:=false means a Nothing entry in either one is
        ''' not sent as a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CorrespondSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CorrespondSMS(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to]() As String, ByVal from As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal text() As String, ByVal isflash As Boolean) As String
            ' Both arrays go whole in one request, in the order to, then from, then text, as the
            ' signature lists them.
            Dim results() As Object = Me.Invoke("CorrespondSMS", New Object() {username, password, [to], from, text, isflash})
            ' The single string reply is passed back without being read or checked here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CorrespondSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean)
            ' Forwards Nothing as userState, as every shorter Async overload in this class does.
            Me.CorrespondSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same setup as SendSmsAsync, but with this operation's own callback field. Its
        ''' completions therefore reach only CorrespondSMSCompleted.
        ''' </summary>
        Public Overloads Sub CorrespondSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal userState As Object)
            If (Me.CorrespondSMSOperationCompleted Is Nothing) Then
                Me.CorrespondSMSOperationCompleted = AddressOf Me.OnCorrespondSMSOperationCompleted
            End If
            ' The object array must mirror the one in CorrespondSMS, value for value and in the
            ' same order.
            Me.InvokeAsync("CorrespondSMS", New Object() {username, password, [to], from, text, isflash}, Me.CorrespondSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' If no handler is attached, the returned string is lost when the call finishes.
        ''' </summary>
        Private Sub OnCorrespondSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.CorrespondSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CorrespondSMSCompleted(Me, New CorrespondSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendSimpleSMS differs from SendBulkSMS only in taking one to string instead of an array.
        ''' Both send six values in the same order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSimpleSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleSMS(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            ' The reply is returned as a raw string. No success or error code inside it is
            ' interpreted here, so the caller has to inspect it.
            Dim results() As Object = Me.Invoke("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            ' The handler will see Nothing in UserState. Telling overlapping SendSimpleSMS calls
            ' apart then needs the overload below with a distinct object.
            Me.SendSimpleSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            If (Me.SendSimpleSMSOperationCompleted Is Nothing) Then
                Me.SendSimpleSMSOperationCompleted = AddressOf Me.OnSendSimpleSMSOperationCompleted
            End If
            ' The to value here is a single string, unlike the array sent by SendBulkSMSAsync.
            Me.InvokeAsync("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash}, Me.SendSimpleSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSimpleSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSimpleSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the raw reply string, just as the synchronous SendSimpleSMS
                ' returns it.
                RaiseEvent SendSimpleSMSCompleted(Me, New SendSimpleSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The result is declared Double, so the serializer parses the response element as a
        ''' number. A reply that is not a valid number fails during deserialization inside Invoke,
        ''' and no value is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {username, password})
            ' Unboxes the Double that the serializer placed in results(0).
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String)
            Me.GetCreditAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                ' GetCredit gets its own delegate, so a pending credit query never shares a
                ' callback with a send.
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            Me.InvokeAsync("GetCredit", New Object() {username, password}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives either the Double or the failure in Error. No partial value
                ' is ever passed on.
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike SendSms, this operation has no udh parameter and no ByRef arrays. The request
        ''' carries six values, and only results(0) is read back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkSMS(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            ' This sends one text to every number in the to array. The reply is returned as a
            ' plain string, just as in SendSimpleSMS.
            Dim results() As Object = Me.Invoke("SendBulkSMS", New Object() {username, password, [to], from, text, isflash})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            ' Forwards with Nothing as userState, so the event's UserState will be Nothing.
            Me.SendBulkSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        Public Overloads Sub SendBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            If (Me.SendBulkSMSOperationCompleted Is Nothing) Then
                Me.SendBulkSMSOperationCompleted = AddressOf Me.OnSendBulkSMSOperationCompleted
            End If
            ' Sends the whole to array in one request. No splitting into batches happens on this
            ' side.
            Me.InvokeAsync("SendBulkSMS", New Object() {username, password, [to], from, text, isflash}, Me.SendBulkSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendBulkSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the plain reply string, not a per-number outcome.
                RaiseEvent SendBulkSMSCompleted(Me, New SendBulkSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There is no isflash flag here, so the request has five values. The array and the four
        ''' strings must stay in this order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkTextToVoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkTextToVoice(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to]() As String, ByVal from As String, ByVal text As String) As String
            ' The order of the object array matches the signature. The from and text strings must
            ' not be swapped.
            Dim results() As Object = Me.Invoke("SendBulkTextToVoice", New Object() {username, password, [to], from, text})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendBulkTextToVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String)
            Me.SendBulkTextToVoiceAsync(username, password, [to], from, text, Nothing)
        End Sub
        
        Public Overloads Sub SendBulkTextToVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal userState As Object)
            If (Me.SendBulkTextToVoiceOperationCompleted Is Nothing) Then
                Me.SendBulkTextToVoiceOperationCompleted = AddressOf Me.OnSendBulkTextToVoiceOperationCompleted
            End If
            ' Mirrors SendBulkTextToVoice's five values in the same order.
            Me.InvokeAsync("SendBulkTextToVoice", New Object() {username, password, [to], from, text}, Me.SendBulkTextToVoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendBulkTextToVoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkTextToVoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion for text-to-voice sends only; voice-file sends report through
                ' SendBulkVoiceCompleted.
                RaiseEvent SendBulkTextToVoiceCompleted(Me, New SendBulkTextToVoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is spelled recid here, while SendSms uses recId. With the Wrapped style
        ''' the element name follows the parameter name, so each spelling must be kept as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSendTextToVoiceStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSendTextToVoiceStatus(ByVal username As String, ByVal password As String, ByVal recid As String) As String
            ' Sends credentials plus the single recid string.
            Dim results() As Object = Me.Invoke("GetSendTextToVoiceStatus", New Object() {username, password, recid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSendTextToVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String)
            Me.GetSendTextToVoiceStatusAsync(username, password, recid, Nothing)
        End Sub
        
        Public Overloads Sub GetSendTextToVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String, ByVal userState As Object)
            If (Me.GetSendTextToVoiceStatusOperationCompleted Is Nothing) Then
                Me.GetSendTextToVoiceStatusOperationCompleted = AddressOf Me.OnGetSendTextToVoiceStatusOperationCompleted
            End If
            ' The recid passed here is sent unchanged; nothing checks it on this side.
            Me.InvokeAsync("GetSendTextToVoiceStatus", New Object() {username, password, recid}, Me.GetSendTextToVoiceStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSendTextToVoiceStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSendTextToVoiceStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSendTextToVoiceStatusCompleted(Me, New GetSendTextToVoiceStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last value is recordid rather than a message text. The Invoke array below sends it
        ''' where SendBulkTextToVoice sends text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendBulkVoice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendBulkVoice(ByVal username As String, ByVal password As String, <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> ByVal [to]() As String, ByVal from As String, ByVal recordid As String) As String
            ' Five values in signature order, with recordid last.
            Dim results() As Object = Me.Invoke("SendBulkVoice", New Object() {username, password, [to], from, recordid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendBulkVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal recordid As String)
            Me.SendBulkVoiceAsync(username, password, [to], from, recordid, Nothing)
        End Sub
        
        Public Overloads Sub SendBulkVoiceAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal recordid As String, ByVal userState As Object)
            If (Me.SendBulkVoiceOperationCompleted Is Nothing) Then
                Me.SendBulkVoiceOperationCompleted = AddressOf Me.OnSendBulkVoiceOperationCompleted
            End If
            ' Same lazy-delegate pattern, using SendBulkVoice's own callback field.
            Me.InvokeAsync("SendBulkVoice", New Object() {username, password, [to], from, recordid}, Me.SendBulkVoiceOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendBulkVoiceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendBulkVoiceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendBulkVoiceCompleted(Me, New SendBulkVoiceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetSendTextToVoiceStatus. Only the SOAP action and the name passed to
        ''' Invoke differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSendVoiceStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSendVoiceStatus(ByVal username As String, ByVal password As String, ByVal recid As String) As String
            Dim results() As Object = Me.Invoke("GetSendVoiceStatus", New Object() {username, password, recid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSendVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String)
            Me.GetSendVoiceStatusAsync(username, password, recid, Nothing)
        End Sub
        
        Public Overloads Sub GetSendVoiceStatusAsync(ByVal username As String, ByVal password As String, ByVal recid As String, ByVal userState As Object)
            If (Me.GetSendVoiceStatusOperationCompleted Is Nothing) Then
                Me.GetSendVoiceStatusOperationCompleted = AddressOf Me.OnGetSendVoiceStatusOperationCompleted
            End If
            ' The name string and the object array must match GetSendVoiceStatus exactly for the
            ' request to be built.
            Me.InvokeAsync("GetSendVoiceStatus", New Object() {username, password, recid}, Me.GetSendVoiceStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSendVoiceStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSendVoiceStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSendVoiceStatusCompleted(Me, New GetSendVoiceStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlArrayItem on the return value controls how the items of the response array are
        ''' read. The whole string array comes back in results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Authentication", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Authentication(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> String()
            ' The returned array is passed through unchanged. It may be Nothing if the response
            ' carries no items.
            Dim results() As Object = Me.Invoke("Authentication", New Object() {username, password})
            ' CType to String() is a reference conversion. The array built by the serializer is
            ' the very one handed to the caller.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub AuthenticationAsync(ByVal username As String, ByVal password As String)
            Me.AuthenticationAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub AuthenticationAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.AuthenticationOperationCompleted Is Nothing) Then
                Me.AuthenticationOperationCompleted = AddressOf Me.OnAuthenticationOperationCompleted
            End If
            ' Only the credentials are sent. The string array returned by the server arrives in
            ' the event's Results.
            Me.InvokeAsync("Authentication", New Object() {username, password}, Me.AuthenticationOperationCompleted, userState)
        End Sub
        
        Private Sub OnAuthenticationOperationCompleted(ByVal arg As Object)
            If (Not (Me.AuthenticationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the array, or Nothing together with an Error when the call fails.
                RaiseEvent AuthenticationCompleted(Me, New AuthenticationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' shortcode is sent as a string, unchanged, as the third wrapped element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPacketCountNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPacketCountNumber(ByVal username As String, ByVal password As String, ByVal shortcode As String) As String
            ' Three values in signature order.
            Dim results() As Object = Me.Invoke("GetPacketCountNumber", New Object() {username, password, shortcode})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetPacketCountNumberAsync(ByVal username As String, ByVal password As String, ByVal shortcode As String)
            Me.GetPacketCountNumberAsync(username, password, shortcode, Nothing)
        End Sub
        
        Public Overloads Sub GetPacketCountNumberAsync(ByVal username As String, ByVal password As String, ByVal shortcode As String, ByVal userState As Object)
            If (Me.GetPacketCountNumberOperationCompleted Is Nothing) Then
                Me.GetPacketCountNumberOperationCompleted = AddressOf Me.OnGetPacketCountNumberOperationCompleted
            End If
            Me.InvokeAsync("GetPacketCountNumber", New Object() {username, password, shortcode}, Me.GetPacketCountNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPacketCountNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPacketCountNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPacketCountNumberCompleted(Me, New GetPacketCountNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only credentials are sent. The reply is a string array, read the same way as
        ''' Authentication's.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllShortNumbers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllShortNumbers(ByVal username As String, ByVal password As String) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> String()
            Dim results() As Object = Me.Invoke("GetAllShortNumbers", New Object() {username, password})
            ' This is a reference conversion, so no copy of the array is made.
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetAllShortNumbersAsync(ByVal username As String, ByVal password As String)
            Me.GetAllShortNumbersAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetAllShortNumbersAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetAllShortNumbersOperationCompleted Is Nothing) Then
                Me.GetAllShortNumbersOperationCompleted = AddressOf Me.OnGetAllShortNumbersOperationCompleted
            End If
            ' Two-value request, like GetCreditAsync and AuthenticationAsync.
            Me.InvokeAsync("GetAllShortNumbers", New Object() {username, password}, Me.GetAllShortNumbersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllShortNumbersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllShortNumbersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllShortNumbersCompleted(Me, New GetAllShortNumbersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' returnId is a single string. The reply comes back as a string that this method does not
        ''' interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeliveryBulkSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeliveryBulkSMS(ByVal username As String, ByVal password As String, ByVal returnId As String) As String
            ' Credentials come first, then returnId.
            Dim results() As Object = Me.Invoke("DeliveryBulkSMS", New Object() {username, password, returnId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeliveryBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal returnId As String)
            Me.DeliveryBulkSMSAsync(username, password, returnId, Nothing)
        End Sub
        
        Public Overloads Sub DeliveryBulkSMSAsync(ByVal username As String, ByVal password As String, ByVal returnId As String, ByVal userState As Object)
            If (Me.DeliveryBulkSMSOperationCompleted Is Nothing) Then
                Me.DeliveryBulkSMSOperationCompleted = AddressOf Me.OnDeliveryBulkSMSOperationCompleted
            End If
            Me.InvokeAsync("DeliveryBulkSMS", New Object() {username, password, returnId}, Me.DeliveryBulkSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeliveryBulkSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeliveryBulkSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeliveryBulkSMSCompleted(Me, New DeliveryBulkSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetDelivery sends only recId, with no username or password. Its request array has a
        ''' single element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery(ByVal recId As String) As String
            ' A one-element array. Adding parameters to the signature requires adding them here in
            ' the same position.
            Dim results() As Object = Me.Invoke("GetDelivery", New Object() {recId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As String)
            Me.GetDeliveryAsync(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As String, ByVal userState As Object)
            If (Me.GetDeliveryOperationCompleted Is Nothing) Then
                Me.GetDeliveryOperationCompleted = AddressOf Me.OnGetDeliveryOperationCompleted
            End If
            ' Mirrors the one-value request of GetDelivery.
            Me.InvokeAsync("GetDelivery", New Object() {recId}, Me.GetDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveryCompleted(Me, New GetDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The count comes back as an Integer. isRead is sent as an XML boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            Dim results() As Object = Me.Invoke("GetInboxCount", New Object() {username, password, isRead})
            ' Unboxes the Integer from results(0).
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean)
            Me.GetInboxCountAsync(username, password, isRead, Nothing)
        End Sub
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal userState As Object)
            If (Me.GetInboxCountOperationCompleted Is Nothing) Then
                Me.GetInboxCountOperationCompleted = AddressOf Me.OnGetInboxCountOperationCompleted
            End If
            Me.InvokeAsync("GetInboxCount", New Object() {username, password, isRead}, Me.GetInboxCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElement on the return value renames the response element to GetInboxCountResult2,
        ''' instead of the name the Wrapped style would otherwise expect. If the attribute is
        ''' removed or the name changed, the reply element no longer matches and the result is not
        ''' read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount2(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal from As String) As <System.Xml.Serialization.XmlElementAttribute("GetInboxCountResult2")> String
            Dim results() As Object = Me.Invoke("GetInboxCount2", New Object() {username, password, isRead, from})
            ' Unlike GetInboxCount, this count comes back as a String. Converting it to a number
            ' is left to the caller.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInboxCount2Async(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal from As String)
            Me.GetInboxCount2Async(username, password, isRead, from, Nothing)
        End Sub
        
        Public Overloads Sub GetInboxCount2Async(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal from As String, ByVal userState As Object)
            If (Me.GetInboxCount2OperationCompleted Is Nothing) Then
                Me.GetInboxCount2OperationCompleted = AddressOf Me.OnGetInboxCount2OperationCompleted
            End If
            ' Four values: credentials, isRead, then from, matching GetInboxCount2's order.
            Me.InvokeAsync("GetInboxCount2", New Object() {username, password, isRead, from}, Me.GetInboxCount2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxCount2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCount2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxCount2Completed(Me, New GetInboxCount2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The expiry is returned as a String, not a Date. Parsing it, and knowing its format, is
        ''' the caller's job.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetExpireDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExpireDate(ByVal username As String, ByVal password As String) As String
            Dim results() As Object = Me.Invoke("GetExpireDate", New Object() {username, password})
            ' The string is passed through unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetExpireDateAsync(ByVal username As String, ByVal password As String)
            Me.GetExpireDateAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetExpireDateAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetExpireDateOperationCompleted Is Nothing) Then
                Me.GetExpireDateOperationCompleted = AddressOf Me.OnGetExpireDateOperationCompleted
            End If
            Me.InvokeAsync("GetExpireDate", New Object() {username, password}, Me.GetExpireDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetExpireDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetExpireDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetExpireDateCompleted(Me, New GetExpireDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The lowercase name must agree with the SOAP action and with the string passed to Invoke.
        ''' location, index and count are plain Integers with no range check on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)> MessagesBL()
            ' Negative or zero values for index and count go to the server exactly as given.
            Dim results() As Object = Me.Invoke("getMessages", New Object() {username, password, location, from, index, count})
            ' A reference conversion to MessagesBL(); the MessagesBL objects built by the
            ' serializer go to the caller as they are.
            Return CType(results(0),MessagesBL())
        End Function
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            Me.getMessagesAsync(username, password, location, from, index, count, Nothing)
        End Sub
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.getMessagesOperationCompleted Is Nothing) Then
                Me.getMessagesOperationCompleted = AddressOf Me.OngetMessagesOperationCompleted
            End If
            ' The same six values in the same order as the synchronous getMessages.
            Me.InvokeAsync("getMessages", New Object() {username, password, location, from, index, count}, Me.getMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The lowercase g after On follows the operation name. The AddressOf in getMessagesAsync
        ''' must name this method exactly.
        ''' </summary>
        Private Sub OngetMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base CancelAsync is protected, and this makes it callable from outside. The
        ''' userState must be the same object passed to the Async call that is to be cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows rather than Overrides. The userState is forwarded unchanged to the base
            ' method, which looks up the pending call started with it.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an address as local only when its host is localhost, in any letter case, and its
        ''' port is 1024 or higher. The constructor and the Url setter both rely on this test.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' These tests run before New Uri, which would throw if given Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Needs an absolute URI. A relative or malformed address throws UriFormatException
            ' here, and the exception propagates out of the Url setter or the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a port below 1024, is treated as remote.
            Return false
        End Function
    End Class
    
End Namespace
