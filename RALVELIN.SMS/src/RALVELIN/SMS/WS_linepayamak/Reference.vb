' Defines the data types and completion plumbing for an XML web-service client that exchanges SMS
' and voice-message data. MessagesBL is a plain record that XmlSerializer fills from XML or writes
' to XML. BaseBL exists so the serializer recognizes MessagesBL wherever the base type appears.
' Each CompletedEventArgs class wraps the object array from one asynchronous call, together with
' its error, cancellation flag and caller state; its typed getters first rethrow any failure, then
' convert a fixed array slot. The delegates at the end give handlers for those completions a typed
' second argument.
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
    ''' XmlType places this record's elements in the service's XML namespace, so changing that
    ''' namespace, or renaming any public property, changes the XML names. Incoming elements would
    ''' then no longer match, and the affected properties would silently keep their defaults.
    ''' Serializable additionally lets runtime serializers copy instances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MessagesBL
        Inherits BaseBL

        ''' <summary>
        ''' MsgID is a 64-bit Long while the other identifiers are 32-bit Integer, so a value such
        ''' as 3,000,000,000 fits here but would overflow if assigned to one of the Integer
        ''' identifiers.
        ''' </summary>
        Private MsgIDField As Long

        Private UserIDField As Integer

        Private LinkIDField As Integer

        Private NumberIDField As Integer

        ''' <summary>
        ''' Tariff and Credit are Double, so an amount like 0.1 is stored in binary floating point
        ''' and sums may not come out exact; this class applies no rounding.
        ''' </summary>
        Private TariffField As Double

        ''' <summary>
        ''' MsgType is a Byte holding only 0 to 255; with Option Strict Off, assigning an Integer
        ''' such as 300 compiles but throws OverflowException at run time.
        ''' </summary>
        Private MsgTypeField As Byte

        ''' <summary>
        ''' Body, Udh, Sender and Receiver get no length or format check here and stay Nothing until
        ''' set or deserialized.
        ''' </summary>
        Private BodyField As String

        Private UdhField As String

        ''' <summary>
        ''' SendDate is kept as text, so no parsing, validation or time-zone handling happens in
        ''' this class; callers must interpret the string themselves.
        ''' </summary>
        Private SendDateField As String

        Private SenderField As String

        Private ReceiverField As String

        ''' <summary>
        ''' Integer members default to 0 when their element is absent from the XML, so a real 0
        ''' cannot be told apart from a missing value.
        ''' </summary>
        Private FirstLocationField As Integer

        Private CurrentLocationField As Integer

        Private PartsField As Integer

        ''' <summary>
        ''' The Boolean flags default to False, so an absent element reads the same as an explicit
        ''' False.
        ''' </summary>
        Private IsFlashField As Boolean

        Private IsReadField As Boolean

        Private IsUnicodeField As Boolean

        Private CreditField As Double

        Private ModuleField As Integer

        ''' <summary>
        ''' RecCount, RecFailed and RecSuccess are stored independently; nothing here keeps them
        ''' consistent, so 10/3/7 and 10/0/0 are accepted alike.
        ''' </summary>
        Private RecCountField As Integer

        Private RecFailedField As Integer

        Private RecSuccessField As Integer

        Private IsMoneyBackField As Boolean

        ''' <summary>
        ''' The spelling UserStepedMaster becomes the XML element name; changing it would stop this
        ''' value from matching the service's element.
        ''' </summary>
        Private UserStepedMasterField As Integer

        Private UserMasterField As Integer

        ''' <summary>
        ''' Every property is a direct pass-through to its private field with no validation.
        ''' XmlSerializer maps elements through these public read/write properties, not through the
        ''' private fields.
        ''' </summary>
        Public Property MsgID() As Long
            Get
                Return Me.MsgIDField
            End Get
            Set(ByVal value As Long)
                Me.MsgIDField = value
            End Set
        End Property

        Public Property UserID() As Integer
            Get
                Return Me.UserIDField
            End Get
            Set(ByVal value As Integer)
                Me.UserIDField = value
            End Set
        End Property

        Public Property LinkID() As Integer
            Get
                Return Me.LinkIDField
            End Get
            Set(ByVal value As Integer)
                Me.LinkIDField = value
            End Set
        End Property

        Public Property NumberID() As Integer
            Get
                Return Me.NumberIDField
            End Get
            Set(ByVal value As Integer)
                Me.NumberIDField = value
            End Set
        End Property

        Public Property Tariff() As Double
            Get
                Return Me.TariffField
            End Get
            Set(ByVal value As Double)
                Me.TariffField = value
            End Set
        End Property

        Public Property MsgType() As Byte
            Get
                Return Me.MsgTypeField
            End Get
            Set(ByVal value As Byte)
                Me.MsgTypeField = value
            End Set
        End Property

        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set(ByVal value As String)
                Me.BodyField = value
            End Set
        End Property

        Public Property Udh() As String
            Get
                Return Me.UdhField
            End Get
            Set(ByVal value As String)
                Me.UdhField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter accepts any string, including empty text or Nothing, and stores it unchanged.
        ''' </summary>
        Public Property SendDate() As String
            Get
                Return Me.SendDateField
            End Get
            Set(ByVal value As String)
                Me.SendDateField = value
            End Set
        End Property

        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set(ByVal value As String)
                Me.SenderField = value
            End Set
        End Property

        Public Property Receiver() As String
            Get
                Return Me.ReceiverField
            End Get
            Set(ByVal value As String)
                Me.ReceiverField = value
            End Set
        End Property

        Public Property FirstLocation() As Integer
            Get
                Return Me.FirstLocationField
            End Get
            Set(ByVal value As Integer)
                Me.FirstLocationField = value
            End Set
        End Property

        Public Property CurrentLocation() As Integer
            Get
                Return Me.CurrentLocationField
            End Get
            Set(ByVal value As Integer)
                Me.CurrentLocationField = value
            End Set
        End Property

        Public Property Parts() As Integer
            Get
                Return Me.PartsField
            End Get
            Set(ByVal value As Integer)
                Me.PartsField = value
            End Set
        End Property

        Public Property IsFlash() As Boolean
            Get
                Return Me.IsFlashField
            End Get
            Set(ByVal value As Boolean)
                Me.IsFlashField = value
            End Set
        End Property

        Public Property IsRead() As Boolean
            Get
                Return Me.IsReadField
            End Get
            Set(ByVal value As Boolean)
                Me.IsReadField = value
            End Set
        End Property

        Public Property IsUnicode() As Boolean
            Get
                Return Me.IsUnicodeField
            End Get
            Set(ByVal value As Boolean)
                Me.IsUnicodeField = value
            End Set
        End Property

        Public Property Credit() As Double
            Get
                Return Me.CreditField
            End Get
            Set(ByVal value As Double)
                Me.CreditField = value
            End Set
        End Property

        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Module and are not part of the name, so the
        ''' serialized element is called Module.
        ''' </summary>
        Public Property [Module]() As Integer
            Get
                Return Me.ModuleField
            End Get
            Set(ByVal value As Integer)
                Me.ModuleField = value
            End Set
        End Property

        Public Property RecCount() As Integer
            Get
                Return Me.RecCountField
            End Get
            Set(ByVal value As Integer)
                Me.RecCountField = value
            End Set
        End Property

        Public Property RecFailed() As Integer
            Get
                Return Me.RecFailedField
            End Get
            Set(ByVal value As Integer)
                Me.RecFailedField = value
            End Set
        End Property

        Public Property RecSuccess() As Integer
            Get
                Return Me.RecSuccessField
            End Get
            Set(ByVal value As Integer)
                Me.RecSuccessField = value
            End Set
        End Property

        Public Property IsMoneyBack() As Boolean
            Get
                Return Me.IsMoneyBackField
            End Get
            Set(ByVal value As Boolean)
                Me.IsMoneyBackField = value
            End Set
        End Property

        Public Property UserStepedMaster() As Integer
            Get
                Return Me.UserStepedMasterField
            End Get
            Set(ByVal value As Integer)
                Me.UserStepedMasterField = value
            End Set
        End Property

        Public Property UserMaster() As Integer
            Get
                Return Me.UserMasterField
            End Get
            Set(ByVal value As Integer)
                Me.UserMasterField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' BaseBL declares no members. XmlInclude registers MessagesBL as a known derived type, so a
    ''' MessagesBL held in a BaseBL-typed member is written and read with an xsi:type marker.
    ''' Without it, the serializer would throw for an unexpected type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MessagesBL))>  _
    Public Class BaseBL

    End Class

    ''' <summary>
    ''' Unlike the single-value classes below, this one reads three slots of the same result array:
    ''' slot 0 as the Integer result, slot 1 as a String array and slot 2 as an SByte array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSmsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array is stored by reference and not copied, so anything that later changes its
        ''' contents is seen by the getters.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can create instances. The base
        ''' constructor keeps the exception, cancelled flag and user state that
        ''' RaiseExceptionIfNecessary checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                ' This check runs before the array is touched: if Error is set it throws
                ' TargetInvocationException wrapping that error, and if the call was cancelled it
                ' throws InvalidOperationException. On failure the slot is therefore never read,
                ' even when results is Nothing.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType from Object converts at run time: a boxed Integer
                ' 5 returns 5, and a Nothing slot returns 0 instead of throwing.
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        Public ReadOnly Property recId() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Converting to String() is a reference conversion. Nothing stays Nothing, the
                ' same array instance is handed out so callers share it, and a slot holding some
                ' other type throws InvalidCastException.
                Return CType(Me.results(1),String())
            End Get
        End Property

        Public ReadOnly Property status() As SByte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Elements are signed bytes in the range -128 to 127, so a status code such as -1
                ' keeps its sign here.
                Return CType(Me.results(2),SByte())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Slot 0 is the only value this class reads, exposed as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CorrespondSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType to String returns a string unchanged and Nothing as Nothing; a boxed
                ' number would be turned into its text, so 42 would read as "42".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Follows the same single-slot pattern, with a String result from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendSimpleSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty string in the slot comes back as an empty string, distinct from
                ' Nothing, so callers must test both if either can mean no result.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This is the only class here whose result is a Double, taken from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetCreditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed Double 12.5 returns 12.5, a boxed Integer 3 converts to 3.0, Nothing
                ' gives 0.0, and non-numeric text throws InvalidCastException.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Slot 0 is exposed as a String; no parsing of its content happens here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendBulkSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The text is passed through as received, so any codes or separators inside it are
                ' left for the caller to interpret.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Again a single String result from slot 0, read only after the failure check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendBulkTextToVoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Exposes slot 0 as a String; the getter may be called repeatedly and returns the same value
    ''' each time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSendTextToVoiceStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same single-slot String pattern, with slot 0 as the only slot read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendBulkVoiceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same String result from slot 0; any number of extra slots in the array are ignored.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSendVoiceStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The result is a String array from slot 0, so callers get several values from one completion
    ''' instead of one string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AuthenticationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' The returned array is the one held in the result array, not a copy, so changing
                ' its elements changes what later reads return.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The result from slot 0 is a String, so any count it carries is text that the caller must
    ''' convert, for example with Integer.Parse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetPacketCountNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Exposes slot 0 as a String array; an empty array (Length 0) and Nothing are different
    ''' outcomes, and only the first can be iterated safely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllShortNumbersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A single String from slot 0, handled exactly like the other text results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeliveryBulkSMSCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Slot 0 is exposed as a String, available only when the call neither failed nor was
    ''' cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDeliveryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This class converts slot 0 to Integer, unlike GetInboxCount2CompletedEventArgs, which
    ''' returns text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed Integer 7 returns 7 and Nothing gives 0; a boxed Long above
                ' 2,147,483,647 throws OverflowException during the conversion.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns slot 0 as a String, so a count such as "7" must be converted by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetInboxCount2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Slot 0 is returned as a String, so no date conversion happens here and the text keeps
    ''' whatever format it arrived in.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetExpireDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The result is an array of MessagesBL records from slot 0. The lower-case first letter of the
    ''' class name is kept as it is, and the matching delegate uses the same spelling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As MessagesBL()
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast hands out the stored array itself. A slot that holds a BaseBL array
                ' rather than a MessagesBL array throws InvalidCastException, and Nothing is
                ' returned as Nothing.
                Return CType(Me.results(0),MessagesBL())
            End Get
        End Property
    End Class

    
    ''' <summary>
    ''' Each delegate fixes the handler signature for one completion: sender is the raising object,
    ''' and e carries the typed result. Reading e.Result inside a handler rethrows any failure, so a
    ''' handler should test e.Error and e.Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSendVoiceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendVoiceStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSendTextToVoiceStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSendTextToVoiceStatusCompletedEventArgs)
    
    ''' <summary>
    ''' The handler receives the array of MessagesBL records through e.Result only if the call
    ''' neither failed nor was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub getMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As getMessagesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CorrespondSMSCompletedEventHandler(ByVal sender As Object, ByVal e As CorrespondSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AuthenticationCompletedEventHandler(ByVal sender As Object, ByVal e As AuthenticationCompletedEventArgs)
    
    ''' <summary>
    ''' A handler for this completion can read three values, e.Result, e.recId and e.status, and
    ''' each read repeats the failure check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSmsCompletedEventHandler(ByVal sender As Object, ByVal e As SendSmsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetInboxCount2CompletedEventHandler(ByVal sender As Object, ByVal e As GetInboxCount2CompletedEventArgs)
    
    ''' <summary>
    ''' The handler gets the Double value via e.Result, which is 0.0 when the stored slot was
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDeliveryCompletedEventHandler(ByVal sender As Object, ByVal e As GetDeliveryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAllShortNumbersCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllShortNumbersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetExpireDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetExpireDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPacketCountNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetPacketCountNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendSimpleSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendSimpleSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkSMSCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DeliveryBulkSMSCompletedEventHandler(ByVal sender As Object, ByVal e As DeliveryBulkSMSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkVoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkVoiceCompletedEventArgs)
    
    ''' <summary>
    ''' Like the other handlers, this one receives the caller's state object unchanged in
    ''' e.UserState, which lets a handler tell apart several overlapping calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBulkTextToVoiceCompletedEventHandler(ByVal sender As Object, ByVal e As SendBulkTextToVoiceCompletedEventArgs)
    
End Namespace
