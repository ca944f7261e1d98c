' Wraps a remote SOAP service for SMS branches, bulk sends and delivery queries in a client proxy,
' along with the XML-serializable types its replies are read into. Each operation on Actions has
' three parts. A blocking method packs its arguments into an Object array for Invoke and casts the
' reply slots back. An Async pair starts the same request through InvokeAsync. A private callback
' wraps the reply in a typed CompletedEventArgs and raises the matching event. The shadowed Url
' and UseDefaultCredentials properties share one flag that decides whether moving to another
' endpoint also resets credentials. The last two namespaces declare only event handler delegates
' and one message-location enum.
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
    ''' The binding attribute ties every SoapDocumentMethod below to one named binding. XmlInclude
    ''' of BaseBL lets the XmlSerializer recognise BaseBL and its registered subclasses in request
    ''' and reply bodies. Without it, a BulkGridList element could not be mapped to its runtime
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ActionsSoap", [Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BaseBL))>  _
    Public Class Actions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these SendOrPostCallback fields caches the completion delegate for one
        ''' operation. The delegate is created on the first Async call and reused by later ones, so
        ''' repeated async requests do not allocate a new delegate each time. A field stays Nothing
        ''' until its operation is first started asynchronously.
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
        
        ''' <summary>
        ''' As with the other cached callbacks, this one is assigned only inside
        ''' SendMultipleSMSAsync. It points at OnSendMultipleSMSOperationCompleted, which turns the
        ''' three reply slots into event arguments.
        ''' </summary>
        Private SendMultipleSMSOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendMultipleSMS2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSendBulkOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMobileCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen on purpose rather than defaulted for a
        ''' local endpoint. The shadowed Url setter reads it: while it is False, leaving a local URL
        ''' for a remote one turns default credentials back off. Once anything assigns
        ''' UseDefaultCredentials through the shadowed property, it becomes True and stays True for
        ''' this instance.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds a proxy pointed at the endpoint stored in application settings and decides the
        ''' initial credential mode from that URL. No network call happens here; the first request
        ''' is made only when an operation method is called.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The assignment runs through the shadowed Url setter below, not straight into the
            ' base property. At this point the explicit flag still holds its default False.
            Me.Url = My.MySettings.Default.RALVELIN_SMS_WS_MeliPayamak_Actions
            ' A local endpoint is one on the loopback host name with a port of 1024 or higher, as
            ' IsLocalFileSystemWebService decides. Such an endpoint gets the current Windows
            ' credentials by default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed UseDefaultCredentials setter, which
                ' also sets the explicit flag to True. That is why the next line must come after
                ' it.
                Me.UseDefaultCredentials = true
                ' Resetting the flag after the setter marks the default credentials as automatic,
                ' not chosen. If the two lines were swapped, the flag would end up True, and
                ' moving to a remote URL later would keep sending default credentials.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the base credential setting is left untouched. The flag is
                ' still marked explicit so that later Url changes never alter credentials on their
                ' own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that changing the endpoint can undo credentials that were only
        ''' turned on because the old endpoint was local.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, not the shadow, so the explicit flag
                    ' stays False and later URL changes keep the same automatic behaviour.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored after the credential check, because the check has to test
                ' the old URL held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any outside assignment, True or False, is recorded as a
        ''' deliberate choice that the Url setter will then leave alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Once set, the flag is never cleared again except by the constructor's
                ' local-endpoint branch.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised from the matching private callback after its Async call
        ''' finishes. The event carries the typed result, any error, the cancelled state and the
        ''' caller's userState. A request started with no handler attached still runs, but its
        ''' result is dropped.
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
        ''' The SOAP action, request and response namespaces, literal use and wrapped style fix the
        ''' XML shape of the call. The wrapper element takes the method name and holds one child per
        ''' parameter. Renaming a parameter changes its element name and so the message the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBranchs", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBranchs(ByVal username As String, ByVal password As String, ByVal owner As Integer) As Branchs()
            ' Invoke serializes the arrays in order against this method's parameters, posts the
            ' request and blocks until the reply. A SOAP fault surfaces as a SoapException, and
            ' transport failures surface as WebException. The string must match the method name
            ' carrying the attribute, or Invoke cannot find the method's metadata.
            Dim results() As Object = Me.Invoke("GetBranchs", New Object() {username, password, owner})
            ' Slot 0 of the reply holds the return value. If the service returns no array element,
            ' the slot can be Nothing, and CType then yields Nothing rather than an empty array,
            ' so callers should test before looping.
            Return CType(results(0),Branchs())
        End Function
        
        ''' <summary>
        ''' A convenience overload that passes Nothing as userState. An operation started this way
        ''' cannot be singled out later by CancelAsync.
        ''' </summary>
        Public Overloads Sub GetBranchsAsync(ByVal username As String, ByVal password As String, ByVal owner As Integer)
            Me.GetBranchsAsync(username, password, owner, Nothing)
        End Sub
        
        Public Overloads Sub GetBranchsAsync(ByVal username As String, ByVal password As String, ByVal owner As Integer, ByVal userState As Object)
            ' The callback delegate is built only once per instance and reused for every later
            ' GetBranchsAsync call.
            If (Me.GetBranchsOperationCompleted Is Nothing) Then
                Me.GetBranchsOperationCompleted = AddressOf Me.OnGetBranchsOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class runs the request and later calls the
            ' cached callback with an InvokeCompletedEventArgs, posted through the synchronization
            ' context captured at this point, so a UI caller gets the event on its own thread.
            Me.InvokeAsync("GetBranchs", New Object() {username, password, owner}, Me.GetBranchsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBranchsOperationCompleted(ByVal arg As Object)
            ' The hidden backing field of the event is Nothing while no handler is attached. In
            ' that case the reply, including any error, is silently discarded.
            If (Not (Me.GetBranchsCompletedEvent) Is Nothing) Then
                ' The base class always hands this callback an InvokeCompletedEventArgs, so the
                ' direct cast holds. Its Results array has the same slot layout as the synchronous
                ' Invoke reply.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along as they are. Reading Result on the event
                ' arguments rethrows them instead of returning a value.
                RaiseEvent GetBranchsCompleted(Me, New GetBranchsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adds a named branch under the given owner. The Integer reply is returned unchanged, and
        ''' its meaning is defined only by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddBranch(ByVal username As String, ByVal password As String, ByVal branchName As String, ByVal owner As Integer) As Integer
            ' The argument order username, password, branchName, owner must match the parameter
            ' order, since Invoke pairs array items with parameters by position.
            Dim results() As Object = Me.Invoke("AddBranch", New Object() {username, password, branchName, owner})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same fire-and-forget overload pattern, with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub AddBranchAsync(ByVal username As String, ByVal password As String, ByVal branchName As String, ByVal owner As Integer)
            Me.AddBranchAsync(username, password, branchName, owner, Nothing)
        End Sub
        
        Public Overloads Sub AddBranchAsync(ByVal username As String, ByVal password As String, ByVal branchName As String, ByVal owner As Integer, ByVal userState As Object)
            ' Lazily creates and caches the AddBranch completion delegate on first use.
            If (Me.AddBranchOperationCompleted Is Nothing) Then
                Me.AddBranchOperationCompleted = AddressOf Me.OnAddBranchOperationCompleted
            End If
            ' The argument array is built the same way as in the blocking AddBranch. Changing one
            ' array without the other would make the sync and async paths send different messages.
            Me.InvokeAsync("AddBranch", New Object() {username, password, branchName, owner}, Me.AddBranchOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddBranchOperationCompleted(ByVal arg As Object)
            ' No event is raised when nothing subscribes to AddBranchCompleted.
            If (Not (Me.AddBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer return value stays boxed in Results until
                ' AddBranchCompletedEventArgs.Result unboxes it.
                RaiseEvent AddBranchCompleted(Me, New AddBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole array of mobile numbers for one branch in a single request. Each string
        ''' becomes one item element inside the mobileNumbers wrapper. The numbers are not validated
        ''' or deduplicated on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddNumber", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNumber(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal mobileNumbers() As String) As Integer
            ' The array itself is placed in the argument slot, not its items, so the serializer
            ' writes it as one parameter holding many items.
            Dim results() As Object = Me.Invoke("AddNumber", New Object() {username, password, branchId, mobileNumbers})
            ' A single Integer comes back for the whole batch, not one value per number.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddNumberAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal mobileNumbers() As String)
            Me.AddNumberAsync(username, password, branchId, mobileNumbers, Nothing)
        End Sub
        
        ''' <summary>
        ''' The mobileNumbers array is handed to InvokeAsync by reference. Changing its contents
        ''' before the request is serialized could change what is sent.
        ''' </summary>
        Public Overloads Sub AddNumberAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal mobileNumbers() As String, ByVal userState As Object)
            If (Me.AddNumberOperationCompleted Is Nothing) Then
                Me.AddNumberOperationCompleted = AddressOf Me.OnAddNumberOperationCompleted
            End If
            Me.InvokeAsync("AddNumber", New Object() {username, password, branchId, mobileNumbers}, Me.AddNumberOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback for AddNumberAsync; raises AddNumberCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnAddNumberOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddNumberCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddNumberCompleted(Me, New AddNumberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes a branch by id and passes through the service's Integer reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RemoveBranch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveBranch(ByVal username As String, ByVal password As String, ByVal branchId As Integer) As Integer
            ' branchId travels as an xsd int element inside the wrapped request.
            Dim results() As Object = Me.Invoke("RemoveBranch", New Object() {username, password, branchId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub RemoveBranchAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer)
            Me.RemoveBranchAsync(username, password, branchId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the completion delegate, then starts the request with the caller's
        ''' userState.
        ''' </summary>
        Public Overloads Sub RemoveBranchAsync(ByVal username As String, ByVal password As String, ByVal branchId As Integer, ByVal userState As Object)
            If (Me.RemoveBranchOperationCompleted Is Nothing) Then
                Me.RemoveBranchOperationCompleted = AddressOf Me.OnRemoveBranchOperationCompleted
            End If
            Me.InvokeAsync("RemoveBranch", New Object() {username, password, branchId}, Me.RemoveBranchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the reply for RemoveBranchCompleted, including any error or cancellation.
        ''' </summary>
        Private Sub OnRemoveBranchOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveBranchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveBranchCompleted(Me, New RemoveBranchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asks the service for a count for one branch between rangeFrom and rangeTo. The bounds
        ''' are sent as strings exactly as given, so their format is up to the caller and the
        ''' service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkCount(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String) As Integer
            ' Five arguments in declared order, each a child element of the wrapper.
            Dim results() As Object = Me.Invoke("GetBulkCount", New Object() {username, password, branch, rangeFrom, rangeTo})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetBulkCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String)
            Me.GetBulkCountAsync(username, password, branch, rangeFrom, rangeTo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of GetBulkCount; the count arrives later in
        ''' GetBulkCountCompletedEventArgs.Result.
        ''' </summary>
        Public Overloads Sub GetBulkCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal userState As Object)
            If (Me.GetBulkCountOperationCompleted Is Nothing) Then
                Me.GetBulkCountOperationCompleted = AddressOf Me.OnGetBulkCountOperationCompleted
            End If
            Me.InvokeAsync("GetBulkCount", New Object() {username, password, branch, rangeFrom, rangeTo}, Me.GetBulkCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetBulkCountCompleted only when a subscriber exists.
        ''' </summary>
        Private Sub OnGetBulkCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkCountCompleted(Me, New GetBulkCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Creates a bulk send from twelve inputs, with DateToSend typed as Date. The serializer
        ''' writes it as an xsd dateTime, so its Kind affects the offset sent. Byte bulkType and the
        ''' Integer counts go through untouched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddBulk(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer) As Integer
            ' The twelve items must stay in parameter order. Inserting or reordering one here
            ' without matching the signature would send values under the wrong element names.
            Dim results() As Object = Me.Invoke("AddBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom})
            ' The new bulk's Integer reply comes back in slot 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards all twelve arguments plus a Nothing userState to the full overload.
        ''' </summary>
        Public Overloads Sub AddBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer)
            Me.AddBulkAsync(username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom, Nothing)
        End Sub
        
        ''' <summary>
        ''' Full async overload; userState comes back unchanged on AddBulkCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub AddBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer, ByVal userState As Object)
            If (Me.AddBulkOperationCompleted Is Nothing) Then
                ' Delegate created only on the first AddBulkAsync call.
                Me.AddBulkOperationCompleted = AddressOf Me.OnAddBulkOperationCompleted
            End If
            ' The argument array mirrors the blocking AddBulk exactly.
            Me.InvokeAsync("AddBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom}, Me.AddBulkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the InvokeCompletedEventArgs for AddBulk into AddBulkCompletedEventArgs and raises
        ''' the event when subscribed.
        ''' </summary>
        Private Sub OnAddBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddBulkCompleted(Me, New AddBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters as AddBulk except that DateToSend is a String. No date conversion
        ''' happens here, so the text is sent exactly as the caller formats it, and a wrong format
        ''' is only caught by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddBulk2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddBulk2(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As String, ByVal requestCount As Integer, ByVal rowFrom As Integer) As Integer
            ' The array order matches AddBulk, with the date slot holding a string instead of a
            ' Date.
            Dim results() As Object = Me.Invoke("AddBulk2", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddBulk2Async(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As String, ByVal requestCount As Integer, ByVal rowFrom As Integer)
            Me.AddBulk2Async(username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async AddBulk2; like the blocking call, it sends the date string unchanged.
        ''' </summary>
        Public Overloads Sub AddBulk2Async(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As String, ByVal requestCount As Integer, ByVal rowFrom As Integer, ByVal userState As Object)
            If (Me.AddBulk2OperationCompleted Is Nothing) Then
                Me.AddBulk2OperationCompleted = AddressOf Me.OnAddBulk2OperationCompleted
            End If
            Me.InvokeAsync("AddBulk2", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom}, Me.AddBulk2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddBulk2Completed with the boxed Integer reply.
        ''' </summary>
        Private Sub OnAddBulk2OperationCompleted(ByVal arg As Object)
            If (Not (Me.AddBulk2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddBulk2Completed(Me, New AddBulk2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identical in signature to AddBulk but bound to its own SOAP action. The service, not
        ''' this proxy, decides any difference in behaviour between the two.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddNewBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddNewBulk(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer) As Integer
            ' Only the operation name and action differ from AddBulk; the argument packing is the
            ' same.
            Dim results() As Object = Me.Invoke("AddNewBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddNewBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer)
            Me.AddNewBulkAsync(username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async AddNewBulk; caches its delegate in its own field, separate from AddBulk's.
        ''' </summary>
        Public Overloads Sub AddNewBulkAsync(ByVal username As String, ByVal password As String, ByVal from As String, ByVal branch As Integer, ByVal bulkType As Byte, ByVal title As String, ByVal message As String, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal DateToSend As Date, ByVal requestCount As Integer, ByVal rowFrom As Integer, ByVal userState As Object)
            If (Me.AddNewBulkOperationCompleted Is Nothing) Then
                Me.AddNewBulkOperationCompleted = AddressOf Me.OnAddNewBulkOperationCompleted
            End If
            Me.InvokeAsync("AddNewBulk", New Object() {username, password, from, branch, bulkType, title, message, rangeFrom, rangeTo, DateToSend, requestCount, rowFrom}, Me.AddNewBulkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises AddNewBulkCompleted when at least one handler is attached.
        ''' </summary>
        Private Sub OnAddNewBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddNewBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddNewBulkCompleted(Me, New AddNewBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads reception rows for one bulk, starting from the fromRows offset. The rows come back
        ''' as BulkReceptions, whose fields are all strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkReceptions", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkReceptions(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal fromRows As Integer) As BulkReceptions()
            ' bulkId and fromRows are sent as given; no paging loop is done here, so fetching more
            ' rows means calling again with a larger fromRows.
            Dim results() As Object = Me.Invoke("GetBulkReceptions", New Object() {username, password, bulkId, fromRows})
            ' The reply array may be Nothing when the service sends no rows element.
            Return CType(results(0),BulkReceptions())
        End Function
        
        Public Overloads Sub GetBulkReceptionsAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal fromRows As Integer)
            Me.GetBulkReceptionsAsync(username, password, bulkId, fromRows, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of the reception query with the caller's userState.
        ''' </summary>
        Public Overloads Sub GetBulkReceptionsAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal fromRows As Integer, ByVal userState As Object)
            If (Me.GetBulkReceptionsOperationCompleted Is Nothing) Then
                Me.GetBulkReceptionsOperationCompleted = AddressOf Me.OnGetBulkReceptionsOperationCompleted
            End If
            Me.InvokeAsync("GetBulkReceptions", New Object() {username, password, bulkId, fromRows}, Me.GetBulkReceptionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetBulkReceptionsCompleted; Result casts slot 0 to BulkReceptions().
        ''' </summary>
        Private Sub OnGetBulkReceptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkReceptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkReceptionsCompleted(Me, New GetBulkReceptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Requests a delivery update for one bulk and returns the service's Integer reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateBulkDelivery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateBulkDelivery(ByVal username As String, ByVal password As String, ByVal bulkId As Integer) As Integer
            Dim results() As Object = Me.Invoke("UpdateBulkDelivery", New Object() {username, password, bulkId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub UpdateBulkDeliveryAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer)
            Me.UpdateBulkDeliveryAsync(username, password, bulkId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches the delegate, then starts the UpdateBulkDelivery request.
        ''' </summary>
        Public Overloads Sub UpdateBulkDeliveryAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal userState As Object)
            If (Me.UpdateBulkDeliveryOperationCompleted Is Nothing) Then
                Me.UpdateBulkDeliveryOperationCompleted = AddressOf Me.OnUpdateBulkDeliveryOperationCompleted
            End If
            Me.InvokeAsync("UpdateBulkDelivery", New Object() {username, password, bulkId}, Me.UpdateBulkDeliveryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateBulkDeliveryCompleted only when subscribed.
        ''' </summary>
        Private Sub OnUpdateBulkDeliveryOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateBulkDeliveryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateBulkDeliveryCompleted(Me, New UpdateBulkDeliveryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads receptions for a single message. msgId is a Long, unlike the Integer bulk ids used
        ''' elsewhere, so large ids are not truncated.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMessagesReceptions", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessagesReceptions(ByVal username As String, ByVal password As String, ByVal msgId As Long, ByVal fromRows As Integer) As MsgReceptions()
            ' The Long goes out as an xsd long element.
            Dim results() As Object = Me.Invoke("GetMessagesReceptions", New Object() {username, password, msgId, fromRows})
            Return CType(results(0),MsgReceptions())
        End Function
        
        Public Overloads Sub GetMessagesReceptionsAsync(ByVal username As String, ByVal password As String, ByVal msgId As Long, ByVal fromRows As Integer)
            Me.GetMessagesReceptionsAsync(username, password, msgId, fromRows, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form; the rows arrive as MsgReceptions() in the event arguments.
        ''' </summary>
        Public Overloads Sub GetMessagesReceptionsAsync(ByVal username As String, ByVal password As String, ByVal msgId As Long, ByVal fromRows As Integer, ByVal userState As Object)
            If (Me.GetMessagesReceptionsOperationCompleted Is Nothing) Then
                Me.GetMessagesReceptionsOperationCompleted = AddressOf Me.OnGetMessagesReceptionsOperationCompleted
            End If
            Me.InvokeAsync("GetMessagesReceptions", New Object() {username, password, msgId, fromRows}, Me.GetMessagesReceptionsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMessagesReceptionsCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnGetMessagesReceptionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesReceptionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesReceptionsCompleted(Me, New GetMessagesReceptionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes a bulk by id and returns the service's Integer reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RemoveBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveBulk(ByVal username As String, ByVal password As String, ByVal bulkId As Integer) As Integer
            Dim results() As Object = Me.Invoke("RemoveBulk", New Object() {username, password, bulkId})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub RemoveBulkAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer)
            Me.RemoveBulkAsync(username, password, bulkId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async RemoveBulk with its own cached completion delegate.
        ''' </summary>
        Public Overloads Sub RemoveBulkAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal userState As Object)
            If (Me.RemoveBulkOperationCompleted Is Nothing) Then
                Me.RemoveBulkOperationCompleted = AddressOf Me.OnRemoveBulkOperationCompleted
            End If
            Me.InvokeAsync("RemoveBulk", New Object() {username, password, bulkId}, Me.RemoveBulkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RemoveBulkCompleted when subscribed.
        ''' </summary>
        Private Sub OnRemoveBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoveBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RemoveBulkCompleted(Me, New RemoveBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns an Integer and also fills three ByRef outputs. The current values of sent,
        ''' failed and status are serialized into the request too, because they are passed in the
        ''' argument array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulkStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulkStatus(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByRef sent As Integer, ByRef failed As Integer, ByRef status As Byte) As Integer
            ' Results has four slots here: slot 0 is the return value, and slots 1 to 3 are the
            ' out values in parameter order.
            Dim results() As Object = Me.Invoke("GetBulkStatus", New Object() {username, password, bulkId, sent, failed, status})
            ' The caller's variables are overwritten only after Invoke succeeds. If Invoke throws,
            ' sent, failed and status keep their old values.
            sent = CType(results(1),Integer)
            failed = CType(results(2),Integer)
            ' status is unboxed as a Byte, matching the unsignedByte element in the reply.
            status = CType(results(3),Byte)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The async form takes sent, failed and status by value because nothing can be written
        ''' back to the caller. Their updated values are read from the sent, failed and status
        ''' properties of the event arguments.
        ''' </summary>
        Public Overloads Sub GetBulkStatusAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal sent As Integer, ByVal failed As Integer, ByVal status As Byte)
            Me.GetBulkStatusAsync(username, password, bulkId, sent, failed, status, Nothing)
        End Sub
        
        Public Overloads Sub GetBulkStatusAsync(ByVal username As String, ByVal password As String, ByVal bulkId As Integer, ByVal sent As Integer, ByVal failed As Integer, ByVal status As Byte, ByVal userState As Object)
            If (Me.GetBulkStatusOperationCompleted Is Nothing) Then
                Me.GetBulkStatusOperationCompleted = AddressOf Me.OnGetBulkStatusOperationCompleted
            End If
            ' The three values are still sent in the request, just as in the blocking call.
            Me.InvokeAsync("GetBulkStatus", New Object() {username, password, bulkId, sent, failed, status}, Me.GetBulkStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The event arguments keep all four reply slots, so their sent, failed and status
        ''' properties can read slots 1 to 3.
        ''' </summary>
        Private Sub OnGetBulkStatusOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkStatusCompleted(Me, New GetBulkStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only the two credentials and returns one Integer total from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTotalSent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTotalSent(ByVal username As String, ByVal password As String) As Integer
            Dim results() As Object = Me.Invoke("GetTotalSent", New Object() {username, password})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetTotalSentAsync(ByVal username As String, ByVal password As String)
            Me.GetTotalSentAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async GetTotalSent; the total arrives in GetTotalSentCompletedEventArgs.Result.
        ''' </summary>
        Public Overloads Sub GetTotalSentAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetTotalSentOperationCompleted Is Nothing) Then
                Me.GetTotalSentOperationCompleted = AddressOf Me.OnGetTotalSentOperationCompleted
            End If
            Me.InvokeAsync("GetTotalSent", New Object() {username, password}, Me.GetTotalSentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTotalSentCompleted when subscribed.
        ''' </summary>
        Private Sub OnGetTotalSentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTotalSentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTotalSentCompleted(Me, New GetTotalSentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetTotalSent but a separate operation. The service decides what counts as
        ''' today.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetTodaySent", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTodaySent(ByVal username As String, ByVal password As String) As Integer
            Dim results() As Object = Me.Invoke("GetTodaySent", New Object() {username, password})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetTodaySentAsync(ByVal username As String, ByVal password As String)
            Me.GetTodaySentAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async GetTodaySent with a lazily created delegate.
        ''' </summary>
        Public Overloads Sub GetTodaySentAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetTodaySentOperationCompleted Is Nothing) Then
                Me.GetTodaySentOperationCompleted = AddressOf Me.OnGetTodaySentOperationCompleted
            End If
            Me.InvokeAsync("GetTodaySent", New Object() {username, password}, Me.GetTodaySentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetTodaySentCompleted when a handler exists.
        ''' </summary>
        Private Sub OnGetTodaySentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetTodaySentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTodaySentCompleted(Me, New GetTodaySentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends texts to several recipients from one sender. It returns an Integer array and fills
        ''' recId and status through ByRef. The base64Binary attribute makes the status bytes travel
        ''' as one base64 element instead of a list of numbers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMultipleSMS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMultipleSMS(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte) As Integer()
            ' recId and status are also serialized from their current values, so passing Nothing
            ' sends them as absent.
            Dim results() As Object = Me.Invoke("SendMultipleSMS", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' Slot 1 holds the Long recId array and slot 2 the Byte status array. They replace the
            ' caller's arrays rather than filling the existing ones.
            recId = CType(results(1),Long())
            status = CType(results(2),Byte())
            ' Slot 0 holds the Integer array the method returns. Its length is whatever the
            ' service sends and is not checked against the number of recipients.
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub SendMultipleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte)
            Me.SendMultipleSMSAsync(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        ''' <summary>
        ''' In the async form recId and status are plain inputs. The replies are read from the recId
        ''' and status properties of SendMultipleSMSCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub SendMultipleSMSAsync(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal userState As Object)
            If (Me.SendMultipleSMSOperationCompleted Is Nothing) Then
                Me.SendMultipleSMSOperationCompleted = AddressOf Me.OnSendMultipleSMSOperationCompleted
            End If
            Me.InvokeAsync("SendMultipleSMS", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendMultipleSMSOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendMultipleSMSCompleted with all three reply slots kept.
        ''' </summary>
        Private Sub OnSendMultipleSMSOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMultipleSMSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMultipleSMSCompleted(Me, New SendMultipleSMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from SendMultipleSMS only in that from is an array, allowing one sender entry
        ''' per item. Nothing here checks that the to, from and text arrays have matching lengths.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendMultipleSMS2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMultipleSMS2(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from() As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByRef recId() As Long, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef status() As Byte) As Integer()
            ' Argument order is the same as in SendMultipleSMS, with the from array taking the
            ' sender slot.
            Dim results() As Object = Me.Invoke("SendMultipleSMS2", New Object() {username, password, [to], from, text, isflash, udh, recId, status})
            ' Out values are unpacked from slots 1 and 2, just as in SendMultipleSMS.
            recId = CType(results(1),Long())
            status = CType(results(2),Byte())
            Return CType(results(0),Integer())
        End Function
        
        Public Overloads Sub SendMultipleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from() As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte)
            Me.SendMultipleSMS2Async(username, password, [to], from, text, isflash, udh, recId, status, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form; status keeps its base64 encoding only through the method's metadata, so the
        ''' array is passed as is.
        ''' </summary>
        Public Overloads Sub SendMultipleSMS2Async(ByVal username As String, ByVal password As String, ByVal [to]() As String, ByVal from() As String, ByVal text() As String, ByVal isflash As Boolean, ByVal udh As String, ByVal recId() As Long, ByVal status() As Byte, ByVal userState As Object)
            If (Me.SendMultipleSMS2OperationCompleted Is Nothing) Then
                Me.SendMultipleSMS2OperationCompleted = AddressOf Me.OnSendMultipleSMS2OperationCompleted
            End If
            Me.InvokeAsync("SendMultipleSMS2", New Object() {username, password, [to], from, text, isflash, udh, recId, status}, Me.SendMultipleSMS2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SendMultipleSMS2Completed when subscribed.
        ''' </summary>
        Private Sub OnSendMultipleSMS2OperationCompleted(ByVal arg As Object)
            If (Not (Me.SendMultipleSMS2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SendMultipleSMS2Completed(Me, New SendMultipleSMS2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the bulk list as BulkGridList items. Each item carries the BulksBL fields it
        ''' inherits plus BranchName and Number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBulk(ByVal username As String, ByVal password As String) As BulkGridList()
            ' Only credentials are sent; the list is not filtered on this side.
            Dim results() As Object = Me.Invoke("GetBulk", New Object() {username, password})
            Return CType(results(0),BulkGridList())
        End Function
        
        Public Overloads Sub GetBulkAsync(ByVal username As String, ByVal password As String)
            Me.GetBulkAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async GetBulk; the array arrives in GetBulkCompletedEventArgs.Result.
        ''' </summary>
        Public Overloads Sub GetBulkAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetBulkOperationCompleted Is Nothing) Then
                Me.GetBulkOperationCompleted = AddressOf Me.OnGetBulkOperationCompleted
            End If
            Me.InvokeAsync("GetBulk", New Object() {username, password}, Me.GetBulkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetBulkCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnGetBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBulkCompleted(Me, New GetBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same reply type as GetBulk under a separate operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSendBulk", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSendBulk(ByVal username As String, ByVal password As String) As BulkGridList()
            Dim results() As Object = Me.Invoke("GetSendBulk", New Object() {username, password})
            Return CType(results(0),BulkGridList())
        End Function
        
        Public Overloads Sub GetSendBulkAsync(ByVal username As String, ByVal password As String)
            Me.GetSendBulkAsync(username, password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async GetSendBulk with its own cached delegate.
        ''' </summary>
        Public Overloads Sub GetSendBulkAsync(ByVal username As String, ByVal password As String, ByVal userState As Object)
            If (Me.GetSendBulkOperationCompleted Is Nothing) Then
                Me.GetSendBulkOperationCompleted = AddressOf Me.OnGetSendBulkOperationCompleted
            End If
            Me.InvokeAsync("GetSendBulk", New Object() {username, password}, Me.GetSendBulkOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetSendBulkCompleted when subscribed.
        ''' </summary>
        Private Sub OnGetSendBulkOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSendBulkCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSendBulkCompleted(Me, New GetSendBulkCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same five inputs as GetBulkCount under another operation, returning one
        ''' Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetMobileCount", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMobileCount(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String) As Integer
            Dim results() As Object = Me.Invoke("GetMobileCount", New Object() {username, password, branch, rangeFrom, rangeTo})
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub GetMobileCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String)
            Me.GetMobileCountAsync(username, password, branch, rangeFrom, rangeTo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async GetMobileCount; the count is read from the event's Result.
        ''' </summary>
        Public Overloads Sub GetMobileCountAsync(ByVal username As String, ByVal password As String, ByVal branch As Integer, ByVal rangeFrom As String, ByVal rangeTo As String, ByVal userState As Object)
            If (Me.GetMobileCountOperationCompleted Is Nothing) Then
                Me.GetMobileCountOperationCompleted = AddressOf Me.OnGetMobileCountOperationCompleted
            End If
            Me.InvokeAsync("GetMobileCount", New Object() {username, password, branch, rangeFrom, rangeTo}, Me.GetMobileCountOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMobileCountCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnGetMobileCountOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMobileCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMobileCountCompleted(Me, New GetMobileCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Exposes cancellation of a pending async call. userState must be the same object passed
        ''' to the XxxAsync call. When cancelled, the Completed event still fires, with Cancelled
        ''' set, and reading Result then throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL counts as a local development endpoint. The constructor and the
        ''' Url setter use this test to switch default credentials on and off.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
            ' Nothing returns False before any Uri is built.
            If ((serviceUrl Is Nothing)  _
                        OrElse (serviceUrl Is String.Empty)) Then
                Return false
            End If
            ' System.Uri throws UriFormatException for text that is not an absolute URI, so a
            ' malformed configured URL fails here, in the constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(serviceUrl)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    

    ''' <summary>
    ''' Holds one branch record from GetBranchs. Each property maps to an element of the same name,
    ''' and a missing element leaves its field at the type default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Branchs

        ''' <summary>
        ''' Plain backing fields. The serializer writes them only through the public properties, so
        ''' these names never appear in the XML.
        ''' </summary>
        Private branchIDField As Integer

        Private numberCountField As Integer

        Private branchOwnerField As Integer

        Private branchNameField As String

        Public Property BranchID() As Integer
            Get
                Return Me.branchIDField
            End Get
            Set
                Me.branchIDField = value
            End Set
        End Property

        Public Property NumberCount() As Integer
            Get
                Return Me.numberCountField
            End Get
            Set
                Me.numberCountField = value
            End Set
        End Property

        Public Property BranchOwner() As Integer
            Get
                Return Me.branchOwnerField
            End Get
            Set
                Me.branchOwnerField = value
            End Set
        End Property

        Public Property BranchName() As String
            Get
                Return Me.branchNameField
            End Get
            Set
                Me.branchNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An empty root type. Its XmlInclude list registers BulksBL and BulkGridList, so the
    ''' serializer can place those subclasses wherever a BaseBL is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BulksBL)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BulkGridList)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BaseBL
    End Class

    ''' <summary>
    ''' Holds the full state of one bulk send as the service describes it. Bytes hold small codes
    ''' and Doubles hold amounts; none are interpreted here. XmlInclude of BulkGridList lets a
    ''' BulksBL-typed slot hold the richer subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BulkGridList)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BulksBL
        Inherits BaseBL

        Private bulkIDField As Integer

        Private userIDField As Integer

        Private tariffField As Double

        Private branchIDField As Integer

        ''' <summary>
        ''' Nullable, so a missing or nil BatchID stays Nothing instead of an empty Guid.
        ''' </summary>
        Private batchIDField As System.Nullable(Of Guid)

        Private bulkTypeField As Byte

        Private sendTypeField As Byte

        Private titleField As String

        Private bodyField As String

        Private bodyPartsField As Integer

        Private senderField As Integer

        Private rangeFromField As String

        Private rangeToField As String

        Private rowFromField As Integer

        Private numberRuleField As Byte

        Private numberTextField As String

        ''' <summary>
        ''' Not nullable, so a reply without this element leaves Date.MinValue here.
        ''' </summary>
        Private scheduleDateField As Date

        ''' <summary>
        ''' Nullable, unlike ScheduleDate, so a bulk with no send date keeps Nothing.
        ''' </summary>
        Private sentDateField As System.Nullable(Of Date)

        Private requestCountField As Integer

        Private sentCountField As Integer

        Private failedCountField As Integer

        Private periodField As Byte

        Private sendStatusField As Byte

        Private descriptionsField As String

        Private errorLogField As String

        Private bulkStatusField As Byte

        Private creditField As Double

        Private isMoneyBackField As Boolean

        Private moneyBackCountField As Integer

        Private moneyBackLevelField As Integer

        Private gIDField As String

        Private cGIDField As String

        Private fromGIDField As String

        Private notBlackListField As Boolean

        Private notifySMSField As Boolean

        Private mobileNumberNotifyField As String

        Public Property BulkID() As Integer
            Get
                Return Me.bulkIDField
            End Get
            Set
                Me.bulkIDField = value
            End Set
        End Property

        Public Property UserID() As Integer
            Get
                Return Me.userIDField
            End Get
            Set
                Me.userIDField = value
            End Set
        End Property

        Public Property Tariff() As Double
            Get
                Return Me.tariffField
            End Get
            Set
                Me.tariffField = value
            End Set
        End Property

        Public Property BranchID() As Integer
            Get
                Return Me.branchIDField
            End Get
            Set
                Me.branchIDField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable True makes a Nothing value serialize as an element marked xsi:nil rather than
        ''' being left out, and such an element reads back as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BatchID() As System.Nullable(Of Guid)
            Get
                Return Me.batchIDField
            End Get
            Set
                Me.batchIDField = value
            End Set
        End Property

        Public Property BulkType() As Byte
            Get
                Return Me.bulkTypeField
            End Get
            Set
                Me.bulkTypeField = value
            End Set
        End Property

        Public Property SendType() As Byte
            Get
                Return Me.sendTypeField
            End Get
            Set
                Me.sendTypeField = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property

        Public Property Body() As String
            Get
                Return Me.bodyField
            End Get
            Set
                Me.bodyField = value
            End Set
        End Property

        Public Property BodyParts() As Integer
            Get
                Return Me.bodyPartsField
            End Get
            Set
                Me.bodyPartsField = value
            End Set
        End Property

        Public Property Sender() As Integer
            Get
                Return Me.senderField
            End Get
            Set
                Me.senderField = value
            End Set
        End Property

        Public Property RangeFrom() As String
            Get
                Return Me.rangeFromField
            End Get
            Set
                Me.rangeFromField = value
            End Set
        End Property

        Public Property RangeTo() As String
            Get
                Return Me.rangeToField
            End Get
            Set
                Me.rangeToField = value
            End Set
        End Property

        Public Property RowFrom() As Integer
            Get
                Return Me.rowFromField
            End Get
            Set
                Me.rowFromField = value
            End Set
        End Property

        Public Property NumberRule() As Byte
            Get
                Return Me.numberRuleField
            End Get
            Set
                Me.numberRuleField = value
            End Set
        End Property

        Public Property NumberText() As String
            Get
                Return Me.numberTextField
            End Get
            Set
                Me.numberTextField = value
            End Set
        End Property

        Public Property ScheduleDate() As Date
            Get
                Return Me.scheduleDateField
            End Get
            Set
                Me.scheduleDateField = value
            End Set
        End Property

        ''' <summary>
        ''' Same nil handling as BatchID: a nil SentDate element reads back as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property SentDate() As System.Nullable(Of Date)
            Get
                Return Me.sentDateField
            End Get
            Set
                Me.sentDateField = value
            End Set
        End Property

        Public Property RequestCount() As Integer
            Get
                Return Me.requestCountField
            End Get
            Set
                Me.requestCountField = value
            End Set
        End Property

        Public Property SentCount() As Integer
            Get
                Return Me.sentCountField
            End Get
            Set
                Me.sentCountField = value
            End Set
        End Property

        Public Property FailedCount() As Integer
            Get
                Return Me.failedCountField
            End Get
            Set
                Me.failedCountField = value
            End Set
        End Property

        Public Property Period() As Byte
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property

        Public Property SendStatus() As Byte
            Get
                Return Me.sendStatusField
            End Get
            Set
                Me.sendStatusField = value
            End Set
        End Property

        Public Property Descriptions() As String
            Get
                Return Me.descriptionsField
            End Get
            Set
                Me.descriptionsField = value
            End Set
        End Property

        Public Property ErrorLog() As String
            Get
                Return Me.errorLogField
            End Get
            Set
                Me.errorLogField = value
            End Set
        End Property

        Public Property BulkStatus() As Byte
            Get
                Return Me.bulkStatusField
            End Get
            Set
                Me.bulkStatusField = value
            End Set
        End Property

        Public Property Credit() As Double
            Get
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property

        Public Property IsMoneyBack() As Boolean
            Get
                Return Me.isMoneyBackField
            End Get
            Set
                Me.isMoneyBackField = value
            End Set
        End Property

        Public Property MoneyBackCount() As Integer
            Get
                Return Me.moneyBackCountField
            End Get
            Set
                Me.moneyBackCountField = value
            End Set
        End Property

        Public Property MoneyBackLevel() As Integer
            Get
                Return Me.moneyBackLevelField
            End Get
            Set
                Me.moneyBackLevelField = value
            End Set
        End Property

        Public Property GID() As String
            Get
                Return Me.gIDField
            End Get
            Set
                Me.gIDField = value
            End Set
        End Property

        Public Property CGID() As String
            Get
                Return Me.cGIDField
            End Get
            Set
                Me.cGIDField = value
            End Set
        End Property

        Public Property FromGID() As String
            Get
                Return Me.fromGIDField
            End Get
            Set
                Me.fromGIDField = value
            End Set
        End Property

        Public Property NotBlackList() As Boolean
            Get
                Return Me.notBlackListField
            End Get
            Set
                Me.notBlackListField = value
            End Set
        End Property

        Public Property NotifySMS() As Boolean
            Get
                Return Me.notifySMSField
            End Get
            Set
                Me.notifySMSField = value
            End Set
        End Property

        Public Property MobileNumberNotify() As String
            Get
                Return Me.mobileNumberNotifyField
            End Get
            Set
                Me.mobileNumberNotifyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The row type returned by GetBulk and GetSendBulk. It adds BranchName and Number to
    ''' everything inherited from BulksBL.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BulkGridList
        Inherits BulksBL

        ''' <summary>
        ''' The derived fields are written after the inherited ones in the XML, because the
        ''' serializer orders base members first.
        ''' </summary>
        Private branchNameField As String

        Private numberField As String

        Public Property BranchName() As String
            Get
                Return Me.branchNameField
            End Get
            Set
                Me.branchNameField = value
            End Set
        End Property

        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One reception row for a single message. Every field, dates and statuses included, is a
    ''' String, so no parsing or validation happens when a reply is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MsgReceptions

        Private recNumberField As String

        ''' <summary>
        ''' SendDate is kept as text; turning it into a Date is left to the caller, using whatever
        ''' format the service sends.
        ''' </summary>
        Private sendDateField As String

        Private recStatusField As String

        Private deliveryStatusField As String

        Private recIDField As String

        Public Property RecNumber() As String
            Get
                Return Me.recNumberField
            End Get
            Set
                Me.recNumberField = value
            End Set
        End Property

        Public Property SendDate() As String
            Get
                Return Me.sendDateField
            End Get
            Set
                Me.sendDateField = value
            End Set
        End Property

        Public Property RecStatus() As String
            Get
                Return Me.recStatusField
            End Get
            Set
                Me.recStatusField = value
            End Set
        End Property

        Public Property DeliveryStatus() As String
            Get
                Return Me.deliveryStatusField
            End Get
            Set
                Me.deliveryStatusField = value
            End Set
        End Property

        Public Property RecID() As String
            Get
                Return Me.recIDField
            End Get
            Set
                Me.recIDField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One reception row of a bulk send. It adds OpID and BulkID to the MsgReceptions fields, with
    ''' all values held as strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BulkReceptions

        Private recNumberField As String

        Private sendDateField As String

        Private recStatusField As String

        Private deliveryStatusField As String

        Private opIDField As String

        ''' <summary>
        ''' BulkID is a String here, while BulksBL.BulkID is an Integer, so comparing the two needs
        ''' a conversion.
        ''' </summary>
        Private bulkIDField As String

        Private recIDField As String

        Public Property RecNumber() As String
            Get
                Return Me.recNumberField
            End Get
            Set
                Me.recNumberField = value
            End Set
        End Property

        Public Property SendDate() As String
            Get
                Return Me.sendDateField
            End Get
            Set
                Me.sendDateField = value
            End Set
        End Property

        Public Property RecStatus() As String
            Get
                Return Me.recStatusField
            End Get
            Set
                Me.recStatusField = value
            End Set
        End Property

        Public Property DeliveryStatus() As String
            Get
                Return Me.deliveryStatusField
            End Get
            Set
                Me.deliveryStatusField = value
            End Set
        End Property

        Public Property OpID() As String
            Get
                Return Me.opIDField
            End Get
            Set
                Me.opIDField = value
            End Set
        End Property

        Public Property BulkID() As String
            Get
                Return Me.bulkIDField
            End Get
            Set
                Me.bulkIDField = value
            End Set
        End Property

        Public Property RecID() As String
            Get
                Return Me.recIDField
            End Get
            Set
                Me.recIDField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBranchsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the reply slots in the order Invoke returned them; Result reads slot 0.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As Branchs()
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled. If the call failed, it throws a TargetInvocationException wrapping
                ' the original error. Either way, Result never returns stale data.
                Me.RaiseExceptionIfNecessary
                ' Like the blocking call, this yields Nothing when the service sent no array.
                Return CType(Me.results(0),Branchs())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddBranchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Unboxes slot 0 to Integer. A reply with no value would already have failed inside the
        ''' base class.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                ' The guard runs on every read, so reading Result twice after an error throws
                ' twice.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RemoveBranchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBulkCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddBulkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Returns the bulk creation reply from slot 0 after the same error and cancellation guard.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddBulk2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AddNewBulkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBulkReceptionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Typed view of slot 0 as the reception row array.
        ''' </summary>
        Public ReadOnly Property Result() As BulkReceptions()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BulkReceptions())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UpdateBulkDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessagesReceptionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Typed view of slot 0 as the message reception row array.
        ''' </summary>
        Public ReadOnly Property Result() As MsgReceptions()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),MsgReceptions())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RemoveBulkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBulkStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Slot 0 is the method's own return value; the three ByRef outputs follow in slots 1 to 3.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        ''' <summary>
        ''' The sent count, taken from slot 1. This is the async counterpart of the sent ByRef in
        ''' GetBulkStatus.
        ''' </summary>
        Public ReadOnly Property sent() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property

        ''' <summary>
        ''' Slot 2 holds the failed count.
        ''' </summary>
        Public ReadOnly Property failed() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property

        ''' <summary>
        ''' Slot 3 holds the status byte.
        ''' </summary>
        Public ReadOnly Property status() As Byte
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Byte)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTotalSentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTodaySentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendMultipleSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Slot 0 holds the per-message Integer array of SendMultipleSMS.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property

        ''' <summary>
        ''' Slot 1 holds the recId array that the blocking call writes back through ByRef.
        ''' </summary>
        Public ReadOnly Property recId() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long())
            End Get
        End Property

        ''' <summary>
        ''' Slot 2 holds the status bytes, decoded from base64 by the serializer before they get
        ''' here.
        ''' </summary>
        Public ReadOnly Property status() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendMultipleSMS2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Same slot layout as SendMultipleSMSCompletedEventArgs, since both operations share a
        ''' reply shape.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property

        Public ReadOnly Property recId() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long())
            End Get
        End Property

        Public ReadOnly Property status() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Byte())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetBulkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Slot 0 cast to BulkGridList(). Each item already has its derived type from the
        ''' serializer.
        ''' </summary>
        Public ReadOnly Property Result() As BulkGridList()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BulkGridList())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSendBulkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As BulkGridList()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BulkGridList())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMobileCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Slot 0 unboxed to the Integer count.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    
    ''' <summary>
    ''' One handler delegate type per Completed event. The sender is the proxy instance, and e
    ''' carries the typed result. Handlers run on the context captured when the Async call began.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddBranchCompletedEventHandler(ByVal sender As Object, ByVal e As AddBranchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddBulk2CompletedEventHandler(ByVal sender As Object, ByVal e As AddBulk2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddBulkCompletedEventHandler(ByVal sender As Object, ByVal e As AddBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddNewBulkCompletedEventHandler(ByVal sender As Object, ByVal e As AddNewBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AddNumberCompletedEventHandler(ByVal sender As Object, ByVal e As AddNumberCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for GetBranchsCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBranchsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBranchsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkReceptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkReceptionsCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for GetBulkStatusCompleted, whose arguments also expose sent, failed and status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesReceptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesReceptionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMobileCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetMobileCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSendBulkCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetTodaySentCompletedEventHandler(ByVal sender As Object, ByVal e As GetTodaySentCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetTotalSentCompletedEventHandler(ByVal sender As Object, ByVal e As GetTotalSentCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveBranchCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveBranchCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveBulkCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveBulkCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMultipleSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendMultipleSMS2CompletedEventArgs)
    
    ''' <summary>
    ''' Handler for SendMultipleSMSCompleted, whose arguments also expose recId and status.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendMultipleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendMultipleSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub UpdateBulkDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBulkDeliveryCompletedEventArgs)
    
End Namespace

Namespace RALVELIN.SMS.WS_MeliPayamak_Recive
    
    ''' <summary>
    ''' Handler delegates for the receive-side operations. Each one pairs a sender with the
    ''' event-argument type named in its signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ChangeMessageIsReadCompletedEventHandler(ByVal sender As Object, ByVal e As ChangeMessageIsReadCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetLatestReceiveMsgCompletedEventHandler(ByVal sender As Object, ByVal e As GetLatestReceiveMsgCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessageStrCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStrCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesAfterIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesAfterIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesAfterIDJsonCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesAfterIDJsonCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesByDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesFilterByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesFilterByDateCompletedEventArgs)
    
    ''' <summary>
    ''' Declared in this namespace with the same name as the delegate in the first namespace, so
    ''' code that imports both namespaces must qualify it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesReceptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesReceptionsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessagesWithChangeIsReadCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesWithChangeIsReadCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetOutBoxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetOutBoxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUsersMessagesByDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersMessagesByDateCompletedEventArgs)
    
    ''' <summary>
    ''' Names a message location and is serialized by member name, not by number. A reply carrying
    ''' any other name fails to deserialize.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0")>  _
    Public Enum MessageLocation
        
        ''' <summary>
        ''' With no explicit values, the members take 0 to 3 in declaration order. Reordering them
        ''' changes the numbers but not the XML.
        ''' </summary>
        Received
        
        Sent
        
        Removed
        
        ''' <summary>
        ''' The last member. Adding a member here requires the service to accept the new name.
        ''' </summary>
        Deleted
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveMessages2CompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMessages2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub RemoveMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As RemoveMessagesCompletedEventArgs)
    
End Namespace

Namespace RALVELIN.SMS.WS_MeliPayamak_Send
    
    ''' <summary>
    ''' Handler delegates for the send-side operations, one per Completed event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveries2CompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveries2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveries3CompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveries3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveriesCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveriesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDelivery2CompletedEventHandler(ByVal sender As Object, ByVal e As GetDelivery2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveryCompletedEventArgs)
    
    ''' <summary>
    ''' Shares its name with a delegate in the receive namespace but refers to this namespace's own
    ''' event-argument type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMultiDelivery2CompletedEventHandler(ByVal sender As Object, ByVal e As GetMultiDelivery2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMultiDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetMultiDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSmsPriceCompletedEventHandler(ByVal sender As Object, ByVal e As GetSmsPriceCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendByBaseNumber2CompletedEventHandler(ByVal sender As Object, ByVal e As SendByBaseNumber2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendByBaseNumber3CompletedEventHandler(ByVal sender As Object, ByVal e As SendByBaseNumber3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendByBaseNumberCompletedEventHandler(ByVal sender As Object, ByVal e As SendByBaseNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSimpleSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleSMS2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSimpleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendWithDomainCompletedEventHandler(ByVal sender As Object, ByVal e As SendWithDomainCompletedEventArgs)
    
    ''' <summary>
    ''' The lowercase name is kept exactly as declared, so the event-argument type it refers to must
    ''' use the same casing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
End Namespace
