' Defines the data types a client of an XML web service uses for text-message calls. ReceiveSMS is
' a serializable record for one received message. Each operation has an AsyncCompletedEventArgs
' subclass that keeps the raw results array from an asynchronous call and exposes a typed Result,
' paired with a delegate that handlers for that operation's completion event must match. The four
' enums are option values that travel as XML text. A handler should check Error and Cancelled
' before reading Result, because reading it after a failed or cancelled call throws instead of
' returning a value.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_Sepahan
    
    ''' <summary>
    ''' XmlSerializer maps each public read/write property of this class to an XML element of the
    ''' same name, in the namespace given by the XmlType attribute. Renaming or re-casing a property
    ''' therefore changes the wire name, and the server's data would no longer fill it. The class
    ''' has no explicit constructor, so the implicit public parameterless one is what the serializer
    ''' uses. Every value except Error is kept as a String, so any date, time or read-flag parsing
    ''' is left to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class ReceiveSMS
        
        Private receiveNumberField As String
        
        Private smsTextField As String
        
        ''' <summary>
        ''' The date is held as raw text, not as a DateTime, so no date validation happens on
        ''' deserialization.
        ''' </summary>
        Private dateField As String
        
        Private timeField As String
        
        ''' <summary>
        ''' unRead and read are separate strings, and nothing here keeps them consistent with each
        ''' other.
        ''' </summary>
        Private unReadField As String
        
        Private readField As String
        
        Private reciveCodeField As String
        
        Private fromNumberField As String
        
        ''' <summary>
        ''' An Integer field defaults to 0, so Error reads 0 whenever the response carries no Error
        ''' element.
        ''' </summary>
        Private errorField As Integer
        
        Public Property ReceiveNumber() As String
            Get
                Return Me.receiveNumberField
            End Get
            Set
                Me.receiveNumberField = value
            End Set
        End Property
        
        Public Property SmsText() As String
            Get
                Return Me.smsTextField
            End Get
            Set
                Me.smsTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets are needed because Date is a Visual Basic keyword, but the property name,
        ''' and so the XML element name, stays Date.
        ''' </summary>
        Public Property [Date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property Time() As String
            Get
                Return Me.timeField
            End Get
            Set
                Me.timeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The lower-case first letter is part of the element name the serializer matches, so
        ''' changing the case would stop this value from being filled.
        ''' </summary>
        Public Property unRead() As String
            Get
                Return Me.unReadField
            End Get
            Set
                Me.unReadField = value
            End Set
        End Property
        
        Public Property Read() As String
            Get
                Return Me.readField
            End Get
            Set
                Me.readField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The spelling is kept as it stands because the serializer matches it against the element
        ''' name in the response.
        ''' </summary>
        Public Property reciveCode() As String
            Get
                Return Me.reciveCodeField
            End Get
            Set
                Me.reciveCodeField = value
            End Set
        End Property
        
        Public Property FromNumber() As String
            Get
                Return Me.fromNumberField
            End Get
            Set
                Me.fromNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the Error keyword, and the element name remains Error. The value is
        ''' carried as an Integer, unlike the other String members of this record.
        ''' </summary>
        Public Property [Error]() As Integer
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous send whose return value is an array of Long. The base
    ''' class stores the exception, cancelled flag and user state, and this class adds only the
    ''' results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This is the object array from the web-service invoke, and only element 0, the method's
        ''' return value, is read.
        ''' </summary>
        Private resultsField() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in the same assembly can build these arguments,
        ''' normally the client that raises the completion event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary runs before the cast, so a failed call surfaces as a
        ''' TargetInvocationException that wraps Error, and a cancelled call surfaces as an
        ''' InvalidOperationException. No half-filled value is returned. The cast then treats
        ''' element 0 as a Long array and does not convert each element.
        ''' </summary>
        Public ReadOnly Property Result() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Long())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the previous class, but the return value is a single Long.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSingleSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' With Option Strict Off, this CType on an Object compiles to a VB runtime conversion. If
        ''' element 0 were Nothing, the result would be 0, not an exception, so a 0 here does not by
        ''' itself show that the server sent a value.
        ''' </summary>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the result of the credit query, which arrives as a String rather than a number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Converting Nothing to String yields Nothing, so callers should expect a null Result as
        ''' well as an empty one.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a ReceiveSMS array returned by the number-filtered receive call, and each element is a
    ''' deserialized ReceiveSMS record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReceiveSMSWithNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' The cast only reinterprets element 0 as ReceiveSMS(). An absent array stays Nothing, so
        ''' callers must null-check before looping.
        ''' </summary>
        Public ReadOnly Property Result() As ReceiveSMS()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),ReceiveSMS())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The result is a nullable Boolean, so it has three states: True, False, or no value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReadReceiveSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Element 0 is unboxed into Nullable(Of Boolean). Nothing becomes a Result with HasValue
        ''' False, while a boxed True becomes a Result with Value True.
        ''' </summary>
        Public ReadOnly Property Result() As System.Nullable(Of Boolean)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),System.Nullable(Of Boolean))
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the Integer returned by the delete-received-message call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteReceiveSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' As with the other Integer results, CType turns a Nothing element 0 into 0.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps an Integer array. Its shape matches GetLastDelivery and GetAllDelivery, and only the
    ''' operation it belongs to tells them apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' The exception check comes first, so the cast is never reached after a failed call.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the Integer array returned by the last-delivery query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLastDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Reads element 0 as an Integer array after the error and cancel check.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The single-delivery variant returns one Integer instead of an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSingleDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' A Nothing element 0 converts to 0 here, so a missing value cannot be told apart from a
        ''' real zero.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the Integer array from the all-delivery query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Same guard-then-cast sequence as the other array results.
        ''' </summary>
        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the ReceiveSMS array returned by the read-received-messages query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReadReceiveSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' The array may be Nothing if the response carried none, so guard before indexing.
        ''' </summary>
        Public ReadOnly Property Result() As ReceiveSMS()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),ReceiveSMS())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the ReceiveSMS array from the general receive call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetReceiveSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Reading Result repeats the exception check on every access, so a failed call throws each
        ''' time.
        ''' </summary>
        Public ReadOnly Property Result() As ReceiveSMS()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),ReceiveSMS())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the Integer total returned by the count-all call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCountAllCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' For example, a boxed 12 in element 0 yields 12, while Nothing yields 0.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the Integer returned by the count call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Same Integer conversion as the count-all result.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The class name keeps the doubled "aa" because it is paired by name with its delegate and the
    ''' matching operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReceiveMessaageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Returns the messages as ReceiveSMS records, and each record's Error field can carry a
        ''' per-message code.
        ''' </summary>
        Public ReadOnly Property Result() As ReceiveSMS()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),ReceiveSMS())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the Integer returned when a message is scheduled for later sending.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendFutureSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Throws instead of returning if the scheduling call failed or was cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the Integer returned by the call that removes a scheduled message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteFutureSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Same guarded Integer read as the other scalar results.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the String returned by the scheduled-send check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckSendFutureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private resultsField() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.resultsField = results
        End Sub
        
        ''' <summary>
        ''' Nothing passes through as Nothing, since no numeric conversion applies to strings.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.resultsField(0),String)
            End Get
        End Property
    End Class
    
    
    ''' <summary>
    ''' Each delegate pairs one operation's completion event with its typed arguments, so a handler
    ''' gets a typed Result without casting the results array itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the Integer result of the scheduled-send operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub SendFutureSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendFutureSmsCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the single Long result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub SendSingleSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSingleSmsCompletedEventArgs)
    
    ''' <summary>
    ''' The "Messaage" spelling must match the arguments class name exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub ReceiveMessaageCompletedEventHandler(ByVal sender As Object, ByVal e As ReceiveMessaageCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the three-state nullable Boolean result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub ReadReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As ReadReceiveSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the Integer delete result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub DeleteReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteReceiveSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the Integer count-all total.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetCountAllCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountAllCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the Integer count.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetCountCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives a ReceiveSMS array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveSMSCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives a ReceiveSMS array filtered by number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetReceiveSMSWithNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetReceiveSMSWithNumberCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives a ReceiveSMS array from the read query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetReadReceiveSMSCompletedEventHandler(ByVal sender As Object, ByVal e As GetReadReceiveSMSCompletedEventArgs)
    
    ''' <summary>
    ''' The lower-case name matches getCreditCompletedEventArgs, which differs in case from the
    ''' other types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub getCreditCompletedEventHandler(ByVal sender As Object, ByVal e As getCreditCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives an Integer array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveryCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives an Integer array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetAllDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDeliveryCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives a single Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetSingleDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetSingleDeliveryCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives an Integer array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub GetLastDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetLastDeliveryCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the Integer result of the scheduled-delete operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub DeleteFutureSmsCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteFutureSmsCompletedEventArgs)
    
    ''' <summary>
    ''' Its handler receives the String result of the scheduled-send check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1055.0")>  _
    Public Delegate Sub CheckSendFutureCompletedEventHandler(ByVal sender As Object, ByVal e As CheckSendFutureCompletedEventArgs)
    
    ''' <summary>
    ''' XmlSerializer writes an enum member as its name, not its number, so renaming a member
    ''' changes what goes on the wire. Reordering members changes only their numeric values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum SendType
        
        ''' <summary>
        ''' As the first member, StaticText has numeric value 0, so it is the value an unset
        ''' SendType holds.
        ''' </summary>
        StaticText
        
        DynamicText
    End Enum
    
    ''' <summary>
    ''' The five members are sent as their names, and All, with value 0, is the default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum ReceiveType
        
        All
        
        UnRead
        
        Top
        
        Down
        
        ''' <summary>
        ''' WithDate also appears in ReceiveSmsType, but the two are distinct types and cannot be
        ''' assigned to each other without a conversion.
        ''' </summary>
        WithDate
    End Enum
    
    ''' <summary>
    ''' Serialized by member name like the other enums, with Alert as the default value 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum SmsMode
        
        Alert
        
        SaveInPhone
        
        SaveInSim
    End Enum
    
    ''' <summary>
    ''' Has two members sent as text, and WithDate, with value 0, is the default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1064.2"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlType([Namespace]:="http://tempuri.org/")>  _
    Public Enum ReceiveSmsType
        
        WithDate
        
        CurrentDate
    End Enum
End Namespace
