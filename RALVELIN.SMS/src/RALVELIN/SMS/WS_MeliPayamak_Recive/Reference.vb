' Defines the XML data shapes and asynchronous result holders for a web-service client that reads
' received messages. LatestMsgReport and MsgReceptions are plain property bags. XmlSerializer
' creates them through their public parameterless constructors and fills them from response
' elements through their read/write properties. Each CompletedEventArgs class is given an object
' array by code in the same assembly when an asynchronous call ends. Its Result property first
' rethrows any recorded failure or cancellation, then converts the array's first element to that
' operation's return type. Option Strict Off lets the file use implicit narrowing and late-bound
' conversions, though the Result getters convert explicitly.
Option Strict Off
Option Explicit On

Namespace RALVELIN.SMS.WS_MeliPayamak_Recive
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessagesBL))>  _
    Partial Public Class BaseBL
        
        ''' <summary>
        ''' BaseBL declares no members of its own. Its XmlInclude attribute registers MessagesBL, so
        ''' the serializer can read or write a MessagesBL wherever BaseBL is the declared type.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class LatestMsgReport
        
        ''' <summary>
        ''' Each backing field keeps its default until the serializer assigns it: 0 for MsgID and
        ''' Parts, Nothing for the strings and Date.MinValue for SendDate. A response that omits an
        ''' element therefore leaves the default rather than raising an error.
        ''' </summary>
        Private MsgIDField As Long
        
        Private BodyField As String
        
        Private PartsField As Integer
        
        ''' <summary>
        ''' Because SendDate is a Date, XmlSerializer parses the element text as an XML dateTime.
        ''' Text that does not parse makes the whole deserialization throw before this object
        ''' reaches the caller.
        ''' </summary>
        Private SendDateField As Date
        
        Private SenderField As String
        
        Private ReceiverField As String
        
        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor so it can create the object
        ''' before assigning properties from the response.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub
        
        ''' <summary>
        ''' The getters and setters only store and return the value without validation, so Nothing,
        ''' negative numbers or empty text are kept exactly as given.
        ''' </summary>
        Public Property MsgID() As Long
            Get
                Return Me.MsgIDField
            End Get
            Set
                Me.MsgIDField = value
            End Set
        End Property
        
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                Me.BodyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Parts is stored as received; nothing in this class ties it to the length of Body.
        ''' </summary>
        Public Property Parts() As Integer
            Get
                Return Me.PartsField
            End Get
            Set
                Me.PartsField = value
            End Set
        End Property
        
        Public Property SendDate() As Date
            Get
                Return Me.SendDateField
            End Get
            Set
                Me.SendDateField = value
            End Set
        End Property
        
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                Me.SenderField = value
            End Set
        End Property
        
        Public Property Receiver() As String
            Get
                Return Me.ReceiverField
            End Get
            Set
                Me.ReceiverField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class MsgReceptions
        
        ''' <summary>
        ''' Every field here is a String, SendDate included, so unlike LatestMsgReport no date or
        ''' number parsing happens during deserialization. Callers get the raw text and must convert
        ''' it themselves, and an absent element leaves Nothing.
        ''' </summary>
        Private RecNumberField As String
        
        Private SendDateField As String
        
        Private RecStatusField As String
        
        Private DeliveryStatusField As String
        
        Private RecIDField As String
        
        Public Sub New()
            MyBase.New()
        End Sub
        
        Public Property RecNumber() As String
            Get
                Return Me.RecNumberField
            End Get
            Set
                Me.RecNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Since this SendDate is text, sorting or comparing by it compares characters, not points
        ''' in time.
        ''' </summary>
        Public Property SendDate() As String
            Get
                Return Me.SendDateField
            End Get
            Set
                Me.SendDateField = value
            End Set
        End Property
        
        Public Property RecStatus() As String
            Get
                Return Me.RecStatusField
            End Get
            Set
                Me.RecStatusField = value
            End Set
        End Property
        
        Public Property DeliveryStatus() As String
            Get
                Return Me.DeliveryStatusField
            End Get
            Set
                Me.DeliveryStatusField = value
            End Set
        End Property
        
        Public Property RecID() As String
            Get
                Return Me.RecIDField
            End Get
            Set
                Me.RecIDField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetInboxCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return values of the finished call; only the first element is ever read, by
        ''' Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly. The base constructor records
        ''' the exception, the cancelled flag and the caller's state object, which Result checks
        ''' before it touches results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping the
                ' recorded error if there is one, otherwise an InvalidOperationException if the
                ' call was cancelled. So results is read only after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' Because results holds Object, CType goes through the Visual Basic runtime
                ' conversion. A boxed Integer comes back unchanged, Nothing becomes 0, and numeric
                ' text such as "7" becomes 7. A missing value therefore looks the same as a count
                ' of zero.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetOutBoxCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference is stored as given, not copied, so it must stay unchanged after
            ' the args are built.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                ' A failure or cancellation surfaces here as an exception when Result is first
                ' read, not when the completion event is raised. Handlers should check Error and
                ' Cancelled first if they want to avoid the throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' For an array target, CType is a reference cast. Nothing stays Nothing, an
                ' element of any other type throws InvalidCastException, and the returned array is
                ' the same instance held in results.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessagesWithChangeIsReadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Every handler attached to the completion event sees this same args object, so all of
            ' them share the stored array.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' Result keeps no cache; each read repeats the error check and the cast, and
                ' returns the same array instance every time.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ChangeMessageIsReadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' If results has no elements, results(0) throws IndexOutOfRangeException after the
                ' error check passes; if results is Nothing, the read throws
                ' NullReferenceException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessagesByDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty array and Nothing are different outcomes here: the first means the call
                ' returned no items, the second that no array was returned.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessagesFilterByDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' Elements of the returned array are declared as MessagesBL, and the serializer
                ' may place MessagesBL instances inside it through the XmlInclude on BaseBL.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetUsersMessagesByDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' Callers that loop over this array should test it for Nothing first, because a
                ' reference cast of Nothing gives Nothing rather than an empty array.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessageStrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting Object to String uses the runtime conversion. Nothing stays Nothing,
                ' a string is returned as is, and other values become their string form instead of
                ' failing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RemoveMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The count or status number comes back as an Integer, with the same Nothing-to-0
                ' rule as the other Integer results.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RemoveMessages2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The same rule holds here: a recorded error or cancellation is thrown before
                ' results(0) is converted.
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
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MsgReceptions()
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned MsgReceptions objects carry only text fields, so no further parsing
                ' happened when they were built.
                Return CType(Me.results(0),MsgReceptions())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessagesAfterIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' The first element is cast to a MessagesBL array; an element of any other type
                ' throws InvalidCastException here rather than at the call site.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMessagesAfterIDJsonCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The result is returned as raw text and is not parsed here. Decoding it is left
                ' to the caller, and Nothing is passed through unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLatestReceiveMsgCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As LatestMsgReport
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast returns a single LatestMsgReport by reference. It is Nothing when no
                ' report was returned, so callers should test before reading MsgID or Body.
                Return CType(Me.results(0),LatestMsgReport)
            End Get
        End Property
    End Class
    
End Namespace
