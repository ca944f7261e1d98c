' Defines the message shapes and asynchronous-completion types for calling an SMS web service over
' SOAP. Plain property classes are read from and written to XML by XmlSerializer in one fixed
' namespace. A set of event-argument classes each wrap the results array of one finished
' asynchronous call, alongside matching handler delegates and one enum. The data classes reach a
' handler inside element 0 of an event-argument results array. The handler gets that wrapper
' through its delegate and reads Result, which rethrows any stored error or cancellation before
' casting. Option Strict Off lets those Object-to-typed casts compile as late-bound conversions.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_SmsApp
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Messages
        
        ''' <summary>
        ''' Backing store for MessageID; a Long starts at 0, so a message whose XML omits this
        ''' element reads back as ID 0 rather than as missing.
        ''' </summary>
        Private MessageIDField As Long
        
        ''' <summary>
        ''' RecipientNumber and SenderNumber are plain strings, and no format or length is checked
        ''' anywhere in this class.
        ''' </summary>
        Private RecipientNumberField As String
        
        Private SenderNumberField As String
        
        Private BodyField As String
        
        ''' <summary>
        ''' Kept as a String, so the date text is carried exactly as received and nothing here
        ''' parses or validates it; ReciveMessageViewModel adds a typed Date beside a field of the
        ''' same name.
        ''' </summary>
        Private ReceiveDateField As String
        
        '''<remarks/>
        Public Property MessageID() As Long
            Get
                ' Each property in these data classes only reads or writes its backing field with
                ' no checks, so any value, including Nothing for the strings, is accepted and
                ' returned unchanged.
                Return Me.MessageIDField
            End Get
            Set
                Me.MessageIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecipientNumber() As String
            Get
                Return Me.RecipientNumberField
            End Get
            Set
                Me.RecipientNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SenderNumber() As String
            Get
                Return Me.SenderNumberField
            End Get
            Set
                Me.SenderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                Me.BodyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceiveDate() As String
            Get
                Return Me.ReceiveDateField
            End Get
            Set
                Me.ReceiveDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RequestDelivery
        
        ''' <summary>
        ''' RequestDelivery holds two independent Long values, statusId and statusCount, with no
        ''' rule linking them enforced here; RequestInfo carries an array of these in
        ''' deliveryReport.
        ''' </summary>
        Private statusIdField As Long
        
        Private statusCountField As Long
        
        '''<remarks/>
        Public Property statusId() As Long
            Get
                Return Me.statusIdField
            End Get
            Set
                Me.statusIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statusCount() As Long
            Get
                Return Me.statusCountField
            End Get
            Set
                Me.statusCountField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class RequestInfo
        
        ''' <summary>
        ''' Request identifier; as a Long it is 0 both when never set and when the XML left it out.
        ''' </summary>
        Private idField As Long
        
        Private senderNumberField As String
        
        Private messageField As String
        
        ''' <summary>
        ''' Typed as Date, so XmlSerializer must be able to read the XML value as a date; unlike the
        ''' String dates in Messages, malformed text fails during deserialization instead of being
        ''' kept.
        ''' </summary>
        Private sendDateField As Date
        
        Private totalSmsField As Integer
        
        ''' <summary>
        ''' price is an Integer, so a fractional amount cannot be held here; compare
        ''' GetCreditCompletedEventArgs, whose Result is a Double.
        ''' </summary>
        Private priceField As Integer
        
        ''' <summary>
        ''' status and statusDescription are separate fields; nothing here keeps the text in step
        ''' with the number.
        ''' </summary>
        Private statusField As Integer
        
        Private statusDescriptionField As String
        
        ''' <summary>
        ''' Array of RequestDelivery entries; it stays Nothing when unset, so callers must check
        ''' before looping, and an empty array and Nothing are distinct states.
        ''' </summary>
        Private deliveryReportField() As RequestDelivery
        
        '''<remarks/>
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property senderNumber() As String
            Get
                Return Me.senderNumberField
            End Get
            Set
                Me.senderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property sendDate() As Date
            Get
                Return Me.sendDateField
            End Get
            Set
                Me.sendDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property totalSms() As Integer
            Get
                Return Me.totalSmsField
            End Get
            Set
                Me.totalSmsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property price() As Integer
            Get
                Return Me.priceField
            End Get
            Set
                Me.priceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property statusDescription() As String
            Get
                Return Me.statusDescriptionField
            End Get
            Set
                Me.statusDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property deliveryReport() As RequestDelivery()
            Get
                Return Me.deliveryReportField
            End Get
            Set
                ' Stores the caller's array reference itself, so changing that array afterwards
                ' also changes what this object reports.
                Me.deliveryReportField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ReciveMessageViewModel
        
        ''' <summary>
        ''' Repeats the five members of Messages with the same names and types and adds
        ''' ReceiveDateOriginal; the two classes share no base type, so code moving data between
        ''' them must copy each property.
        ''' </summary>
        Private MessageIDField As Long
        
        Private RecipientNumberField As String
        
        Private SenderNumberField As String
        
        Private BodyField As String
        
        Private ReceiveDateField As String
        
        ''' <summary>
        ''' Date counterpart of the ReceiveDate string; the two are stored separately and nothing
        ''' here derives one from the other, so they can disagree.
        ''' </summary>
        Private ReceiveDateOriginalField As Date
        
        '''<remarks/>
        Public Property MessageID() As Long
            Get
                Return Me.MessageIDField
            End Get
            Set
                Me.MessageIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecipientNumber() As String
            Get
                Return Me.RecipientNumberField
            End Get
            Set
                Me.RecipientNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SenderNumber() As String
            Get
                Return Me.SenderNumberField
            End Get
            Set
                Me.SenderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                Me.BodyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceiveDate() As String
            Get
                Return Me.ReceiveDateField
            End Get
            Set
                Me.ReceiveDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReceiveDateOriginal() As Date
            Get
                Return Me.ReceiveDateOriginalField
            End Get
            Set
                Me.ReceiveDateOriginalField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class SendSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array handed over when the call finishes; only element 0 is ever read, and the
        ''' constructor keeps the array reference rather than a copy.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build one; exception, cancelled and
        ''' userState go to the base class, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                ' Must come before the cast: if the call failed this throws a
                ' TargetInvocationException wrapping Error, and if it was cancelled an
                ' InvalidOperationException, so Result is never read from an unfinished call.
                ' Handlers that test Error and Cancelled first avoid these throws.
                Me.RaiseExceptionIfNecessary
                ' Cast of element 0; an element that is not a Long array throws
                ' InvalidCastException, while Nothing comes back as Nothing.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class SendSMS2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                ' Same order as in SendSMSCompletedEventArgs: check the stored outcome, then cast
                ' element 0 to a Long array.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetMessageStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' An Integer array, unlike the Long arrays of the send results; a Long array in
                ' element 0 would fail this cast with InvalidCastException, because arrays are not
                ' converted element by element.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to Double; with a value-type target, Nothing becomes 0
                ' instead of throwing, so a missing value reads the same as a real zero.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class CheckMessageIDsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty array and Nothing both pass this cast, so callers checking Length must
                ' test for Nothing first.
                Return CType(Me.results(0),Long())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetReceiveMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Messages()
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast to an array of Messages, whose ReceiveDate values are still
                ' unparsed text.
                Return CType(Me.results(0),Messages())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetReceiveMessages2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ReciveMessageViewModel()
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be an array of ReciveMessageViewModel; an array of Messages,
                ' though it has matching members, fails this cast because the types are unrelated.
                Return CType(Me.results(0),ReciveMessageViewModel())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetCountForPostalCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer target: Nothing in element 0 converts to 0, so a zero count and an
                ' absent result look alike.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class SendBulkSmsToPostalCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Long target, with the same Nothing-to-0 behaviour as the other value-type
                ' results.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetBulkRequestInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RequestInfo
            Get
                Me.RaiseExceptionIfNecessary
                ' A single RequestInfo rather than an array; its deliveryReport may itself be
                ' Nothing.
                Return CType(Me.results(0),RequestInfo)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetNewsListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As News()
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast to an array of News; any other array type there throws
                ' InvalidCastException.
                Return CType(Me.results(0),News())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class CancelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer array, the same element type as
                ' GetMessageStatusCompletedEventArgs.Result.
                Return CType(Me.results(0),Integer())
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Partial Public Class GetPaymentUrlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String target: under Option Strict Off a non-String element is converted to its
                ' text form instead of throwing, and Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate pairs sender with one event-argument class, so a handler written for one
    ''' operation cannot be attached where another is expected without a type mismatch.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSMS2CompletedEventHandler(ByVal sender As Object, ByVal e As SendSMS2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CheckMessageIDsCompletedEventHandler(ByVal sender As Object, ByVal e As CheckMessageIDsCompletedEventArgs)
    
    ''' <summary>
    ''' GetReceiveMessages and GetReceiveMessages2 need separate delegates because their results
    ''' differ: an array of Messages versus an array of ReciveMessageViewModel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetReceiveMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetReceiveMessages2CompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveMessages2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMessageStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessageStatusCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers of this type receive a Double result, where zero may also mean an absent value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkSmsToPostalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkSmsToPostalCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCountForPostalCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountForPostalCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetNewsListCompletedEventHandler(ByVal sender As Object, ByVal e As GetNewsListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CancelCompletedEventHandler(ByVal sender As Object, ByVal e As CancelCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers of this type receive a single RequestInfo object rather than an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBulkRequestInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetBulkRequestInfoCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers of this type receive a String result from element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPaymentUrlCompletedEventHandler(ByVal sender As Object, ByVal e As GetPaymentUrlCompletedEventArgs)
    
    ''' <summary>
    ''' XmlSerializer writes and reads these members by name, so renaming one changes the XML text
    ''' and breaks matching with the service, while reordering only changes the underlying numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum SendType
        
        ''' <summary>
        ''' Implicit value 0, which is also the value of any SendType variable never assigned.
        ''' </summary>
        AllNumbers
        
        ''' <summary>
        ''' Implicit value 1.
        ''' </summary>
        RandomNumbers
        
        ''' <summary>
        ''' Implicit value 2; XML text that matches none of the three names fails deserialization.
        ''' </summary>
        SortingNumbers
    End Enum
End Namespace
