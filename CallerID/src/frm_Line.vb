' Shows up to eight phone-line panels filled from the Lines table, plus a log text box where the
' newest entry is added at the top. Caller, enabled and connection notifications come in through
' three public handlers. Each one, when called off the UI thread, replays itself on the UI thread
' through a delegate it keeps in a field. Caller events are routed by line number to a panel, and
' only incoming and outgoing calls are written to the log. Closing the form or pressing Escape
' hides it rather than disposing it, so the panels and the log persist.
Imports RALVELIN.Chat
Imports System.Management
Imports RALVELIN.Data
Imports RALVELIN.Error
Public Class frm_Line
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Width = frm_Main.Width
        Me.Left = frm_Main.Left
        ' RENMENO sets the height, so it must run before Top is worked out; the window then sits just
        ' above the main form with a 5-pixel gap.
        RENMENO()
        Me.Top = frm_Main.Top - Me.Height - 5
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Delegate Sub CallerEventHandler(ByVal sender As Object, ByVal CallerEvent As CallerEventArgs)
    ''' <summary>
    ''' Cached delegate back to Chat_Recived, so Invoke can rerun the handler on the UI thread with
    ''' the same sender and event; the fields on the next lines do the same for EnabledChange and
    ''' IDCallerConnected.
    ''' </summary>
    Private m_SyncEvent As New CallerEventHandler(AddressOf Chat_Recived)

    Delegate Sub CallerEbanledHandler(ByVal Sender As Object, ByVal IS_Enabled As Boolean)
    Private m_Enabled As New CallerEbanledHandler(AddressOf EnabledChange)

    Delegate Sub CallerConnectHandler(ByVal sender As Object, ByVal IS_Connected As Boolean)
    Private m_Connected As New CallerConnectHandler(AddressOf IDCallerConnected)

    Public Sub RENMENO()
        Dim DT As New DataTable
        ' When Open_Data returns False the method leaves before touching anything, so the panels,
        ' their visibility and the form height keep their earlier state.
        If RALVELIN_Data.Open_Data(Me, DT, "Select * From Lines Order By Code_Line", True) = False Then
            Exit Sub
        End If

        ' All eight panels are cleared and hidden before loading, so a reload with fewer rows
        ' leaves no data from an earlier load in the unused panels.
        CallLine1.Clear()
        CallLine2.Clear()
        CallLine3.Clear()
        CallLine4.Clear()
        CallLine5.Clear()
        CallLine6.Clear()
        CallLine7.Clear()
        CallLine8.Clear()

        CallLine1.Visible = False
        CallLine2.Visible = False
        CallLine3.Visible = False
        CallLine4.Visible = False
        CallLine5.Visible = False
        CallLine6.Visible = False
        CallLine7.Visible = False
        CallLine8.Visible = False
        ' Each line takes its control height plus 1 pixel, and 60 is added for the frame and
        ' checkbox. With 3 rows: 66*3 + 67 + 60 = 325. There are 8 line panels at most.
        Me.Height = (CallLine8.Height + 1) * Math.Min(DT.Rows.Count, 8) + txt_Revice.Height + 60
        ' The case value is the row count minus 2: one row gives case -1, two rows case 0, and
        ' eight or more rows case 6 (the first eight lines).
        Select Case DT.Rows.Count - 2
            ' Zero rows give case -2, which no branch matches, so no panel is loaded and the
            ' height is only the text box plus 60. Each branch passes the row's second column to
            ' the panels in Code_Line order.
            Case -1
                CallLine1.Load_Line(DT.Rows(0).Item(1))
            Case 0
                CallLine1.Load_Line(DT.Rows(0).Item(1))
                CallLine2.Load_Line(DT.Rows(1).Item(1))
            Case 1
                CallLine1.Load_Line(DT.Rows(0).Item(1))
                CallLine2.Load_Line(DT.Rows(1).Item(1))
                CallLine3.Load_Line(DT.Rows(2).Item(1))
            Case 2
                CallLine1.Load_Line(DT.Rows(0).Item(1))
                CallLine2.Load_Line(DT.Rows(1).Item(1))
                CallLine3.Load_Line(DT.Rows(2).Item(1))
                CallLine4.Load_Line(DT.Rows(3).Item(1))
            Case 3
                CallLine1.Load_Line(DT.Rows(0).Item(1))
                CallLine2.Load_Line(DT.Rows(1).Item(1))
                CallLine3.Load_Line(DT.Rows(2).Item(1))
                CallLine4.Load_Line(DT.Rows(3).Item(1))
                CallLine5.Load_Line(DT.Rows(4).Item(1))
            Case 4
                CallLine1.Load_Line(DT.Rows(0).Item(1))
                CallLine2.Load_Line(DT.Rows(1).Item(1))
                CallLine3.Load_Line(DT.Rows(2).Item(1))
                CallLine4.Load_Line(DT.Rows(3).Item(1))
                CallLine5.Load_Line(DT.Rows(4).Item(1))
                CallLine6.Load_Line(DT.Rows(5).Item(1))
            Case 5
                CallLine1.Load_Line(DT.Rows(0).Item(1))
                CallLine2.Load_Line(DT.Rows(1).Item(1))
                CallLine3.Load_Line(DT.Rows(2).Item(1))
                CallLine4.Load_Line(DT.Rows(3).Item(1))
                CallLine5.Load_Line(DT.Rows(4).Item(1))
                CallLine6.Load_Line(DT.Rows(5).Item(1))
                CallLine7.Load_Line(DT.Rows(6).Item(1))
            ' Rows past the eighth are never loaded because there is no panel for them.
            Case Is >= 6
                CallLine1.Load_Line(DT.Rows(0).Item(1))
                CallLine2.Load_Line(DT.Rows(1).Item(1))
                CallLine3.Load_Line(DT.Rows(2).Item(1))
                CallLine4.Load_Line(DT.Rows(3).Item(1))
                CallLine5.Load_Line(DT.Rows(4).Item(1))
                CallLine6.Load_Line(DT.Rows(5).Item(1))
                CallLine7.Load_Line(DT.Rows(6).Item(1))
                CallLine8.Load_Line(DT.Rows(7).Item(1))
        End Select
    End Sub

    ''' <summary>
    ''' Cancelling the close keeps this instance and its log alive, so reopening the form shows the
    ''' same state.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Off the UI thread the handler calls itself again synchronously through m_SyncEvent, and the
    ''' Else branch then does the work. A line number outside 1 to 8 matches no case, so no panel
    ''' changes and Caption stays Nothing.
    ''' </summary>
    Public Sub Chat_Recived(ByVal sender As Object, ByVal CallerEvent As CallerEventArgs)
        Dim Caption As String = Nothing
        If Me.InvokeRequired Then
            Me.Invoke(m_SyncEvent, New Object() {sender, CallerEvent})
        Else
            '---------------------------------------------------------
            Select Case CallerEvent.Line
                Case 1
                    Caption = Call_Event(CallLine1, CallerEvent)
                Case 2
                    Caption = Call_Event(CallLine2, CallerEvent)
                Case 3
                    Caption = Call_Event(CallLine3, CallerEvent)
                Case 4
                    Caption = Call_Event(CallLine4, CallerEvent)
                Case 5
                    Caption = Call_Event(CallLine5, CallerEvent)
                Case 6
                    Caption = Call_Event(CallLine6, CallerEvent)
                Case 7
                    Caption = Call_Event(CallLine7, CallerEvent)
                Case 8
                    Caption = Call_Event(CallLine8, CallerEvent)
            End Select
            If CallerEvent.Status = CallerEventArgs.Status_Line.Call_IN Or CallerEvent.Status = CallerEventArgs.Status_Line.Call_Out Then
                txt_Revice.Text = CallerEvent.Line & ":" & CallerEvent.Number & ":" & Caption & vbNewLine & txt_Revice.Text
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same marshalling pattern as Chat_Recived, then prepends one of two fixed messages
    ''' chosen by the flag.
    ''' </summary>
    Public Sub EnabledChange(ByVal Sender As Object, ByVal IS_Enabled As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(m_Enabled, New Object() {Sender, IS_Enabled})
        Else
            txt_Revice.Text = IIf(IS_Enabled = True, "اتصال به سرور انجام شد", "اتصال قطع شد") & vbNewLine & txt_Revice.Text
        End If
    End Sub
    ''' <summary>
    ''' Identical in shape to EnabledChange, but it reports the device connection through
    ''' m_Connected with its own pair of messages.
    ''' </summary>
    Public Sub IDCallerConnected(ByVal sender As Object, ByVal IS_Connected As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(m_Connected, New Object() {sender, IS_Connected})
        Else
            txt_Revice.Text = IIf(IS_Connected = True, "اتصال به دستگاه انجام شد", "اتصال به دستگاه قطع شد") & vbNewLine & txt_Revice.Text
        End If
    End Sub
    ''' <summary>
    ''' Sends the event to the matching method of the given panel. Only call-in and call-out return
    ''' a value, read from Name_Tel after the panel has handled the number; every other status
    ''' returns Nothing, so the log gets an empty name.
    ''' </summary>
    Private Function Call_Event(ByVal CallObject As CallLine, ByVal CallerEvent As CallerEventArgs) As String
        Dim Result As String = Nothing
        Select Case CallerEvent.Status
            Case CallerEventArgs.Status_Line.Digit
                CallObject.Digit(CallerEvent.Number)
            Case CallerEventArgs.Status_Line.Offhook
                CallObject.OffHook()
            Case CallerEventArgs.Status_Line.Onhook
                CallObject.OnHook()
            Case CallerEventArgs.Status_Line.Call_IN
                CallObject.CallIN(CallerEvent.Number)
                Result = CallObject.Name_Tel
            Case CallerEventArgs.Status_Line.Call_Out
                CallObject.CallOut(CallerEvent.Number)
                Result = CallObject.Name_Tel
        End Select
        Return Result
    End Function

    Private Sub Z_CHB_Auto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Z_CHB_Auto.CheckedChanged

    End Sub

    ''' <summary>
    ''' KeyData includes modifier keys, so only a plain Escape matches. The form is hidden, as in
    ''' FormClosing, rather than closed.
    ''' </summary>
    Private Sub frm_Line_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyData = Keys.Escape And Me.Visible = True Then
            Me.Visible = False
        End If
    End Sub
End Class
