' Holds the data and event types for asynchronous calls to a SOAP SMS web service. Two
' serializable record classes, tagged with a SOAP namespace, describe a received message and a
' recharge request, so the XML serializer can map them to SOAP-encoded types. One class per remote
' operation derives from AsyncCompletedEventArgs and wraps an object array of results that its
' read-only properties read by fixed position. The creator of each args object must fill that
' array in the same order the properties read it. The delegates give the handler signature for
' each completion event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_SmsG
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://ecosms.ir/webservice/")>  _
    Partial Public Class gMessageArray
        Inherits Object
        
        ''' <summary>
        ''' One message record. Each field is read and written only through the public property of
        ''' the same name without the Field suffix, and none is validated.
        ''' </summary>
        Private messageField As String
        
        Private fromField As String
        
        Private toField As String
        
        ''' <summary>
        ''' Long rather than Integer, matching the Long identifiers returned by the send operations;
        ''' it stays 0 if never set.
        ''' </summary>
        Private messageIdField As Long
        
        ''' <summary>
        ''' Kept as text, so no date parsing or time zone handling happens here; callers must parse
        ''' it themselves.
        ''' </summary>
        Private dateField As String
        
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
        Public Property from() As String
            Get
                Return Me.fromField
            End Get
            Set
                Me.fromField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [to]() As String
            Get
                ' Brackets are needed because To is a Visual Basic keyword; the serialized name is
                ' still the plain property name.
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property messageId() As Long
            Get
                Return Me.messageIdField
            End Get
            Set
                Me.messageIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [date]() As String
            Get
                ' Bracketed for the same reason, since Date is a Visual Basic keyword and type
                ' name.
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.SoapTypeAttribute([Namespace]:="http://ecosms.ir/webservice/")>  _
    Partial Public Class stringArraySharj
        Inherits Object
        
        ''' <summary>
        ''' Three free-text values with no validation or defaults, so an unset field is Nothing and
        ''' not an empty string.
        ''' </summary>
        Private typepField As String
        
        Private bankField As String
        
        Private numberField As String
        
        '''<remarks/>
        Public Property typep() As String
            Get
                Return Me.typepField
            End Get
            Set
                Me.typepField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property bank() As String
            Get
                Return Me.bankField
            End Get
            Set
                Me.bankField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Positional results of the call; for this operation slot 0 is the result code, slot 1 the
        ''' identifier and slot 2 the status text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these args; the base constructor records
        ''' the error, cancel flag and user state, and the array reference is kept as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Throws before any slot is read if the call failed or was cancelled, so a handler
                ' never reads results from an unfinished or failed call; check Error and Cancelled
                ' first to avoid the exception.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off this CType is a runtime conversion, so a Nothing slot
                ' yields 0 and a value of an incompatible type raises InvalidCastException; an
                ' array shorter than three slots raises IndexOutOfRangeException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property identifier() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' For example, results {0, 12345L, "ok"} give Result 0, identifier 12345 and
                ' status_message "ok".
                Return CType(Me.results(1),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status_message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing slot converts to Nothing here, unlike the numeric slots, which fall
                ' back to 0.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class sendOTPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same three-slot layout as the send args: result code, Long identifier, status text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Same order as every getter in this file: the error check first, then the cast of
                ' a fixed slot.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property identifier() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status_message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class reserveAddCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Layout here is result code, then an Integer reservation id, then status text.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property reserve_ID() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' An Integer, unlike the Long identifiers of the send operations, so a Long placed
                ' in this slot converts only if it fits in Integer range.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status_message() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class reserveDelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only two slots for this operation: result code at 0 and status text at 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status_message() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 here, not 2 as in the other args classes; keep this in step with how the
                ' array is filled.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class multiSendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is the result code and slots 1 and 2 each hold a Long array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property send_results() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Arrays are cast as they are, so a Nothing slot returns Nothing and callers must
                ' check before indexing.
                Return CType(Me.results(1),Long())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property identifiers() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing here ties the length of this array to send_results; callers pairing the
                ' two by index must check both lengths.
                Return CType(Me.results(2),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getMessageStatusesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots: result code and an array of status values.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property statuses() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the stored array itself, so changes a handler makes to it are seen by
                ' later reads of this property.
                Return CType(Me.results(1),Long())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Three slots: result code, count and an array of message records.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property count() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Read from its own slot and never derived from the messages array, so the two can
                ' disagree; use the array length when iterating.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property messages() As gMessageArray()
            Get
                Me.RaiseExceptionIfNecessary
                ' Each element is a gMessageArray record as defined at the top of this file; the
                ' array or any element may be Nothing.
                Return CType(Me.results(2),gMessageArray())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class accountInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The largest layout in this file, with eleven slots, indexes 0 to 10, each read by its
        ''' own property in the order below.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property balance() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slots 1 to 3 are numeric and each becomes 0 when its slot is Nothing, so a
                ' missing value cannot be told apart from a real zero.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property price_f() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property price_e() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property sms_number() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 4 is text, not a number, so no numeric conversion happens on it.
                Return CType(Me.results(4),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property sent_sms_f() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(5),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property sent_sms_e() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(6),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property groups() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Slots 7 and 8 hold string arrays, which come back as stored or as Nothing.
                Return CType(Me.results(7),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property reseller() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(8),String())
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property remain_smsf() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slots 9 and 10 are the last two; an array with fewer than eleven slots makes
                ' these reads throw IndexOutOfRangeException.
                Return CType(Me.results(9),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property remain_smse() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(10),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class customerSharjCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots: result code at 0 and a numeric status at 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is read as an Integer separately from the result code in slot 0; the two
                ' are distinct values.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate takes the sender and the matching args class, so a handler can reach typed
    ''' results only through that class's properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub accountInfoCompletedEventHandler(ByVal sender As Object, ByVal e As accountInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub sendCompletedEventHandler(ByVal sender As Object, ByVal e As sendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub multiSendCompletedEventHandler(ByVal sender As Object, ByVal e As multiSendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessageStatusesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessageStatusesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub reserveAddCompletedEventHandler(ByVal sender As Object, ByVal e As reserveAddCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub reserveDelCompletedEventHandler(ByVal sender As Object, ByVal e As reserveDelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub customerSharjCompletedEventHandler(ByVal sender As Object, ByVal e As customerSharjCompletedEventArgs)
    
    ''' <summary>
    ''' Matches sendOTPCompletedEventArgs, whose slot layout is the same as that of the send args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub sendOTPCompletedEventHandler(ByVal sender As Object, ByVal e As sendOTPCompletedEventArgs)
    
End Namespace
