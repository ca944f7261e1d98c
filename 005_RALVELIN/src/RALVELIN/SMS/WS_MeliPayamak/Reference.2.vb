Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace RALVELIN.SMS.WS_MeliPayamak

    ''' <summary>
    ''' Carries one branch record between this client and the service. XmlSerializer maps each
    ''' public property to an element of the same name in the namespace set by XmlTypeAttribute.
    ''' Renaming a property or changing that namespace stops the element from matching what the
    ''' service sends, and the property is then left at its default without raising an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class Branchs

        ''' <summary>
        ''' With SerializableAttribute, binary formatters record private field names, so renaming a
        ''' field breaks reading data saved under the old name. The XML form depends only on the
        ''' property names.
        ''' </summary>
        Private branchIDField As Integer

        Private numberCountField As Integer

        Private branchOwnerField As Integer

        Private branchNameField As String

        ''' <summary>
        ''' XmlSerializer writes elements in the order the properties are declared here, so
        ''' reordering them changes the order of elements on the wire.
        ''' </summary>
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
    ''' Has no members of its own and serves as the common declared type for BulksBL and
    ''' BulkGridList. The XmlIncludeAttribute entries tell XmlSerializer about those derived types.
    ''' An instance typed as BaseBL is then written with an xsi:type marker and read back as the
    ''' right subclass. Dropping an entry makes serializing that subclass through a BaseBL reference
    ''' fail with InvalidOperationException.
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
    ''' Describes one bulk campaign. The XmlInclude for BulkGridList is repeated here because a
    ''' member or parameter declared as BulksBL can also carry a BulkGridList.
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

        ''' <summary>
        ''' Tariff and Credit are Double, so amounts are binary fractions: adding 0.1 ten times does
        ''' not give exactly 1.0. Compare them with a tolerance, or round them before display.
        ''' </summary>
        Private tariffField As Double

        Private branchIDField As Integer

        ''' <summary>
        ''' Nullable, so "no batch" is Nothing rather than Guid.Empty.
        ''' </summary>
        Private batchIDField As System.Nullable(Of Guid)

        ''' <summary>
        ''' The Byte fields (BulkType, SendType, NumberRule, Period, SendStatus, BulkStatus) hold 0
        ''' to 255 and travel as xs:unsignedByte. A value outside that range in a reply fails
        ''' deserialization, and their meanings are not defined in this type.
        ''' </summary>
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
        ''' Not nullable, so it is always written. If it is left unset, it goes out as
        ''' Date.MinValue.
        ''' </summary>
        Private scheduleDateField As Date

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
        ''' IsNullable:=true writes Nothing as an element marked xsi:nil="true" rather than leaving
        ''' it out. An xsi:nil element reads back as Nothing.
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
        ''' Same nil handling as BatchID. Unlike ScheduleDate, this lets a record carry no sent time
        ''' at all.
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

        ''' <summary>
        ''' RequestCount, SentCount and FailedCount are independent fields. Nothing in this type
        ''' keeps SentCount plus FailedCount within RequestCount.
        ''' </summary>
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
    ''' Extends a bulk record with BranchName and Number. Because it derives from BulksBL,
    ''' XmlSerializer writes every BulksBL element first, then these two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class BulkGridList
        Inherits BulksBL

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
    ''' One recipient row for a message. Every member, including SendDate, is a String, so dates and
    ''' statuses reach the caller unparsed, in whatever format the service sends.
    ''' DebuggerStepThroughAttribute makes step-into pass over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class MsgReceptions

        Private recNumberField As String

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
    ''' Like MsgReceptions, with OpID and BulkID added. BulkID is a String here but an Integer on
    ''' BulksBL, so matching a reception to its bulk needs a conversion. A value such as "12a" fails
    ''' Integer.Parse.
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
        ''' Holds the decoded reply values by position, and each property below reads one fixed
        ''' index. The index is the only link between a slot and its property, so changing it reads
        ''' a different value.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As Branchs()
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled. If the call failed, it throws a TargetInvocationException wrapping
                ' Error. In a completion handler, check Cancelled and Error before reading Result,
                ' or read it inside a Try.
                Me.RaiseExceptionIfNecessary
                ' CType to an array type is a reference cast. A slot holding another type throws
                ' InvalidCastException, and a slot holding Nothing gives Nothing, so callers need
                ' to handle a missing array as well as an empty one.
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

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' For a value type, CType from Object follows the Visual Basic conversion rules:
                ' Nothing becomes 0 and a numeric string such as "5" is parsed to 5. A 0 here
                ' therefore cannot tell an absent value from a real zero.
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

        ''' <summary>
        ''' Four slots are read here: 0 is Result, 1 is sent, 2 is failed, 3 is status. Each
        ''' property calls RaiseExceptionIfNecessary itself, so any one of them throws on a failed
        ''' or cancelled call.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property

        Public ReadOnly Property sent() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property

        Public ReadOnly Property failed() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property

        Public ReadOnly Property status() As Byte
            Get
                Me.RaiseExceptionIfNecessary
                ' The conversion to Byte throws OverflowException when the boxed value is outside
                ' 0 to 255, for example an Integer 300.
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

        ''' <summary>
        ''' Three slots: 0 is Result as Integer(), 1 is recId as Long(), 2 is status as Byte(). Each
        ''' is cast on its own, and nothing here checks that the three arrays have the same length.
        ''' Check the lengths before indexing them together.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer())
            End Get
        End Property

        Public ReadOnly Property recId() As Long()
            Get
                Me.RaiseExceptionIfNecessary
                ' recId values are Long, while RecID on MsgReceptions and BulkReceptions is a
                ' String. Comparing them needs a conversion: the Long 123 and the String "123" are
                ' not equal until one is converted.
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
    Partial Public Class SendMultipleSMS2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same slot layout as SendMultipleSMSCompletedEventArgs. Keep the two in step if either
        ''' one changes.
        ''' </summary>
        Private results() As Object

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

        ''' <summary>
        ''' Elements of the returned array are typed BulkGridList, so each carries the BulksBL
        ''' fields plus BranchName and Number.
        ''' </summary>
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
    Partial Public Class GetSendBulkCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same slot and type as GetBulkCompletedEventArgs, and the same nil and cast rules apply.
        ''' </summary>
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

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class

End Namespace
