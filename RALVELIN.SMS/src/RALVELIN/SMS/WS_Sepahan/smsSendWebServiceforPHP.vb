' Calls a remote SOAP service to send text messages, read and delete received messages, query
' delivery status, count messages, check credit and schedule future sends, building on
' SoapHttpClientProtocol. Each operation has a blocking function that hands its arguments to
' Invoke and casts the first returned value. It also has two async overloads that start
' InvokeAsync and later report the outcome through a matching Completed event. The async path runs
' from the caller to XAsync, then to a cached SendOrPostCallback field, then to
' OnXOperationCompleted, then to RaiseEvent, so each callback field, handler and event must stay
' paired by name. The shadowed Url and UseDefaultCredentials properties share one flag. That flag
' decides whether moving the endpoint away from a localhost port at or above 1024 switches default
' credentials off.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_Sepahan
    
    ''' <summary>
    ''' The binding name and namespace here, together with each method's SoapDocumentMethod
    ''' attribute, decide the XML the base class writes and reads. With Option Strict Off, implicit
    ''' narrowing would compile, but every result below is converted with an explicit CType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="smsSendWebServiceforPHPSoap", [Namespace]:="http://tempuri.org/")>  _
    Public Class smsSendWebServiceforPHP
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for SendSmsAsync. It stays Nothing until the first async send, then
        ''' is reused for every later one, so repeated calls do not build a new delegate each time.
        ''' Each OperationCompleted field below follows this lazy pattern for its own operation.
        ''' </summary>
        Private SendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSingleSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReceiveSMSWithNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReadReceiveSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteReceiveSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetLastDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSingleDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Serves GetAllDelivery only; the other delivery operations have their own fields, so
        ''' their callbacks and events never cross.
        ''' </summary>
        Private GetAllDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReadReceiveSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetReceiveSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountAllOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCountOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ReceiveMessaageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendFutureSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteFutureSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckSendFutureOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once a caller assigns UseDefaultCredentials through this class, or at
        ''' construction when the configured URL is not a local high-port service. While it is
        ''' False, the Url setter may switch default credentials off on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings. The order of steps matters because both
        ''' property writes below go through the shadowed members of this class, not the base ones.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Runs the shadowed Url setter while the explicit flag still holds its default of
            ' False, so the credential check in that setter runs even during construction.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_Sepahan_smsSendWebServiceforPHP
            ' Example: a setting for localhost on port 8080 takes this branch, while the same host
            ' on port 80, or any other host name, takes the Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This write goes through the shadowed property, which also sets the explicit flag
                ' to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Undoes that side effect so the credentials count as an automatic default, not a
                ' caller's choice. Without this line, a later move to a remote URL would keep
                ' sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local URL the current credential setting is treated as explicit, so
                ' later Url changes never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can also adjust credentials. Shadows
        ''' does not override, so code holding a base-typed reference sets the base Url directly and
        ''' skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three must hold: the old URL is local, no caller has chosen credentials, and
                ' the new URL is not local. Example: moving from localhost port 8080 to a remote
                ' host clears default credentials. Moving from localhost 8080 to localhost 9090,
                ' or starting from a remote URL, leaves them alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the explicit flag stays False. Moving back to a
                    ' local URL later does not turn default credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base value is replaced only after the check, because the check must read the
                ' old URL through MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every assignment made through this class is recorded;
        ''' reading just returns the base value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Marks the value as chosen by the caller even when the same value is assigned
                ' again. Only the constructor ever sets the flag back to False, so after this the
                ' Url setter stops touching credentials for the life of the instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised when a SendSmsAsync call finishes, but only if a handler is attached. Its handler
        ''' forwards Error and Cancelled rather than filtering on them, so subscribers must check
        ''' both before using the result. Each event below pairs with the async method of the same
        ''' stem.
        ''' </summary>
        Public Event SendSmsCompleted As SendSmsCompletedEventHandler
        
        Public Event SendSingleSmsCompleted As SendSingleSmsCompletedEventHandler
        
        ''' <summary>
        ''' The lowercase first letter matches getCredit; the event, callback field and handler
        ''' names must keep this spelling to stay linked.
        ''' </summary>
        Public Event getCreditCompleted As getCreditCompletedEventHandler
        
        Public Event GetReceiveSMSWithNumberCompleted As GetReceiveSMSWithNumberCompletedEventHandler
        
        Public Event ReadReceiveSMSCompleted As ReadReceiveSMSCompletedEventHandler
        
        Public Event DeleteReceiveSMSCompleted As DeleteReceiveSMSCompletedEventHandler
        
        Public Event GetDeliveryCompleted As GetDeliveryCompletedEventHandler
        
        Public Event GetLastDeliveryCompleted As GetLastDeliveryCompletedEventHandler
        
        Public Event GetSingleDeliveryCompleted As GetSingleDeliveryCompletedEventHandler
        
        Public Event GetAllDeliveryCompleted As GetAllDeliveryCompletedEventHandler
        
        Public Event GetReadReceiveSMSCompleted As GetReadReceiveSMSCompletedEventHandler
        
        Public Event GetReceiveSMSCompleted As GetReceiveSMSCompletedEventHandler
        
        Public Event GetCountAllCompleted As GetCountAllCompletedEventHandler
        
        Public Event GetCountCompleted As GetCountCompletedEventHandler
        
        ''' <summary>
        ''' Keeps the operation's own spelling, as do its field, handler and event-args type.
        ''' </summary>
        Public Event ReceiveMessaageCompleted As ReceiveMessaageCompletedEventHandler
        
        Public Event SendFutureSmsCompleted As SendFutureSmsCompletedEventHandler
        
        Public Event DeleteFutureSmsCompleted As DeleteFutureSmsCompletedEventHandler
        
        Public Event CheckSendFutureCompleted As CheckSendFutureCompletedEventHandler
        
        ''' <summary>
        ''' Sends SmsText and MobileNumber as arrays in one request, along with the sender number,
        ''' sendType and smsMode, and returns the response array of Long. With the wrapped, literal
        ''' style set here, the request is one element named after this method, holding a child
        ''' element per parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsText() As String, ByVal MobileNumber() As String, ByVal SenderNumber As String, ByVal sendType As SendType, ByVal smsMode As SmsMode) As Long()
            ' Invoke finds this operation by the string name, so the string must keep matching the
            ' function name. The array order must match the parameter order, because values are
            ' serialized by position. The call blocks until the response arrives, and a SOAP fault
            ' or transport failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {UserName, Pass, Domain, SmsText, MobileNumber, SenderNumber, sendType, smsMode})
            ' results(0) holds the single return element. If the response carries no array, the
            ' cast yields Nothing, so callers should check before indexing.
            Return CType(results(0),Long())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The Completed event then carries no token to tell this call
        ''' apart from other calls started the same way.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsText() As String, ByVal MobileNumber() As String, ByVal SenderNumber As String, ByVal sendType As SendType, ByVal smsMode As SmsMode)
            Me.SendSmsAsync(UserName, Pass, Domain, SmsText, MobileNumber, SenderNumber, sendType, smsMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState given here comes back unchanged in the Completed event and is the key
        ''' CancelAsync uses, so a distinct object per concurrent call lets results and
        ''' cancellations be matched to their requests.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsText() As String, ByVal MobileNumber() As String, ByVal SenderNumber As String, ByVal sendType As SendType, ByVal smsMode As SmsMode, ByVal userState As Object)
            ' Builds the callback on first use and caches it in the field.
            If (Me.SendSmsOperationCompleted Is Nothing) Then
                Me.SendSmsOperationCompleted = AddressOf Me.OnSendSmsOperationCompleted
            End If
            ' Returns at once while the base class sends the request in the background. When the
            ' request ends, the base class runs the cached callback with an
            ' InvokeCompletedEventArgs, posted through the synchronization context current at this
            ' call, so a caller on a UI thread gets the event on that thread.
            Me.InvokeAsync("SendSms", New Object() {UserName, Pass, Domain, SmsText, MobileNumber, SenderNumber, sendType, smsMode}, Me.SendSmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped base callback to the typed SendSmsCompleted event.
        ''' </summary>
        Private Sub OnSendSmsOperationCompleted(ByVal arg As Object)
            ' SendSmsCompletedEvent is the hidden delegate field VB creates for the event. When
            ' nothing is subscribed, the outcome is dropped without building event arguments.
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                ' The base class hands InvokeCompletedEventArgs to this callback as Object, so the
                ' cast restores that type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on as received. When the call
                ' failed, Error is set and Results carries no usable value.
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-recipient form of SendSms: one text and one number, no sendType, and a single
        ''' Long in return.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSingleSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSingleSms(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsText As String, ByVal MobileNumber As String, ByVal SenderNumber As String, ByVal smsMode As SmsMode) As Long
            ' Seven values in parameter order; smsMode is last, as in the signature.
            Dim results() As Object = Me.Invoke("SendSingleSms", New Object() {UserName, Pass, Domain, SmsText, MobileNumber, SenderNumber, smsMode})
            ' In VB, CType(Nothing, Long) gives 0, so a response without a value reads as 0
            ' instead of raising an error.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub SendSingleSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsText As String, ByVal MobileNumber As String, ByVal SenderNumber As String, ByVal smsMode As SmsMode)
            Me.SendSingleSmsAsync(UserName, Pass, Domain, SmsText, MobileNumber, SenderNumber, smsMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same userState rules as SendSmsAsync, but with its own callback field, so the two send
        ''' operations' completions never mix.
        ''' </summary>
        Public Overloads Sub SendSingleSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsText As String, ByVal MobileNumber As String, ByVal SenderNumber As String, ByVal smsMode As SmsMode, ByVal userState As Object)
            If (Me.SendSingleSmsOperationCompleted Is Nothing) Then
                Me.SendSingleSmsOperationCompleted = AddressOf Me.OnSendSingleSmsOperationCompleted
            End If
            Me.InvokeAsync("SendSingleSms", New Object() {UserName, Pass, Domain, SmsText, MobileNumber, SenderNumber, smsMode}, Me.SendSingleSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSingleSmsOperationCompleted(ByVal arg As Object)
            ' Checks only subscribers of SendSingleSmsCompleted; a handler on SendSmsCompleted
            ' does not see these results.
            If (Not (Me.SendSingleSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSingleSmsCompleted(Me, New SendSingleSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the three credential values and returns the server's answer as a String. No
        ''' parsing happens here, so callers must convert any number themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCredit(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String) As String
            Dim results() As Object = Me.Invoke("getCredit", New Object() {UserName, Pass, Domain})
            ' A missing value casts to Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getCreditAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String)
            Me.getCreditAsync(UserName, Pass, Domain, Nothing)
        End Sub
        
        ''' <summary>
        ''' Queues the same three values as getCredit; the result reaches getCreditCompleted.
        ''' </summary>
        Public Overloads Sub getCreditAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal userState As Object)
            If (Me.getCreditOperationCompleted Is Nothing) Then
                Me.getCreditOperationCompleted = AddressOf Me.OngetCreditOperationCompleted
            End If
            Me.InvokeAsync("getCredit", New Object() {UserName, Pass, Domain}, Me.getCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCreditCompleted(Me, New getCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Filters received messages by RecType, LineNumber, Count and a FromDate/ToDate pair sent
        ''' as plain strings, so date formatting is the caller's job. Count is marked IsNullable, so
        ''' a Nothing value is written as an element with xsi:nil set rather than left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiveSMSWithNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceiveSMSWithNumber(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveType, ByVal LineNumber As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Count As System.Nullable(Of Integer), ByVal FromDate As String, ByVal ToDate As String) As ReceiveSMS()
            ' Eight values; Count sits sixth, between LineNumber and FromDate, matching the
            ' signature.
            Dim results() As Object = Me.Invoke("GetReceiveSMSWithNumber", New Object() {UserName, Pass, Domain, RecType, LineNumber, Count, FromDate, ToDate})
            ' Returns the ReceiveSMS elements in the order they are read from the response, or
            ' Nothing when the response has no array.
            Return CType(results(0),ReceiveSMS())
        End Function
        
        ''' <summary>
        ''' The async overloads lack the XmlElement attribute on Count. Serialization still follows
        ''' the synchronous function's parameter settings, because InvokeAsync is given that
        ''' method's name and looks up its metadata.
        ''' </summary>
        Public Overloads Sub GetReceiveSMSWithNumberAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveType, ByVal LineNumber As String, ByVal Count As System.Nullable(Of Integer), ByVal FromDate As String, ByVal ToDate As String)
            Me.GetReceiveSMSWithNumberAsync(UserName, Pass, Domain, RecType, LineNumber, Count, FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetReceiveSMSWithNumberAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveType, ByVal LineNumber As String, ByVal Count As System.Nullable(Of Integer), ByVal FromDate As String, ByVal ToDate As String, ByVal userState As Object)
            If (Me.GetReceiveSMSWithNumberOperationCompleted Is Nothing) Then
                Me.GetReceiveSMSWithNumberOperationCompleted = AddressOf Me.OnGetReceiveSMSWithNumberOperationCompleted
            End If
            Me.InvokeAsync("GetReceiveSMSWithNumber", New Object() {UserName, Pass, Domain, RecType, LineNumber, Count, FromDate, ToDate}, Me.GetReceiveSMSWithNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReceiveSMSWithNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReceiveSMSWithNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReceiveSMSWithNumberCompleted(Me, New GetReceiveSMSWithNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Marks one received message by its Decimal reciveCode. The return type is a nullable
        ''' Boolean whose IsNullable attribute accepts a nil element in the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReadReceiveSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReadReceiveSMS(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal reciveCode As Decimal) _
                    As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Nullable(Of Boolean)
            Dim results() As Object = Me.Invoke("ReadReceiveSMS", New Object() {UserName, Pass, Domain, reciveCode})
            ' A nil or missing response casts to a Nullable(Of Boolean) with no value, so callers
            ' should test HasValue first; reading Value then throws InvalidOperationException.
            Return CType(results(0),System.Nullable(Of Boolean))
        End Function
        
        Public Overloads Sub ReadReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal reciveCode As Decimal)
            Me.ReadReceiveSMSAsync(UserName, Pass, Domain, reciveCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Decimal code is boxed into the object array and serialized as a decimal element, as
        ''' in the synchronous call.
        ''' </summary>
        Public Overloads Sub ReadReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal reciveCode As Decimal, ByVal userState As Object)
            If (Me.ReadReceiveSMSOperationCompleted Is Nothing) Then
                Me.ReadReceiveSMSOperationCompleted = AddressOf Me.OnReadReceiveSMSOperationCompleted
            End If
            Me.InvokeAsync("ReadReceiveSMS", New Object() {UserName, Pass, Domain, reciveCode}, Me.ReadReceiveSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnReadReceiveSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReadReceiveSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReadReceiveSMSCompleted(Me, New ReadReceiveSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Batch counterpart of ReadReceiveSMS: sends an array of Decimal codes in one request and
        ''' returns one Integer for the whole batch.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteReceiveSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteReceiveSMS(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal reciveCode() As Decimal) As Integer
            Dim results() As Object = Me.Invoke("DeleteReceiveSMS", New Object() {UserName, Pass, Domain, reciveCode})
            ' As with other Integer results, a response without a value casts to 0 here.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub DeleteReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal reciveCode() As Decimal)
            Me.DeleteReceiveSMSAsync(UserName, Pass, Domain, reciveCode, Nothing)
        End Sub
        
        Public Overloads Sub DeleteReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal reciveCode() As Decimal, ByVal userState As Object)
            If (Me.DeleteReceiveSMSOperationCompleted Is Nothing) Then
                Me.DeleteReceiveSMSOperationCompleted = AddressOf Me.OnDeleteReceiveSMSOperationCompleted
            End If
            Me.InvokeAsync("DeleteReceiveSMS", New Object() {UserName, Pass, Domain, reciveCode}, Me.DeleteReceiveSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReceiveSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteReceiveSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteReceiveSMSCompleted(Me, New DeleteReceiveSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an array of Long ids, the same element type SendSms returns, and gets back an
        ''' Integer array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal smsId() As Long) As Integer()
            Dim results() As Object = Me.Invoke("GetDelivery", New Object() {UserName, Pass, Domain, smsId})
            ' No check ties the length of the returned array to the number of ids sent; callers
            ' should compare the lengths before pairing them by index.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal smsId() As Long)
            Me.GetDeliveryAsync(UserName, Pass, Domain, smsId, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal smsId() As Long, ByVal userState As Object)
            If (Me.GetDeliveryOperationCompleted Is Nothing) Then
                Me.GetDeliveryOperationCompleted = AddressOf Me.OnGetDeliveryOperationCompleted
            End If
            Me.InvokeAsync("GetDelivery", New Object() {UserName, Pass, Domain, smsId}, Me.GetDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveryCompleted(Me, New GetDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter and return shape as GetDelivery; only the operation name and SOAP action
        ''' differ, so the compiler cannot catch a mix-up between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetLastDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastDelivery(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal smsId() As Long) As Integer()
            Dim results() As Object = Me.Invoke("GetLastDelivery", New Object() {UserName, Pass, Domain, smsId})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetLastDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal smsId() As Long)
            Me.GetLastDeliveryAsync(UserName, Pass, Domain, smsId, Nothing)
        End Sub
        
        Public Overloads Sub GetLastDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal smsId() As Long, ByVal userState As Object)
            If (Me.GetLastDeliveryOperationCompleted Is Nothing) Then
                Me.GetLastDeliveryOperationCompleted = AddressOf Me.OnGetLastDeliveryOperationCompleted
            End If
            ' Uses its own callback field, so a GetDelivery and a GetLastDelivery in flight at
            ' once raise separate events.
            Me.InvokeAsync("GetLastDelivery", New Object() {UserName, Pass, Domain, smsId}, Me.GetLastDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLastDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetLastDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLastDeliveryCompleted(Me, New GetLastDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Scalar form taking one Long. Its parameter is spelled SmsId, not the lowercase smsId of
        ''' GetDelivery. That matters because in wrapped literal style the parameter name becomes
        ''' the child element name, and XML names are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSingleDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSingleDelivery(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsId As Long) As Integer
            Dim results() As Object = Me.Invoke("GetSingleDelivery", New Object() {UserName, Pass, Domain, SmsId})
            ' A missing value gives 0 through the Integer cast, just like a real 0 from the
            ' server, so the two cannot be told apart here.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetSingleDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsId As Long)
            Me.GetSingleDeliveryAsync(UserName, Pass, Domain, SmsId, Nothing)
        End Sub
        
        Public Overloads Sub GetSingleDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsId As Long, ByVal userState As Object)
            If (Me.GetSingleDeliveryOperationCompleted Is Nothing) Then
                Me.GetSingleDeliveryOperationCompleted = AddressOf Me.OnGetSingleDeliveryOperationCompleted
            End If
            Me.InvokeAsync("GetSingleDelivery", New Object() {UserName, Pass, Domain, SmsId}, Me.GetSingleDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSingleDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSingleDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSingleDeliveryCompleted(Me, New GetSingleDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds LineNumber after the id array; the object array below keeps that same order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetAllDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllDelivery(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsId() As Long, ByVal LineNumber As String) As Integer()
            ' Five values in parameter order: credentials, SmsId array, LineNumber.
            Dim results() As Object = Me.Invoke("GetAllDelivery", New Object() {UserName, Pass, Domain, SmsId, LineNumber})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetAllDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsId() As Long, ByVal LineNumber As String)
            Me.GetAllDeliveryAsync(UserName, Pass, Domain, SmsId, LineNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetAllDeliveryAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal SmsId() As Long, ByVal LineNumber As String, ByVal userState As Object)
            If (Me.GetAllDeliveryOperationCompleted Is Nothing) Then
                Me.GetAllDeliveryOperationCompleted = AddressOf Me.OnGetAllDeliveryOperationCompleted
            End If
            Me.InvokeAsync("GetAllDelivery", New Object() {UserName, Pass, Domain, SmsId, LineNumber}, Me.GetAllDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllDeliveryCompleted(Me, New GetAllDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Read is a plain Boolean that is always sent, with no nil option, alongside string
        ''' FromDate and ToDate values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReadReceiveSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReadReceiveSMS(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal Read As Boolean, ByVal FromDate As String, ByVal ToDate As String) As ReceiveSMS()
            ' Six values; Read goes fourth, before the two date strings.
            Dim results() As Object = Me.Invoke("GetReadReceiveSMS", New Object() {UserName, Pass, Domain, Read, FromDate, ToDate})
            Return CType(results(0),ReceiveSMS())
        End Function
        
        Public Overloads Sub GetReadReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal Read As Boolean, ByVal FromDate As String, ByVal ToDate As String)
            Me.GetReadReceiveSMSAsync(UserName, Pass, Domain, Read, FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetReadReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal Read As Boolean, ByVal FromDate As String, ByVal ToDate As String, ByVal userState As Object)
            If (Me.GetReadReceiveSMSOperationCompleted Is Nothing) Then
                Me.GetReadReceiveSMSOperationCompleted = AddressOf Me.OnGetReadReceiveSMSOperationCompleted
            End If
            Me.InvokeAsync("GetReadReceiveSMS", New Object() {UserName, Pass, Domain, Read, FromDate, ToDate}, Me.GetReadReceiveSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReadReceiveSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReadReceiveSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReadReceiveSMSCompleted(Me, New GetReadReceiveSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GetReceiveSMSWithNumber without LineNumber, so its request carries seven values
        ''' with the nullable Count fifth.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetReceiveSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReceiveSMS(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveType, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Count As System.Nullable(Of Integer), ByVal FromDate As String, ByVal ToDate As String) As ReceiveSMS()
            ' Count keeps its position between RecType and FromDate; moving it would send the
            ' wrong value under each element.
            Dim results() As Object = Me.Invoke("GetReceiveSMS", New Object() {UserName, Pass, Domain, RecType, Count, FromDate, ToDate})
            Return CType(results(0),ReceiveSMS())
        End Function
        
        Public Overloads Sub GetReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveType, ByVal Count As System.Nullable(Of Integer), ByVal FromDate As String, ByVal ToDate As String)
            Me.GetReceiveSMSAsync(UserName, Pass, Domain, RecType, Count, FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetReceiveSMSAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveType, ByVal Count As System.Nullable(Of Integer), ByVal FromDate As String, ByVal ToDate As String, ByVal userState As Object)
            If (Me.GetReceiveSMSOperationCompleted Is Nothing) Then
                Me.GetReceiveSMSOperationCompleted = AddressOf Me.OnGetReceiveSMSOperationCompleted
            End If
            Me.InvokeAsync("GetReceiveSMS", New Object() {UserName, Pass, Domain, RecType, Count, FromDate, ToDate}, Me.GetReceiveSMSOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReceiveSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReceiveSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReceiveSMSCompleted(Me, New GetReceiveSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the credentials and returns a single Integer for the whole account.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCountAll", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountAll(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String) As Integer
            Dim results() As Object = Me.Invoke("GetCountAll", New Object() {UserName, Pass, Domain})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetCountAllAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String)
            Me.GetCountAllAsync(UserName, Pass, Domain, Nothing)
        End Sub
        
        Public Overloads Sub GetCountAllAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal userState As Object)
            If (Me.GetCountAllOperationCompleted Is Nothing) Then
                Me.GetCountAllOperationCompleted = AddressOf Me.OnGetCountAllOperationCompleted
            End If
            Me.InvokeAsync("GetCountAll", New Object() {UserName, Pass, Domain}, Me.GetCountAllOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountAllOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountAllCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountAllCompleted(Me, New GetCountAllCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds LineNumber to the GetCountAll request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCount(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal LineNumber As String) As Integer
            Dim results() As Object = Me.Invoke("GetCount", New Object() {UserName, Pass, Domain, LineNumber})
            ' A missing value reads as 0, the same as an empty count.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetCountAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal LineNumber As String)
            Me.GetCountAsync(UserName, Pass, Domain, LineNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetCountAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal LineNumber As String, ByVal userState As Object)
            If (Me.GetCountOperationCompleted Is Nothing) Then
                Me.GetCountOperationCompleted = AddressOf Me.OnGetCountOperationCompleted
            End If
            Me.InvokeAsync("GetCount", New Object() {UserName, Pass, Domain, LineNumber}, Me.GetCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCountCompleted(Me, New GetCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes ReceiveSmsType, not the ReceiveType used by the GetReceiveSMS calls, and puts
        ''' LineNumber last, after the dates. The name must stay exactly as spelled, because Invoke
        ''' looks the operation up by this string and the request element carries the same name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReceiveMessaage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReceiveMessaage(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveSmsType, ByVal FromDate As String, ByVal ToDate As String, ByVal LineNumber As String) As ReceiveSMS()
            ' Seven values ending with LineNumber; this order differs from
            ' GetReceiveSMSWithNumber, where LineNumber comes before the dates.
            Dim results() As Object = Me.Invoke("ReceiveMessaage", New Object() {UserName, Pass, Domain, RecType, FromDate, ToDate, LineNumber})
            Return CType(results(0),ReceiveSMS())
        End Function
        
        Public Overloads Sub ReceiveMessaageAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveSmsType, ByVal FromDate As String, ByVal ToDate As String, ByVal LineNumber As String)
            Me.ReceiveMessaageAsync(UserName, Pass, Domain, RecType, FromDate, ToDate, LineNumber, Nothing)
        End Sub
        
        Public Overloads Sub ReceiveMessaageAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal RecType As ReceiveSmsType, ByVal FromDate As String, ByVal ToDate As String, ByVal LineNumber As String, ByVal userState As Object)
            If (Me.ReceiveMessaageOperationCompleted Is Nothing) Then
                Me.ReceiveMessaageOperationCompleted = AddressOf Me.OnReceiveMessaageOperationCompleted
            End If
            Me.InvokeAsync("ReceiveMessaage", New Object() {UserName, Pass, Domain, RecType, FromDate, ToDate, LineNumber}, Me.ReceiveMessaageOperationCompleted, userState)
        End Sub
        
        Private Sub OnReceiveMessaageOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReceiveMessaageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReceiveMessaageCompleted(Me, New ReceiveMessaageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Schedules one text to one number on a given line. Date is bracketed only because it is a
        ''' VB keyword; the parameter name, and so the element sent, is still Date. Date and Time
        ''' travel as separate strings, with no format check here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendFutureSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendFutureSms(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal LineNumber As String, ByVal ReceiveNumber As String, ByVal [Date] As String, ByVal Time As String, ByVal SmsText As String) As Integer
            ' Eight values: credentials, LineNumber, ReceiveNumber, Date, Time, then SmsText last.
            Dim results() As Object = Me.Invoke("SendFutureSms", New Object() {UserName, Pass, Domain, LineNumber, ReceiveNumber, [Date], Time, SmsText})
            ' Returns an Integer, the same width that DeleteFutureSms and CheckSendFuture take as
            ' their id.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub SendFutureSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal LineNumber As String, ByVal ReceiveNumber As String, ByVal [Date] As String, ByVal Time As String, ByVal SmsText As String)
            Me.SendFutureSmsAsync(UserName, Pass, Domain, LineNumber, ReceiveNumber, [Date], Time, SmsText, Nothing)
        End Sub
        
        ''' <summary>
        ''' The bracketed Date argument is passed on positionally like any other value.
        ''' </summary>
        Public Overloads Sub SendFutureSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal LineNumber As String, ByVal ReceiveNumber As String, ByVal [Date] As String, ByVal Time As String, ByVal SmsText As String, ByVal userState As Object)
            If (Me.SendFutureSmsOperationCompleted Is Nothing) Then
                Me.SendFutureSmsOperationCompleted = AddressOf Me.OnSendFutureSmsOperationCompleted
            End If
            Me.InvokeAsync("SendFutureSms", New Object() {UserName, Pass, Domain, LineNumber, ReceiveNumber, [Date], Time, SmsText}, Me.SendFutureSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendFutureSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendFutureSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendFutureSmsCompleted(Me, New SendFutureSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer id, narrower than the Long ids used by the delivery calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeleteFutureSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteFutureSms(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal FutureId As Integer) As Integer
            Dim results() As Object = Me.Invoke("DeleteFutureSms", New Object() {UserName, Pass, Domain, FutureId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub DeleteFutureSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal FutureId As Integer)
            Me.DeleteFutureSmsAsync(UserName, Pass, Domain, FutureId, Nothing)
        End Sub
        
        Public Overloads Sub DeleteFutureSmsAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal FutureId As Integer, ByVal userState As Object)
            If (Me.DeleteFutureSmsOperationCompleted Is Nothing) Then
                Me.DeleteFutureSmsOperationCompleted = AddressOf Me.OnDeleteFutureSmsOperationCompleted
            End If
            Me.InvokeAsync("DeleteFutureSms", New Object() {UserName, Pass, Domain, FutureId}, Me.DeleteFutureSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteFutureSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteFutureSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteFutureSmsCompleted(Me, New DeleteFutureSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same Integer id as DeleteFutureSms and returns the server's answer as an
        ''' unparsed String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckSendFuture", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSendFuture(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal FutureSmsId As Integer) As String
            Dim results() As Object = Me.Invoke("CheckSendFuture", New Object() {UserName, Pass, Domain, FutureSmsId})
            ' A missing value casts to Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckSendFutureAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal FutureSmsId As Integer)
            Me.CheckSendFutureAsync(UserName, Pass, Domain, FutureSmsId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other async starters; the outcome reaches CheckSendFutureCompleted.
        ''' </summary>
        Public Overloads Sub CheckSendFutureAsync(ByVal UserName As String, ByVal Pass As String, ByVal Domain As String, ByVal FutureSmsId As Integer, ByVal userState As Object)
            If (Me.CheckSendFutureOperationCompleted Is Nothing) Then
                Me.CheckSendFutureOperationCompleted = AddressOf Me.OnCheckSendFutureOperationCompleted
            End If
            Me.InvokeAsync("CheckSendFuture", New Object() {UserName, Pass, Domain, FutureSmsId}, Me.CheckSendFutureOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckSendFutureOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckSendFutureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckSendFutureCompleted(Me, New CheckSendFutureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base cancellation, which finds the pending call by the userState given
        ''' to an XAsync overload. Pass a distinct object per call to cancel one call out of
        ''' several.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts a URL as local only when its host is the literal name localhost, compared
        ''' ignoring case, and its port is 1024 or higher. Both the constructor and the Url setter
        ''' rely on it.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or String.Empty returns False before any parsing is tried.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, and that
            ' exception passes up through the Url setter and the constructor.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
