' Lets a form be dragged with the mouse and maps Ctrl-key shortcuts and F12 to a form's command
' buttons. The three mouse routines share module-level drag state. Mdl_Mouse_Down records the
' press point and sets the flag, Mdl_Mouse_Move shifts the form while the flag is set, and
' Mdl_Mouse_Up clears it, so all three belong on the same control's mouse events. MDL_Hot_key is
' late-bound: it finds buttons by name in the sender's Controls collection and calls click
' handlers by name on the sender. Focus_ tries to focus any object and reports whether it could.
Imports System.Windows.Forms
Imports RALVELIN.Tools
Module MouseKeybord
#Region "Variable Mouse"
    ''' <summary>
    ''' Module-level, so every form using these routines shares one drag flag and press point.
    ''' </summary>
    Public Mouse_Drog As Boolean
    ''' <summary>
    ''' Press point in the coordinates of the control that raised MouseDown; later move events are
    ''' measured against it.
    ''' </summary>
    Public Mouse_x As Double
    Public Mouse_y As Double

#End Region
    ''' <summary>
    ''' ZmindOpj is late-bound and only needs a Cursor property; the SizeAll cursor marks the drag
    ''' for as long as the button is held.
    ''' </summary>
    Public Sub Mdl_Mouse_Down(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal ZmindOpj As Object)
        Mouse_Drog = True
        Mouse_y = e.Y
        Mouse_x = e.X
        ZmindOpj.Cursor = Cursors.SizeAll
    End Sub
    ''' <summary>
    ''' Clearing the flag makes later move events leave the form where it is.
    ''' </summary>
    Public Sub Mdl_Mouse_Up(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal ZmindOpj As Object)
        Mouse_Drog = False
        ZmindOpj.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Shifts the form by the pointer's offset from the press point. For example, pressed at X=10,
    ''' then a move to X=15 with Left=200 gives Left=205. The control moves with the form, so the
    ''' pointer sits at X=10 again and the next move is measured from there. The Double result is
    ''' converted back to the Integer Left and Top on assignment.
    ''' </summary>
    Public Sub Mdl_Mouse_Move(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal ZmindOpj As Object, ByVal MeForm As RALVELIN.Tools.Form)
        If Mouse_Drog Then
            MeForm.Left = MeForm.Left + e.X - Mouse_x
            MeForm.Top = MeForm.Top + e.Y - Mouse_y
        End If
    End Sub
