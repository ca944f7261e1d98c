' Defines the data shapes and completion results for a message web service: three record classes
' describe received messages, sent messages and contact groups, while the completed-event-args
' classes and delegates carry the outcome of each asynchronous call back to its subscribers. The
' record classes carry XmlType attributes under the XML namespace SMSPanelWebService, so
' XmlSerializer maps their public read/write properties to elements of that namespace. Each
' completed-event-args class inherits AsyncCompletedEventArgs and keeps its outputs in one private
' Object array. Each of its properties first calls RaiseExceptionIfNecessary and then casts a
' fixed slot of that array. Each delegate pairs with exactly one of these argument classes, so a
' handler gets the matching typed results. A handler must therefore check Error and Cancelled, or
' be ready for an exception, before it reads any result property.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System

Namespace RALVELIN.SMS.WS_PayamKotah
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="SMSPanelWebService")>  _
    Partial Public Class IncomingMessage
        
        ''' <summary>
        ''' Backing store for From. IncomingMessage holds a single message record: sender,
        ''' recipient, text and timestamp. Its properties read and write these fields directly with
        ''' no checks, so null, empty or oversized strings are stored exactly as given.
        ''' </summary>
        Private fromField As String
        
        Private toField As String
        
        Private messageField As String
        
        ''' <summary>
        ''' Date is a value type, so a new record holds Date.MinValue (midnight, 1 January of year
        ''' 1) until it is set. A caller cannot tell an unset timestamp apart from a record that
        ''' really carries that value.
        ''' </summary>
        Private dateField As Date
        
        Public Property From() As String
            Get
                Return Me.fromField
            End Get
            Set
                Me.fromField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape To because it is a Visual Basic keyword. The property is still named
        ''' To for callers and for XmlSerializer; the brackets only make the declaration legal.
        ''' </summary>
        Public Property [To]() As String
            Get
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date is both a keyword and a type name here, so the property name is escaped. The
        ''' property type on the same line is the ordinary Date type.
        ''' </summary>
        Public Property [Date]() As Date
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="SMSPanelWebService")>  _
    Partial Public Class OutgoingMessage
        
        ''' <summary>
        ''' OutgoingMessage has the same four message fields as IncomingMessage plus Id, Status,
        ''' MouleName and Refrence. The numeric fields default to 0 when a record is created and
        ''' nothing sets them.
        ''' </summary>
        Private idField As Long
        
        Private fromField As String
        
        Private toField As String
        
        Private messageField As String
        
        Private dateField As Date
        
        ''' <summary>
        ''' Status is a bare Integer. This class gives its values no meaning and applies no range
        ''' check, so any value, including negative numbers, passes through unchanged.
        ''' </summary>
        Private statusField As Integer
        
        ''' <summary>
        ''' Backing store for MouleName, a free-form string with no validation.
        ''' </summary>
        Private mouleNameField As String
        
        ''' <summary>
        ''' Stored as Long, the same type as the Refrence values exposed by the FastSend, FastSend2,
        ''' Charge_Account and GetMinimumRefrenceSentMessagesFromDate completion arguments. Values
        ''' can be compared across them without conversion.
        ''' </summary>
        Private refrenceField As Long
        
        ''' <summary>
        ''' Long id; a record that never had Id assigned reports 0.
        ''' </summary>
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property From() As String
            Get
                Return Me.fromField
            End Get
            Set
                Me.fromField = value
            End Set
        End Property
        
        Public Property [To]() As String
            Get
                Return Me.toField
            End Get
            Set
                Me.toField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        Public Property [Date]() As Date
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns whatever integer was stored. Callers decide what each number means; the property
        ''' enforces nothing.
        ''' </summary>
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property MouleName() As String
            Get
                Return Me.mouleNameField
            End Get
            Set
                Me.mouleNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Property name and field name keep the spelling Refrence. Any code or XML that matches on
        ''' the name must use it exactly.
        ''' </summary>
        Public Property Refrence() As Long
            Get
                Return Me.refrenceField
            End Get
            Set
                Me.refrenceField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="SMSPanelWebService")>  _
    Partial Public Class ContactGroup
        
        ''' <summary>
        ''' ContactGroup describes one group: a Long id, name, line number, welcome text and
        ''' description. All properties are simple pass-throughs to these fields.
        ''' </summary>
        Private idField As Long
        
        Private nameField As String
        
        ''' <summary>
        ''' LineNumber is a String, not a number, so leading zeros or a plus sign are kept. This
        ''' matches the String() LineNumbers returned by GetLineNumbersCompletedEventArgs.
        ''' </summary>
        Private lineNumberField As String
        
        Private welcomeMessageField As String
        
        Private descriptionField As String
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property LineNumber() As String
            Get
                Return Me.lineNumberField
            End Get
            Set
                Me.lineNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text held as given; an empty string and Nothing are both accepted.
        ''' </summary>
        Public Property WelcomeMessage() As String
            Get
                Return Me.welcomeMessageField
            End Get
            Set
                Me.welcomeMessageField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FastSendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds this operation's outputs by position: slot 0 is the String Result and slot 1 is
        ''' Refrence. If the slot count or order did not match, reading a property would fail with
        ''' IndexOutOfRangeException or InvalidCastException.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the operation
                ' was cancelled, and TargetInvocationException wrapping Error when the operation
                ' failed. Each property getter in this document calls it first, so no result value
                ' can be read from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' CType on a String slot that holds Nothing returns Nothing. A slot holding a
                ' non-string object throws InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property Refrence() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' CType converts Nothing to a Long as 0, so an empty slot 1 reads as Refrence = 0
                ' rather than throwing.
                Return CType(Me.results(1),Long)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FastSend2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same layout as FastSendCompletedEventArgs: slot 0 is the String Result and slot 1 is the
        ''' Long Refrence. Code written against one class reads the other the same way.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property Refrence() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only slot 0 is exposed. Any further entries in results cannot be reached through this
        ''' class.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendWithDescriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Single-result class like SendCompletedEventArgs; Result is slot 0 cast to String.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendAtSpecificTimeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Single String result at slot 0. Any scheduling outcome arrives only as this text, and
        ''' this class does not parse it.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendAtSpecificTimeWithDescriptionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendAtSpecificTimeWithDateArrayCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Exposes only slot 0, the same shape as the other SendAtSpecificTime completion classes.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendToPortCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Single String result at slot 0; callers must interpret the text themselves.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SendBinaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Single String result at slot 0, read through the same exception check as every other
        ''' property here.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The result is a String, so any status code inside it must be parsed by the caller.
        ''' Compare GetStatus_BlackListResendCompletedEventArgs, which also exposes a typed Integer
        ''' in slot 1.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetStatus_BlackListResendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Two slots: Result (String) at 0 and Staus (Integer) at 1. Callers must use the property
        ''' name Staus exactly as spelled.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property Staus() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty slot 1 converts to 0 through CType. A returned 0 therefore does not
                ' prove the slot was filled.
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSocialStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Single String result at slot 0.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCreditsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The result arrives as a String, not a number. For example, a caller needing a numeric
        ''' credit must parse the text and handle a parse failure itself.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetSocialCreditsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same shape as GetCreditsCompletedEventArgs: one String result in slot 0.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get100MessagesFromDateDelphiCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Five slots in fixed order: Result at 0, then sendNumber, Lines, MessagesArray and
        ''' dateArray at slots 1 to 4. For example, reading dateArray casts results(4) to String().
        ''' Dates come back as strings here, unlike the typed Date on the message records.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property sendNumber() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' An array slot holding Nothing casts to Nothing, not to an empty array. Check for
                ' Nothing before using Length or looping.
                Return CType(Me.results(1),String())
            End Get
        End Property

        Public ReadOnly Property Lines() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String())
            End Get
        End Property

        Public ReadOnly Property MessagesArray() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String())
            End Get
        End Property

        Public ReadOnly Property dateArray() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),String())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get100MessagesFromDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result at slot 0 and Messages at slot 1. Messages is typed only as Object(), so each
        ''' element must be cast to its record type by the caller.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property Messages() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Object())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMinimumRefrenceSentMessagesFromDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result at slot 0 and the Long Refrence at slot 1, read the same way as in the FastSend
        ''' classes.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property Refrence() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Long)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get100SentMessagesFromRefrenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same two-slot layout as Get100MessagesFromDateCompletedEventArgs: a String result, then
        ''' an untyped Object() of records.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property Messages() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Object())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get100SentMessagesFromDateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result at slot 0 and an Object() at slot 1. Elements need a cast before their fields can
        ''' be used.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property Messages() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Object())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetTariffForLineNumberCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Four slots: the String Result, then TariffEn, TariffFa and TariffReceive as Integers at
        ''' slots 1, 2 and 3. An empty slot reads as 0, not as an error.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property TariffEn() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property

        Public ReadOnly Property TariffFa() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer)
            End Get
        End Property

        Public ReadOnly Property TariffReceive() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Integer)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetLineNumbersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Array form of GetTariffForLineNumberCompletedEventArgs. Slot 1 is LineNumbers
        ''' (String()), and slots 2 to 4 hold TariffEn, TariffFa and TariffReceive as Integer(). For
        ''' example, TariffFa reads results(3). The class does not check that the arrays have equal
        ''' length, so match entries by index with care.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property LineNumbers() As String()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String())
            End Get
        End Property

        Public ReadOnly Property TariffEn() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Integer())
            End Get
        End Property

        Public ReadOnly Property TariffFa() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),Integer())
            End Get
        End Property

        Public ReadOnly Property TariffReceive() As Integer()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(4),Integer())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Get_ContactGroup_ListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result at slot 0 and GroupList at slot 1 as Object(). Each element must be cast before
        ''' its ContactGroup-style fields can be read.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property GroupList() As Object()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Object())
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Create_ContactGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Single String result at slot 0.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Add_Contact_ToGroupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Single String result at slot 0.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Charge_AccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Three slots: Result at 0, BankUrl (String) at 1 and Refrence (Long) at 2. Refrence sits
        ''' at index 2 here, not at 1 as in the FastSend and GetMinimumRefrence classes.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property BankUrl() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property Refrence() As Long
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),Long)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetChargeStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result at slot 0 and Status (Integer) at slot 1. An empty slot converts to 0.
        ''' </summary>
        Private results() As Object

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property Status() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),Integer)
            End Get
        End Property
    End Class
    
    
    ''' <summary>
    ''' Each delegate type here takes the sender and one specific completion-args class. A handler
    ''' attached to it receives typed result properties, but reading any of them throws if e.Error
    ''' is set or e.Cancelled is True, so check those first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Add_Contact_ToGroupCompletedEventHandler(ByVal sender As Object, ByVal e As Add_Contact_ToGroupCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Charge_AccountCompletedEventHandler(ByVal sender As Object, ByVal e As Charge_AccountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Create_ContactGroupCompletedEventHandler(ByVal sender As Object, ByVal e As Create_ContactGroupCompletedEventArgs)
    
    ''' <summary>
    ''' The signature matches FastSendCompletedEventHandler except for the argument class. The two
    ''' are not interchangeable, because each delegate names its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub FastSend2CompletedEventHandler(ByVal sender As Object, ByVal e As FastSend2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub FastSendCompletedEventHandler(ByVal sender As Object, ByVal e As FastSendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100MessagesFromDateCompletedEventHandler(ByVal sender As Object, ByVal e As Get100MessagesFromDateCompletedEventArgs)
    
    ''' <summary>
    ''' The handler receives the five-slot Delphi argument class. It should read all four arrays
    ''' only after checking e.Error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100MessagesFromDateDelphiCompletedEventHandler(ByVal sender As Object, ByVal e As Get100MessagesFromDateDelphiCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100SentMessagesFromDateCompletedEventHandler(ByVal sender As Object, ByVal e As Get100SentMessagesFromDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get100SentMessagesFromRefrenceCompletedEventHandler(ByVal sender As Object, ByVal e As Get100SentMessagesFromRefrenceCompletedEventArgs)
    
    
    ''' <summary>
    ''' The handler for Send completions receives a single-result argument; e.Result throws on
    ''' failure or cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendCompletedEventHandler(ByVal sender As Object, ByVal e As SendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendWithDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As SendWithDescriptionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendToPortCompletedEventHandler(ByVal sender As Object, ByVal e As SendToPortCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendBinaryCompletedEventHandler(ByVal sender As Object, ByVal e As SendBinaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendAtSpecificTimeCompletedEventHandler(ByVal sender As Object, ByVal e As SendAtSpecificTimeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendAtSpecificTimeWithDescriptionCompletedEventHandler(ByVal sender As Object, ByVal e As SendAtSpecificTimeWithDescriptionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub SendAtSpecificTimeWithDateArrayCompletedEventHandler(ByVal sender As Object, ByVal e As SendAtSpecificTimeWithDateArrayCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCreditsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCreditsCompletedEventArgs)
    
    ''' <summary>
    ''' The handler receives both Result and the Integer Staus. Each property runs its own exception
    ''' check, so either one can throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetStatus_BlackListResendCompletedEventHandler(ByVal sender As Object, ByVal e As GetStatus_BlackListResendCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMinimumRefrenceSentMessagesFromDateCompletedEventHandler(ByVal sender As Object, ByVal e As GetMinimumRefrenceSentMessagesFromDateCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetChargeStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetChargeStatusCompletedEventArgs)
    
    ''' <summary>
    ''' The handler receives LineNumbers and the three tariff arrays, which are matched by index.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetLineNumbersCompletedEventHandler(ByVal sender As Object, ByVal e As GetLineNumbersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetTariffForLineNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetTariffForLineNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub Get_ContactGroup_ListCompletedEventHandler(ByVal sender As Object, ByVal e As Get_ContactGroup_ListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSocialCreditsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSocialCreditsCompletedEventArgs)
    
    ''' <summary>
    ''' The handler receives a single String result at slot 0, behind the same error and
    ''' cancellation check as every other argument class here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSocialStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetSocialStatusCompletedEventArgs)
    
End Namespace
