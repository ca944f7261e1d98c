' Wraps a remote SOAP service whose operations send text messages, price them, report credit and
' delivery status, and read inbox messages. Each operation is exposed three ways: a blocking
' method, a pair of Async overloads, and a Completed event. A blocking method packs its arguments
' into an object array in declared order, passes it to the base Invoke, and casts the first
' element of the returned array to the declared return type. An Async overload caches a callback
' delegate in its own field and starts InvokeAsync; when the call finishes, that callback wraps
' the base completion arguments in the operation's typed event arguments and raises the event. The
' Url and UseDefaultCredentials properties share one flag, so default credentials that were
' switched on automatically for a localhost endpoint are switched off again when the endpoint
' moves elsewhere, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_MeliPayamak_Send
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and the XML namespace used by every request and
    ''' response element below. XmlInclude registers BaseBL as a known type for the XML serializer,
    ''' so instances of that type can be read and written. DebuggerStepThrough makes the debugger
    ''' step over these members rather than into them. Because Option Strict is off at the top of
    ''' the file, the CType casts on results are checked only at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SendSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Send
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field holds the completion callback for one operation. It starts
        ''' as Nothing and is filled the first time that operation's Async overload runs, so each
        ''' proxy instance builds the delegate once and reuses it for later calls.
        ''' SendOrPostCallback is the delegate type the framework uses to post work to a
        ''' synchronization context.
        ''' </summary>
        Private SendSimpleSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSimpleSMS2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendSmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendWithDomainOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSmsPriceOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cache for the GetCredit completion callback, filled lazily by GetCreditAsync like the
        ''' other fields in this group.
        ''' </summary>
        Private GetCreditOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDelivery2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultiDeliveryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMultiDelivery2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveriesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveries2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDeliveries3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetInboxCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lower-case like the getMessages operation it serves; its name has no effect on the wire
        ''' format.
        ''' </summary>
        Private getMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendByBaseNumberOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendByBaseNumber2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendByBaseNumber3OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True in two cases: when a caller assigns UseDefaultCredentials through this
        ''' class, or when the constructor finds that the configured URL is not local. While it is
        ''' False, the Url setter may switch default credentials off. It is read and written only by
        ''' the constructor, Url and UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings and decides credentials from it. The order
        ''' of the steps matters, because both property assignments go through the shadowing members
        ''' below rather than straight to the base class.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowing Url setter. That setter first tests the current base
            ' URL; when the base value is Nothing or empty, the local check returns False and the
            ' setter simply stores the configured address. The setting must hold an absolute URI
            ' for the later local check to parse it.
            Me.Url = Global.My.MySettings.Default.RALVELIN_SMS_WS_MeliPayamak_Send_Send
            ' A configured endpoint on localhost with a port of 1024 or above gets default
            ' credentials. Any other endpoint keeps the base credential setting but is marked as
            ' explicitly set, so later Url changes never alter its credentials.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must run after the assignment above. The shadowing UseDefaultCredentials
                ' setter has just set the flag to True; resetting it here records that default
                ' credentials were chosen automatically, which is what lets the Url setter undo
                ' them later.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can also revise credentials. Shadows
        ''' does not override, so code that reaches this object through a base-class reference sets
        ''' the base Url directly and skips this logic.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, credentials were not
                ' set explicitly, and the new URL is not local. AndAlso short-circuits, so the new
                ' value is parsed only when the first two hold. For example, moving from localhost
                ' port 8080 to a remote host turns default credentials off, while moving from
                ' localhost 8080 to localhost 9090 leaves them on.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads MyBase.Url before this line replaces it, so the old
                ' endpoint is compared with the new one. Moving the assignment earlier would
                ' compare the new value with itself and never reset credentials.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment, even one that repeats the current value,
        ''' records an explicit choice. From then on the Url setter leaves credentials alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set here, nothing in this class sets the flag back to False; only the
                ' constructor does that, before any caller can reach it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event fires from that operation's callback once the matching Async call
        ''' finishes. Its arguments carry the results array, any error, the cancelled flag and the
        ''' caller's userState. If the event has no handlers, the outcome of the call is dropped.
        ''' </summary>
        Public Event SendSimpleSMSCompleted As SendSimpleSMSCompletedEventHandler
        
        Public Event SendSimpleSMS2Completed As SendSimpleSMS2CompletedEventHandler
        
        Public Event SendSmsCompleted As SendSmsCompletedEventHandler
        
        Public Event SendWithDomainCompleted As SendWithDomainCompletedEventHandler
        
        Public Event GetSmsPriceCompleted As GetSmsPriceCompletedEventHandler
        
        Public Event GetCreditCompleted As GetCreditCompletedEventHandler
        
        Public Event GetDeliveryCompleted As GetDeliveryCompletedEventHandler
        
        Public Event GetDelivery2Completed As GetDelivery2CompletedEventHandler
        
        Public Event GetMultiDeliveryCompleted As GetMultiDeliveryCompletedEventHandler
        
        Public Event GetMultiDelivery2Completed As GetMultiDelivery2CompletedEventHandler
        
        Public Event GetDeliveriesCompleted As GetDeliveriesCompletedEventHandler
        
        Public Event GetDeliveries2Completed As GetDeliveries2CompletedEventHandler
        
        Public Event GetDeliveries3Completed As GetDeliveries3CompletedEventHandler
        
        Public Event GetInboxCountCompleted As GetInboxCountCompletedEventHandler
        
        ''' <summary>
        ''' Keeps the lower-case spelling of its operation, as do getMessagesAsync and its callback.
        ''' </summary>
        Public Event getMessagesCompleted As getMessagesCompletedEventHandler
        
        Public Event SendByBaseNumberCompleted As SendByBaseNumberCompletedEventHandler
        
        Public Event SendByBaseNumber2Completed As SendByBaseNumber2CompletedEventHandler
        
        Public Event SendByBaseNumber3Completed As SendByBaseNumber3CompletedEventHandler
        
        ''' <summary>
        ''' Binds the method to the remote SendSimpleSMS operation; the first string is the
        ''' SOAPAction value. Wrapped literal style places the parameters, under their own names and
        ''' in this order, inside one element named after the operation, so renaming a parameter
        ''' changes the XML the service receives. The brackets around to escape a Visual Basic
        ''' keyword.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSimpleSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleSMS(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String()
            ' Invoke finds this method's metadata by the name given, which must equal the method
            ' name, and serializes the array items against the parameters by position. The
            ' recipient array in to is written as an XML array element.
            Dim results() As Object = Me.Invoke("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash})
            ' Element 0 of the results holds the deserialized return value, here a string array.
            ' The code does not check its length against the number of recipients sent.
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Convenience overload that supplies Nothing as userState and forwards to the full
        ''' overload.
        ''' </summary>
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            Me.SendSimpleSMSAsync(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        Public Overloads Sub SendSimpleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' The delegate is built on first use and kept in the field, so repeated calls share
            ' one callback bound to this instance.
            If (Me.SendSimpleSMSOperationCompleted Is Nothing) Then
                Me.SendSimpleSMSOperationCompleted = AddressOf Me.OnSendSimpleSMSOperationCompleted
            End If
            ' Starts the request with the same argument array a blocking call would send, then
            ' returns at once. The cached callback runs later, when a response, an error or a
            ' cancellation arrives.
            Me.InvokeAsync("SendSimpleSMS", New Object() {username, password, [to], from, text, isflash}, Me.SendSimpleSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class passes an InvokeCompletedEventArgs typed as Object, so it is cast before
        ''' use.
        ''' </summary>
        Private Sub OnSendSimpleSMSOperationCompleted(ByVal arg As Object)
            ' SendSimpleSMSCompletedEvent is the hidden delegate field that Visual Basic creates
            ' for the event. It is Nothing when no handler is attached, and then no event
            ' arguments are built.
            If (Not (Me.SendSimpleSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. Reading the
                ' typed result is left to the event argument class, which receives the whole
                ' results array.
                RaiseEvent SendSimpleSMSCompleted(Me, New SendSimpleSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSimpleSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSimpleSMS2(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean) As String
            ' Single-recipient form of SendSimpleSMS: to is one string rather than an array, and
            ' the reply is one string.
            Dim results() As Object = Me.Invoke("SendSimpleSMS2", New Object() {username, password, [to], from, text, isflash})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendSimpleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean)
            Me.SendSimpleSMS2Async(username, password, [to], from, text, isflash, Nothing)
        End Sub
        
        Public Overloads Sub SendSimpleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal userState As Object)
            ' Same lazy caching as SendSimpleSMSAsync, in the field dedicated to this operation.
            If (Me.SendSimpleSMS2OperationCompleted Is Nothing) Then
                Me.SendSimpleSMS2OperationCompleted = AddressOf Me.OnSendSimpleSMS2OperationCompleted
            End If
            Me.InvokeAsync("SendSimpleSMS2", New Object() {username, password, [to], from, text, isflash}, Me.SendSimpleSMS2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSimpleSMS2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSimpleSMS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendSimpleSMS2Completed(Me, New SendSimpleSMS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base64Binary data type on status makes that byte array travel as one base64-encoded
        ''' text element instead of a sequence of numbers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSms(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte) As Integer
            ' recId and status are ByRef, and whatever the caller passes in is also sent, in the
            ' last two positions after udh.
            Dim results() As Object = Me.Invoke("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' Output values follow the return value in the results array: element 1 replaces the
            ' caller's recId and element 2 replaces its status. After the call, the caller's
            ' variables refer to the arrays the service returned, not to the ones passed in.
            recId = CType(results(1),Long())
            status = CType(results(2),Byte())
            ' Element 0 is the Integer return value. It is read after the two outputs, but the
            ' order of these three reads does not affect the result.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The Async overloads take recId and status ByVal, so they are only sent. The returned
        ''' arrays reach the caller through the SendSmsCompleted event arguments, which receive the
        ''' full results array.
        ''' </summary>
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte)
            Me.SendSmsAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        Public Overloads Sub SendSmsAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal userState As Object)
            If (Me.SendSmsOperationCompleted Is Nothing) Then
                Me.SendSmsOperationCompleted = AddressOf Me.OnSendSmsOperationCompleted
            End If
            ' The argument array matches the blocking call element for element, so the request XML
            ' is the same either way.
            Me.InvokeAsync("SendSms", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendSmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendSmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendSmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the results array is handed on; the caller's original recId and status
                ' arrays are not updated by the asynchronous path.
                RaiseEvent SendSmsCompleted(Me, New SendSmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendWithDomain", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendWithDomain(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String) As String
            ' domainName is sent as the seventh and last element; the first six match
            ' SendSimpleSMS2 in type and order.
            Dim results() As Object = Me.Invoke("SendWithDomain", New Object() {username, password, [to], from, text, isflash, domainName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendWithDomainAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String)
            Me.SendWithDomainAsync(username, password, [to], from, text, isflash, domainName, Nothing)
        End Sub
        
        Public Overloads Sub SendWithDomainAsync(ByVal username As String, ByVal password As String, ByVal [to] As String, ByVal from As String, ByVal text As String, ByVal isflash As Boolean, ByVal domainName As String, ByVal userState As Object)
            If (Me.SendWithDomainOperationCompleted Is Nothing) Then
                Me.SendWithDomainOperationCompleted = AddressOf Me.OnSendWithDomainOperationCompleted
            End If
            ' As with the other Async overloads, every call needs a fresh argument array, because
            ' InvokeAsync serializes it later.
            Me.InvokeAsync("SendWithDomain", New Object() {username, password, [to], from, text, isflash, domainName}, Me.SendWithDomainOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendWithDomainOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendWithDomainCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendWithDomainCompleted(Me, New SendWithDomainCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSmsPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSmsPrice(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String) As Double
            ' The two Integer counts sit in positions 3 and 4, between the credentials and the
            ' sender. Swapping them in the array would silently swap their meaning on the service
            ' side.
            Dim results() As Object = Me.Invoke("GetSmsPrice", New Object() {username, password, irancellCount, mtnCount, from, text})
            ' CType unboxes the Double held in element 0. Under Visual Basic conversion rules,
            ' CType of Nothing to Double gives 0.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub GetSmsPriceAsync(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String)
            Me.GetSmsPriceAsync(username, password, irancellCount, mtnCount, from, text, Nothing)
        End Sub
        
        Public Overloads Sub GetSmsPriceAsync(ByVal username As String, ByVal password As String, ByVal irancellCount As Integer, ByVal mtnCount As Integer, ByVal from As String, ByVal text As String, ByVal userState As Object)
            If (Me.GetSmsPriceOperationCompleted Is Nothing) Then
                Me.GetSmsPriceOperationCompleted = AddressOf Me.OnGetSmsPriceOperationCompleted
            End If
            Me.InvokeAsync("GetSmsPrice", New Object() {username, password, irancellCount, mtnCount, from, text}, Me.GetSmsPriceOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSmsPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSmsPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSmsPriceCompleted(Me, New GetSmsPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetCredit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCredit(ByVal username As String, ByVal password As String) As Double
            ' Only the two credentials are sent; the reply is read as a Double.
            Dim results() As Object = Me.Invoke("GetCredit", New Object() {username, password})
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String)
            Me.GetCreditAsync(username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetCreditAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetCreditOperationCompleted Is Nothing) Then
                Me.GetCreditOperationCompleted = AddressOf Me.OnGetCreditOperationCompleted
            End If
            ' The userState given here is what GetCreditCompleted reports back, and it is the
            ' handle CancelAsync uses for this call.
            Me.InvokeAsync("GetCredit", New Object() {username, password}, Me.GetCreditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCreditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCreditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCreditCompleted(Me, New GetCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery(ByVal recId As Long) As Integer
            ' recId, a Long, is the only argument; this operation sends no credentials.
            Dim results() As Object = Me.Invoke("GetDelivery", New Object() {recId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As Long)
            Me.GetDeliveryAsync(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveryAsync(ByVal recId As Long, ByVal userState As Object)
            If (Me.GetDeliveryOperationCompleted Is Nothing) Then
                Me.GetDeliveryOperationCompleted = AddressOf Me.OnGetDeliveryOperationCompleted
            End If
            ' Because there is no credential argument, the array holds a single element.
            Me.InvokeAsync("GetDelivery", New Object() {recId}, Me.GetDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveryCompleted(Me, New GetDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDelivery2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDelivery2(ByVal recId As String) As Integer
            ' Same shape as GetDelivery, except the identifier travels as a string.
            Dim results() As Object = Me.Invoke("GetDelivery2", New Object() {recId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetDelivery2Async(ByVal recId As String)
            Me.GetDelivery2Async(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDelivery2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.GetDelivery2OperationCompleted Is Nothing) Then
                Me.GetDelivery2OperationCompleted = AddressOf Me.OnGetDelivery2OperationCompleted
            End If
            Me.InvokeAsync("GetDelivery2", New Object() {recId}, Me.GetDelivery2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDelivery2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDelivery2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDelivery2Completed(Me, New GetDelivery2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base64Binary attribute on the return type makes the response element be read as
        ''' base64 text and decoded into a byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMultiDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMultiDelivery(ByVal recId As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetMultiDelivery", New Object() {recId})
            ' The decoded bytes are returned as the service sent them; this code does not
            ' interpret them.
            Return CType(results(0),Byte())
        End Function
        
        Public Overloads Sub GetMultiDeliveryAsync(ByVal recId As String)
            Me.GetMultiDeliveryAsync(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetMultiDeliveryAsync(ByVal recId As String, ByVal userState As Object)
            If (Me.GetMultiDeliveryOperationCompleted Is Nothing) Then
                Me.GetMultiDeliveryOperationCompleted = AddressOf Me.OnGetMultiDeliveryOperationCompleted
            End If
            Me.InvokeAsync("GetMultiDelivery", New Object() {recId}, Me.GetMultiDeliveryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMultiDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMultiDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMultiDeliveryCompleted(Me, New GetMultiDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMultiDelivery2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMultiDelivery2(ByVal recId As String) As String()
            ' Takes the same single string as GetMultiDelivery, but the reply is a string array
            ' instead of bytes.
            Dim results() As Object = Me.Invoke("GetMultiDelivery2", New Object() {recId})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub GetMultiDelivery2Async(ByVal recId As String)
            Me.GetMultiDelivery2Async(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetMultiDelivery2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.GetMultiDelivery2OperationCompleted Is Nothing) Then
                Me.GetMultiDelivery2OperationCompleted = AddressOf Me.OnGetMultiDelivery2OperationCompleted
            End If
            Me.InvokeAsync("GetMultiDelivery2", New Object() {recId}, Me.GetMultiDelivery2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMultiDelivery2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMultiDelivery2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMultiDelivery2Completed(Me, New GetMultiDelivery2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveries", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeliveries(ByVal recIds() As Long, ByVal username As String, ByVal password As String) As Integer()
            ' Unlike most operations here, the identifiers come first and the credentials last.
            ' The array must keep that order, because Invoke matches values to parameters by
            ' position.
            Dim results() As Object = Me.Invoke("GetDeliveries", New Object() {recIds, username, password})
            ' Returns an Integer array; the code does not compare its length with recIds.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetDeliveriesAsync(ByVal recIds() As Long, ByVal username As String, ByVal password As String)
            Me.GetDeliveriesAsync(recIds, username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveriesAsync(ByVal recIds() As Long, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetDeliveriesOperationCompleted Is Nothing) Then
                Me.GetDeliveriesOperationCompleted = AddressOf Me.OnGetDeliveriesOperationCompleted
            End If
            ' The argument order mirrors the blocking call: identifiers, then username, then
            ' password.
            Me.InvokeAsync("GetDeliveries", New Object() {recIds, username, password}, Me.GetDeliveriesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveriesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveriesCompleted(Me, New GetDeliveriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveries2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeliveries2(ByVal recId As String) As Integer
            ' Sends one string identifier and no credentials, and reads back a single Integer.
            Dim results() As Object = Me.Invoke("GetDeliveries2", New Object() {recId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetDeliveries2Async(ByVal recId As String)
            Me.GetDeliveries2Async(recId, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveries2Async(ByVal recId As String, ByVal userState As Object)
            If (Me.GetDeliveries2OperationCompleted Is Nothing) Then
                Me.GetDeliveries2OperationCompleted = AddressOf Me.OnGetDeliveries2OperationCompleted
            End If
            Me.InvokeAsync("GetDeliveries2", New Object() {recId}, Me.GetDeliveries2OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveries2OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveries2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveries2Completed(Me, New GetDeliveries2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDeliveries3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeliveries3(ByVal recId() As String, ByVal username As String, ByVal password As String) As Integer()
            ' String identifiers in an array, followed by the credentials, with an Integer array
            ' back. The same positional ordering rule as GetDeliveries applies.
            Dim results() As Object = Me.Invoke("GetDeliveries3", New Object() {recId, username, password})
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub GetDeliveries3Async(ByVal recId() As String, ByVal username As String, ByVal password As String)
            Me.GetDeliveries3Async(recId, username, password, Nothing)
        End Sub
        
        Public Overloads Sub GetDeliveries3Async(ByVal recId() As String, ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetDeliveries3OperationCompleted Is Nothing) Then
                Me.GetDeliveries3OperationCompleted = AddressOf Me.OnGetDeliveries3OperationCompleted
            End If
            ' recId is passed as the array reference, so changing that array after this call but
            ' before serialization could change what is sent.
            Me.InvokeAsync("GetDeliveries3", New Object() {recId, username, password}, Me.GetDeliveries3OperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDeliveries3OperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDeliveries3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDeliveries3Completed(Me, New GetDeliveries3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetInboxCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInboxCount(ByVal username As String, ByVal password As String, ByVal isRead As Boolean) As Integer
            ' isRead is sent as a Boolean in the third position, after the credentials.
            Dim results() As Object = Me.Invoke("GetInboxCount", New Object() {username, password, isRead})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean)
            Me.GetInboxCountAsync(username, password, isRead, Nothing)
        End Sub
        
        Public Overloads Sub GetInboxCountAsync(ByVal username As String, ByVal password As String, ByVal isRead As Boolean, ByVal userState As Object)
            If (Me.GetInboxCountOperationCompleted Is Nothing) Then
                Me.GetInboxCountOperationCompleted = AddressOf Me.OnGetInboxCountOperationCompleted
            End If
            ' The callback for this operation is created once and then reused for every later
            ' GetInboxCountAsync call.
            Me.InvokeAsync("GetInboxCount", New Object() {username, password, isRead}, Me.GetInboxCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetInboxCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInboxCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInboxCountCompleted(Me, New GetInboxCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The lower-case operation name appears in the SOAPAction, in the Invoke lookup key and in
        ''' the method name. All three must keep the same spelling for the call to resolve.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/getMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMessages(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer) As MessagesBL()
            ' location, from, index and count pass straight through with no range checks, so zero
            ' or negative values reach the service exactly as given.
            Dim results() As Object = Me.Invoke("getMessages", New Object() {username, password, location, from, index, count})
            ' The response is deserialized into an array of MessagesBL objects; element 0 is cast
            ' to that array type.
            Return CType(results(0),MessagesBL())
        End Function
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer)
            Me.getMessagesAsync(username, password, location, from, index, count, Nothing)
        End Sub
        
        Public Overloads Sub getMessagesAsync(ByVal username As String, ByVal password As String, ByVal location As Integer, ByVal from As String, ByVal index As Integer, ByVal count As Integer, ByVal userState As Object)
            If (Me.getMessagesOperationCompleted Is Nothing) Then
                ' The callback name also uses the lower-case g; AddressOf binds it to this
                ' instance.
                Me.getMessagesOperationCompleted = AddressOf Me.OngetMessagesOperationCompleted
            End If
            Me.InvokeAsync("getMessages", New Object() {username, password, location, from, index, count}, Me.getMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getMessagesCompleted(Me, New getMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendByBaseNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendByBaseNumber(ByVal username As String, ByVal password As String, ByVal text() As String, ByVal [to] As String, ByVal bodyId As Integer) As String
            ' text is a string array here, sent before the single recipient and the Integer
            ' bodyId.
            Dim results() As Object = Me.Invoke("SendByBaseNumber", New Object() {username, password, text, [to], bodyId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendByBaseNumberAsync(ByVal username As String, ByVal password As String, ByVal text() As String, ByVal [to] As String, ByVal bodyId As Integer)
            Me.SendByBaseNumberAsync(username, password, text, [to], bodyId, Nothing)
        End Sub
        
        Public Overloads Sub SendByBaseNumberAsync(ByVal username As String, ByVal password As String, ByVal text() As String, ByVal [to] As String, ByVal bodyId As Integer, ByVal userState As Object)
            If (Me.SendByBaseNumberOperationCompleted Is Nothing) Then
                Me.SendByBaseNumberOperationCompleted = AddressOf Me.OnSendByBaseNumberOperationCompleted
            End If
            ' The argument order matches the blocking SendByBaseNumber, and the array is
            ' serialized with the same parameter names.
            Me.InvokeAsync("SendByBaseNumber", New Object() {username, password, text, [to], bodyId}, Me.SendByBaseNumberOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendByBaseNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendByBaseNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendByBaseNumberCompleted(Me, New SendByBaseNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendByBaseNumber2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendByBaseNumber2(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal bodyId As Integer) As String
            ' Same argument order as SendByBaseNumber, but text is a single string.
            Dim results() As Object = Me.Invoke("SendByBaseNumber2", New Object() {username, password, text, [to], bodyId})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendByBaseNumber2Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal bodyId As Integer)
            Me.SendByBaseNumber2Async(username, password, text, [to], bodyId, Nothing)
        End Sub
        
        Public Overloads Sub SendByBaseNumber2Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal bodyId As Integer, ByVal userState As Object)
            If (Me.SendByBaseNumber2OperationCompleted Is Nothing) Then
                Me.SendByBaseNumber2OperationCompleted = AddressOf Me.OnSendByBaseNumber2OperationCompleted
            End If
            ' Completion reaches SendByBaseNumber2Completed through
            ' OnSendByBaseNumber2OperationCompleted.
            Me.InvokeAsync("SendByBaseNumber2", New Object() {username, password, text, [to], bodyId}, Me.SendByBaseNumber2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendByBaseNumber2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendByBaseNumber2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendByBaseNumber2Completed(Me, New SendByBaseNumber2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendByBaseNumber3", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendByBaseNumber3(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String) As String
            ' Sends only the credentials, text and recipient; there is no bodyId, unlike the other
            ' two SendByBaseNumber operations.
            Dim results() As Object = Me.Invoke("SendByBaseNumber3", New Object() {username, password, text, [to]})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendByBaseNumber3Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String)
            Me.SendByBaseNumber3Async(username, password, text, [to], Nothing)
        End Sub
        
        Public Overloads Sub SendByBaseNumber3Async(ByVal username As String, ByVal password As String, ByVal text As String, ByVal [to] As String, ByVal userState As Object)
            If (Me.SendByBaseNumber3OperationCompleted Is Nothing) Then
                Me.SendByBaseNumber3OperationCompleted = AddressOf Me.OnSendByBaseNumber3OperationCompleted
            End If
            ' The array has four elements, matching the four parameters of the blocking
            ' SendByBaseNumber3.
            Me.InvokeAsync("SendByBaseNumber3", New Object() {username, password, text, [to]}, Me.SendByBaseNumber3OperationCompleted, userState)
        End Sub
        
        Private Sub OnSendByBaseNumber3OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendByBaseNumber3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendByBaseNumber3Completed(Me, New SendByBaseNumber3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base method only to forward to it. userState must be the same object
        ''' reference that was given to the Async overload whose call should stop.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local: a localhost host name together with a port
        ''' of 1024 or higher. Both the constructor and the Url setter use this answer to choose
        ''' credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Returns False before any parsing when url is Nothing or is the String.Empty
            ' instance.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string. Because the
            ' Url setter evaluates this before assigning, a bad value reaching this point leaves
            ' the old base URL in place.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is either the explicit port or the scheme default. So localhost:8080 and
            ' localhost:1024 pass, while a plain http localhost URL with an implied port of 80
            ' fails. The host comparison ignores case, so LOCALHOST counts, but a numeric loopback
            ' address does not.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
