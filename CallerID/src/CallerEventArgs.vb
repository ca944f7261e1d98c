''' <summary>
''' Holds one phone-line event in read-only fields set once by the constructor; Caller_Client passes
''' ID_Call 0 and an empty Number for hook changes.
''' </summary>
Public Class CallerEventArgs
    Inherits System.EventArgs
    Public ReadOnly Line As Integer
    Public ReadOnly Time_Start As DateTime
    Public ReadOnly ID_Call As Long
    Public ReadOnly Number As String
    Public ReadOnly Status As Status_Line
    Sub New(ByVal Line As Integer, ByVal Status As Status_Line, ByVal Time_Start As DateTime, ByVal ID_Call As Long, ByVal Number As String)
        Me.Line = Line
        Me.Status = Status
        Me.Time_Start = Time_Start
        Me.ID_Call = ID_Call
        Me.Number = Number
    End Sub
    Public Enum Status_Line
        Offhook
        Onhook
        Call_IN
        Call_Out
        Modem_ON
        Modem_Off
        ''' <summary>
        ''' Digit events carry the dialed digits in Number instead of a caller number.
        ''' </summary>
        Digit
    End Enum
End Class