#Region "Hot_Key"
    Private oHK_Meform As Windows.Forms.Form
    Private oHK_Keycode As Integer
    ''' <summary>
    ''' sender must be the form whose buttons and handlers are looked up. A button fires only if it
    ''' exists and CanFocus is true, meaning it is visible and enabled. Handlers receive Nothing as
    ''' their event arguments.
    ''' </summary>
    Public Sub MDL_Hot_key(ByVal sender As Object, ByVal KeyCode As KeyEventArgs)
        ' Any error, such as a click handler this form lacks, continues at the next
        ' statement instead of reaching the caller.
        On Error Resume Next
        ' Acts on Ctrl plus a listed key, or on F12 with or without Ctrl; any other combination
        ' does nothing.
        If KeyCode.Control = True Or KeyCode.KeyCode = Keys.F12 Then
            ' Pressing Ctrl by itself raises a key event whose KeyCode is ControlKey, which needs
            ' no action.
            If KeyCode.KeyCode = Keys.ControlKey Then Exit Sub
            Select Case KeyCode.KeyCode
                Case Keys.S
                    ' Both save and send run on one Ctrl+S when the form has both buttons.
                    If sender.Controls("cmdSave") IsNot Nothing AndAlso sender.Controls("cmdSave").CanFocus = True Then
                        ' Focusing the button first moves focus off the current input control, so
                        ' that control's leave events run before the handler.
                        sender.Controls("cmdSave").Focus()
                        sender.cmdSave_Click(sender, Nothing)
                    End If
                    If sender.Controls("cmdSend") IsNot Nothing AndAlso sender.Controls("cmdSend").CanFocus = True Then
                        sender.Controls("cmdSend").Focus()
                        sender.cmdSend_Click(sender, Nothing)
                    End If
                Case Keys.A
                    If sender.Controls("CmdDeffult") IsNot Nothing AndAlso sender.Controls("CmdDeffult").CanFocus Then
                        sender.Controls("CmdDeffult").Focus()
                        sender.CmdDeffult_Click(sender, Nothing)
                    End If
                Case Keys.M
                    If sender.Controls("CmdMore") IsNot Nothing AndAlso sender.Controls("CmdMore").CanFocus Then
                        sender.Controls("CmdMore").Focus()
                        sender.CmdMore_Click(sender, Nothing)
                    End If
                ' cmdNew takes priority; only when it is absent or unfocusable are cmdSNew and
                ' cmdNO tried, and both may run.
                Case Keys.N
                    If sender.Controls("cmdNew") IsNot Nothing AndAlso sender.Controls("cmdNew").CanFocus Then
                        sender.Controls("cmdNew").Focus()
                        sender.cmdnew_Click(sender, Nothing)
                    Else
                        If sender.Controls("cmdSNew") IsNot Nothing AndAlso sender.Controls("cmdSNew").CanFocus Then
                            sender.Controls("cmdSNew").Focus()
                            sender.CmdSNew_Click(sender, Nothing)
                        End If
                        If sender.Controls("cmdNO") IsNot Nothing AndAlso sender.Controls("cmdNO").CanFocus Then
                            sender.Controls("cmdNO").Focus()
                            sender.cmdNo_Click(sender, Nothing)
                        End If
                    End If
                Case Keys.E
                    If sender.Controls("cmdEdit") IsNot Nothing AndAlso sender.Controls("cmdEdit").CanFocus Then
                        sender.Controls("cmdEdit").Focus()
                        sender.cmdEdit_Click(sender, Nothing)
                    ElseIf sender.Controls("cmdSEdit") IsNot Nothing AndAlso sender.Controls("cmdSEdit").CanFocus Then
                        sender.Controls("cmdSEdit").Focus()
                        sender.cmdSedit_Click(sender, Nothing)
                    End If
                Case Keys.D
                    If sender.Controls("cmdDelete") IsNot Nothing AndAlso sender.Controls("cmdDelete").CanFocus Then
                        sender.Controls("cmdDelete").Focus()
                        sender.cmddelete_Click(sender, Nothing)
                    ElseIf sender.Controls("cmdSDelete") IsNot Nothing AndAlso sender.Controls("cmdSDelete").CanFocus Then
                        sender.Controls("cmdSDelete").Focus()
                        sender.cmdSdelete_Click(sender, Nothing)
                    End If
                Case Keys.Enter
                    If sender.Controls("cmdSelect") IsNot Nothing AndAlso sender.Controls("cmdSelect").CanFocus Then
                        sender.Controls("cmdSelect").Focus()
                        sender.cmdSelect_Click(sender, Nothing)
                    End If
                    ' Up to three handlers can run for one Ctrl+Enter.
                    If sender.Controls.IndexOfKey("cmdOK") > -1 Then
                        If sender.Controls("cmdOK").CanFocus Then
                            sender.Controls("cmdOK").Focus()
                            sender.cmdOK_Click(sender, Nothing)
                        End If
                    End If
                    If sender.Controls("CmdReport") IsNot Nothing AndAlso sender.Controls("CmdReport").CanFocus Then
                        sender.Controls("CmdReport").Focus()
                        sender.CmdReport_Click(sender, Nothing)
                    End If
                Case Keys.P
                    If sender.Controls("cmdPrint") IsNot Nothing AndAlso sender.Controls("cmdPrint").CanFocus Then
                        sender.Controls("cmdPrint").Focus()
                        sender.cmdPrint_Click(sender, Nothing)
                    End If
                Case Keys.F
                    If sender.Controls("cmdFind") IsNot Nothing AndAlso sender.Controls("cmdFind").CanFocus Then
                        sender.Controls("cmdFind").Focus()
                        sender.cmdFind_Click(sender, Nothing)
                    End If
                Case Keys.K
                    If sender.Controls("cmdKardex") IsNot Nothing AndAlso sender.Controls("cmdKardex").CanFocus Then
                        sender.Controls("cmdKardex").Focus()
                        sender.cmdKardex_Click(sender, Nothing)
                    End If
                ' Ctrl+Backspace.
                Case Keys.Back
                    If sender.Controls("cmdPer") IsNot Nothing AndAlso sender.Controls("cmdPer").CanFocus Then
                        sender.Controls("cmdPer").Focus()
                        sender.cmdPer_Click(sender, Nothing)
                    End If
                Case Keys.F12
                    If sender.Controls("cmdExit") IsNot Nothing AndAlso sender.Controls("cmdExit").CanFocus Then
                        sender.Controls("cmdExit").Focus()
                        sender.cmdExit_Click(sender, Nothing)
                    End If
                Case Keys.T
                    If sender.Controls("cmdTatbigh") IsNot Nothing AndAlso sender.Controls("cmdTatbigh").CanFocus Then
                        sender.Controls("cmdTatbigh").Focus()
                        sender.cmdTatbigh_Click(sender, Nothing)
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when CanFocus was true and Focus was called. When CanFocus is false, the
    ''' code falls through to label A. When sender lacks these members, the error jumps to label A.
    ''' In both cases the function returns its default False.
    ''' </summary>
    Public Function Focus_(ByVal sender As Object) As Boolean
        On Error GoTo A
        If sender.CanFocus Then
            sender.Focus()
            Return True
        End If
A:
    End Function
#End Region
End Module
