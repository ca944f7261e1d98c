' Wraps one AsterNET manager connection to an Asterisk server and turns its NewState, Hangup and
' NewCallerId events into this class's Z_ events. Connect must run first, because it stores
' Line_Number, creates the connection and logs in. Assigning the WithEvents field is what attaches
' the Handles methods below. Every handler compares event fields against the shared Line_Number,
' so only events about that line reach listeners, except Z_Call_IN_ALL. Z_Originate and Z_Monitor
' send actions over the same connection.
Imports AsterNET.Manager
Imports AsterNET.Manager.Event
Imports AsterNET.Manager.Response
Imports AsterNET.Manager.Action
Public Class Z_Asterisk
    Public E_Public As New RALVELIN.Public.Poblic(Color.Blue, Color.Blue)
    Public Event Z_Call_Log(ByVal Sender As Object, ByVal LogString As String)
    Public Event Z_Call_Ring_IN(ByVal Sender As Object, ByVal Number As String, ByVal Name_Ext As String, ByVal UniqueId As String)
    Public Event Z_Call_Ring_Out(ByVal Sender As Object, ByVal CalleID As String, ByVal UniqueId As String)
    Public Event Z_Call_IN_ALL(ByVal Sender As Object, ByVal CalleID As String, ByVal UniqueId As String)
    Public Event Z_Hang_Up(ByVal Sender As Object)
    Public Event Z_Call_UP(ByVal Sender As Object, ByVal Number As String)

    ''' <summary>
    ''' This field stays Nothing until Connect assigns it. Z_Originate or Z_Monitor called before
    ''' that fail inside their Try blocks and return False.
    ''' </summary>
    Private WithEvents Asterisk As AsterNET.Manager.ManagerConnection


    Private _Line_Number As String
    Public Property Line_Number() As String
        Get
            Return _Line_Number
        End Get
        Set(ByVal value As String)
            _Line_Number = value
        End Set
    End Property
    Private _Login As Boolean
    Public Property Login() As Boolean
        Get
            Return _Login
        End Get
        Set(ByVal value As Boolean)
            _Login = value
        End Set
    End Property
    Public Enum Status_Line
        UnRegister = 0
        OFFHook = 1
        RingOUT = 4
        RingIN = 5
        UP = 6
    End Enum
    ''' <summary>
    ''' None of the handlers in this class write Status, so it holds whatever callers assign.
    ''' </summary>
    Private _Status As Status_Line
    Public Property Status() As Status_Line
        Get
            Return _Status
        End Get
        Set(ByVal value As Status_Line)
            _Status = value
        End Set
    End Property

    ''' <summary>
    ''' Passing an empty Line_Number keeps the previously stored one. If the ping check fails, False
    ''' is returned before any connection is created. If Login throws, the message is shown and
    ''' False is returned, but the Login flag keeps its earlier value.
    ''' </summary>
    Public Function Connect(ByVal Line_Number As String, ByVal hostname As String, ByVal port As Integer, ByVal username As String, ByVal password As String) As Boolean
        Try
            If Line_Number <> "" Then
                Me.Line_Number = Line_Number
            End If
            If E_Public.CheckForInternetConnection_Ping(hostname) = False Then Return False
            Asterisk = New AsterNET.Manager.ManagerConnection(hostname, port, username, password)
            Asterisk.Login()
            Login = True
            Return Login
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try


    End Function
    Private Sub StatusLineChanged(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.ManagerEvent) Handles Asterisk.NewState
        Dim o As NewStateEvent
        o = CType(e, NewStateEvent)

        ' Caller numbers "s" and "h" are ignored here and in the NewCallerId handler.
        If o.CallerIdNum = "s" Or o.CallerIdNum = "h" Then
            Exit Sub
        End If
        Select Case (o.ChannelState)
            ' VB Case blocks do not fall through, so OFFHook does nothing, with the same effect as
            ' RingOUT's Exit Sub.
            Case NetDevice.OFFHook
            Case NetDevice.RingOUT
                Exit Sub
            Case NetDevice.RingIN
                If (o.Connectedlinenum = Line_Number) Then

                End If
                ' A ring reaches the line when the line's own number is the caller ID. The
                ' connected-line number is then reported as the other party.
                If (o.CallerIdNum = Line_Number) Then
                    RaiseEvent Z_Call_Ring_IN(Me, o.Connectedlinenum, o.CallerIdName, o.UniqueId)
                End If
            Case NetDevice.UP
                If (o.Connectedlinenum = Line_Number) Then
                    RaiseEvent Z_Call_UP(Me, o.CallerIdNum)
                End If

        End Select
    End Sub
    Private Sub Asterisk_Hangup(ByVal sender As Object, ByVal e As HangupEvent) Handles Asterisk.Hangup
        ' A hangup is reported when the line is on either side of the channel.
        If (e.Connectedlinenum = Line_Number) Or (e.CallerIdNum = Line_Number) Then

            RaiseEvent Z_Hang_Up(Me)
        End If

    End Sub
    Public Sub Logoff()
        If Login Then Asterisk.Logoff()
    End Sub
    ''' <summary>
    ''' Returns the text after the first "Line-" marker. For example, "SIP/Line-205" splits into
    ''' "SIP/" and "205", giving "205", and "Line-1Line-2" gives "1". Input without the marker comes
    ''' back unchanged.
    ''' </summary>
    Private Function Get_Number(ByVal Input_Str As String) As String
        Dim Number_Array() As String = Split(Input_Str, "Line-")
        If Number_Array.Length = 1 Then
            Return Input_Str
        Else
            Return Number_Array(1)
        End If
    End Function
    Private Sub Asterisk_NewCallerId(ByVal sender As Object, ByVal e As AsterNET.Manager.Event.NewCallerIdEvent) Handles Asterisk.NewCallerId
        If e.CallerIdNum = "s" Then Exit Sub
        If e.CallerIdNum = "h" Then Exit Sub
        If e.Attributes Is Nothing Then Exit Sub
        ' Val reads leading digits and yields 0 for empty or non-numeric text. That value then
        ' selects the branch below.
        Dim call_state As Integer = Val(e.Attributes("CallerIDPres"))
        Dim AttachedLineNum As String = e.Attributes("AttachedLineNum")
        Dim CallerIDName As String = e.Attributes("CallerIDName")
        Dim CallerIDNum As String = Get_Number(e.CallerIdNum)

        Select Case call_state
            Case CallState.RingOUT
                If AttachedLineNum = Line_Number Then
                    RaiseEvent Z_Call_Ring_Out(Me, CallerIDNum, e.UniqueId)
                Else
                End If


            Case CallState.RingIN_STATE
                ' This case checks no line number, so it is raised for every line, but only when
                ' both the attribute and the event's caller name equal the same literal.
                If AttachedLineNum = "STR_HIDDEN" And e.CallerIdName = "STR_HIDDEN" Then
                    RaiseEvent Z_Call_IN_ALL(Me, CallerIDNum, e.UniqueId)

                End If
            Case CallState.UP
                If AttachedLineNum = Line_Number Then
                    RaiseEvent Z_Call_UP(Me, CallerIDNum)
                Else
                End If
            Case CallState.Unregister
                If AttachedLineNum = Line_Number Then
                    RaiseEvent Z_Hang_Up(Me)
                End If

            Case Else
                If AttachedLineNum = Line_Number Then
                    ' The raw CallerIdNum, CallerIDName and the event's UniqueId fill Number, Name_Ext
                    ' and UniqueId, in that order.
                    RaiseEvent Z_Call_Ring_IN(Me, e.CallerIdNum, CallerIDName, e.UniqueId)
                End If
        End Select


    End Sub

    ''' <summary>
    ''' With Line_Number "201" and Distination "0912", Channel becomes "Local/201" and Exten "0912"
    ''' in context "context" at priority 1. Async makes the server answer before the call completes.
    ''' The 30000 ms timeout is set on the action and also used as SendAction's wait.
    ''' </summary>
    Public Function Z_Originate(ByVal Distination As String) As Boolean
        Dim originateAction As OriginateAction
        originateAction = New OriginateAction
        originateAction.CallerId = "چ" & Distination
        originateAction.Channel = "Local/" & Line_Number
        originateAction.Exten = Distination
        originateAction.Context = "context"
        originateAction.Priority = 1
        originateAction.Async = True
        originateAction.Timeout = 30000
        Dim response As ManagerResponse
        Try
            response = Me.Asterisk.SendAction(originateAction, originateAction.Timeout)
            ' True means SendAction did not throw and the server did not answer with an error.
            If Not response.IsSuccess() Then Return False
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Distination is used directly as the channel name. The response is never inspected, so True
    ''' only means SendAction did not throw.
    ''' </summary>
    Public Function Z_Monitor(ByVal Distination As String) As Boolean
        Dim call_Act As MonitorAction
        call_Act = New MonitorAction
        call_Act.Channel = Distination
        Dim response As ManagerResponse
        Try
            response = Me.Asterisk.SendAction(call_Act)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
    End Function
End Class
