''' <summary>
''' A composite input control that splits one slash-separated value across four text boxes (TXT1 to
''' TXT4) laid out in a row with labels between them, and rebuilds the value through Text. While a
''' box has focus, IS_Changed is set: filling it to MaxLength moves focus to the next box, Enter
''' steps forward, and the arrow keys cross between boxes. Programmatic writes go through the Text
''' setter, which clears IS_Changed so focus does not jump. Every edit raises Change and refreshes
''' the background colour, and resizing re-lays out the boxes.
''' </summary>
Public Class Z_Cart

    Private IS_Changed As Boolean = False
    Private Cls_Date_Persian As New Globalization.PersianCalendar
    Public RALVELIN_Date As New RALVELIN.Public._Date
    Public Event Change(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    Dim IG_NextFocus As Boolean = True

    Public Property IS_NextFocus() As Boolean
        Get
            Return IG_NextFocus
        End Get
        Set(ByVal value As Boolean)
            IG_NextFocus = value
        End Set
    End Property

    ''' <summary>
    ''' Marking IS_Changed on focus limits auto-advance to typing in the focused box, since
    ''' LostFocus and the Text setter clear it again.
    ''' </summary>
    Private Sub TXT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT1.GotFocus, TXT2.GotFocus, TXT3.GotFocus, TXT4.GotFocus
        sender.SelectAll()
        IS_Changed = True
    End Sub
    Sub Reset()
        ' This goes through the Text setter, so MeDate is split on "/" into the four boxes.
        Me.Text = RALVELIN_Date.MeDate
    End Sub
    ''' <summary>
    ''' Z_KeyPress is raised only for Enter, after focus has moved. Other keys are only passed to
    ''' MDL_Num_Adad.
    ''' </summary>
    Private Sub Key_Pa(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT1.KeyPress, TXT2.KeyPress, TXT3.KeyPress, TXT4.KeyPress
        Select Case sender.Name
            Case TXT1.Name, TXT2.Name, TXT3.Name, TXT4.Name
                Call Mdl_Public.E_Public.MDL_Num_Adad(e, "")
        End Select
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case TXT1.Name : TXT2.Focus()
                Case TXT2.Name : TXT3.Focus()
                Case TXT3.Name : TXT4.Focus()
                Case TXT4.Name
                    ' On the last box, IS_NextFocus decides whether Enter leaves the control for
                    ' the form's next tab stop.
                    If IG_NextFocus Then
                        CType(Me.FindForm, Form).SelectNextControl(CType(Me.FindForm, Form).ActiveControl, True, True, True, True)
                    End If
            End Select
            RaiseEvent Z_KeyPress(Me, e)
        End If
    End Sub
    Private Sub Key_L(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT1.KeyUp, TXT2.KeyUp, TXT3.KeyUp, TXT4.KeyUp
        ' Left moves to the previous box only when the caret is at MaxLength. Right moves to the
        ' next box only when the caret is at position 0.
        If e.KeyCode = Keys.Left Then
            Select Case sender.Name
                Case TXT4.Name : If sender.SelectionStart = sender.MaxLength Then TXT3.Focus()
                Case TXT3.Name : If sender.SelectionStart = sender.MaxLength Then TXT2.Focus()
                Case TXT2.Name : If sender.SelectionStart = sender.MaxLength Then TXT1.Focus()
            End Select
        End If
        If e.KeyCode = Keys.Right Then
            Select Case sender.Name
                Case TXT1.Name : If TXT1.SelectionStart = 0 Then TXT2.Focus()
                Case TXT2.Name : If TXT2.SelectionStart = 0 Then TXT3.Focus()
                Case TXT3.Name : If TXT3.SelectionStart = 0 Then TXT4.Focus()
            End Select
        End If
    End Sub
    Private Sub TXT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT1.LostFocus, TXT2.LostFocus, TXT3.LostFocus, TXT4.LostFocus
        IS_Changed = False
    End Sub
    Private Sub TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT1.TextChanged, TXT2.TextChanged, TXT3.TextChanged, TXT4.TextChanged
        If IS_Changed Then
            ' TXT4 is excluded because it has no following box. For example, with MaxLength 4, the
            ' fourth character typed in TXT1 moves focus to TXT2.
            If Len(sender.Text) = sender.MaxLength And sender.Name <> TXT4.Name Then
                Select Case sender.Name
                    Case TXT1.Name : If TXT2.CanFocus Then TXT2.Focus()
                    Case TXT2.Name : If TXT3.CanFocus Then TXT3.Focus()
                    Case TXT3.Name : If TXT4.CanFocus Then TXT4.Focus()
                End Select
            End If
        End If
        ' The Text setter assigns all four boxes, so one assignment can raise Change up to four
        ' times.
        RaiseEvent Change(Me, e)
        ' The background is recomputed on every edit, not only when Enabled changes.
        Z_Cart_EnabledChanged_1(Me, e)
    End Sub
    Private Sub Z_Cart_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        Me.BackColor = TXT2.BackColor
        If Not Me.Enabled Then
            Me.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Z_Cart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IS_Changed = False
        TXT1.Focus()
    End Sub
    Public Property Value() As String
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            Me.Text = value
        End Set
    End Property
    Public Overrides Property Text() As String
        Get
            ' The value is empty only when all four groups are empty.
            If TXT1.Text = "" And TXT2.Text = "" And TXT3.Text = "" And TXT4.Text = "" Then
                ' Callers get Nothing rather than "///". Otherwise empty groups stay in place, so
                ' "12", "", "3", "" gives "12//3/".
                Return Nothing
            End If
            Return TXT1.Text & "/" & TXT2.Text & "/" & TXT3.Text & "/" & TXT4.Text
        End Get
        Set(ByVal value As String)
            ' Clearing IS_Changed first stops the assignments below from triggering auto-advance.
            IS_Changed = False
            ' In VB a Nothing value also compares equal to "", so it clears all four boxes too.
            If value = "" Then
                TXT1.Clear() : TXT2.Clear() : TXT3.Clear() : TXT4.Clear()
            Else
                ' The value is split on "/" and extra parts are ignored. Missing parts leave
                ' their groups empty.
                Dim Split_Text() As String = Split(value, "/")
                ' Padding to four elements avoids an index error. For "1/2", UBound is 1, and
                ' slots 2 and 3 become Nothing, which the text boxes show as empty.
                If UBound(Split_Text) < 3 Then ReDim Preserve Split_Text(3)
                TXT1.Text = Split_Text(0) : TXT_LostFocus(TXT1, Nothing)
                TXT2.Text = Split_Text(1) : TXT_LostFocus(TXT2, Nothing)
                TXT3.Text = Split_Text(2) : TXT_LostFocus(TXT3, Nothing)
                TXT4.Text = Split_Text(3) : TXT_LostFocus(TXT4, Nothing)
            End If
        End Set
    End Property

    Private Sub Z_Cart_EnabledChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If sender.Enabled = False Then
            Me.BackColor = SystemColors.ButtonFace
        Else
            Me.BackColor = TXT2.BackColor
        End If
    End Sub

    Private Sub Z_Cart_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' 30 pixels are taken off before dividing among the four boxes. The Double result rounds
        ' to even when stored in Long, so a width of 230 gives 50 and a width of 232 gives 50.5,
        ' which rounds to 50.
        Dim Size_X As Long = (Me.Width - 30) / 4
        ' This centres the boxes vertically. For example, a height of 30 with a 20-pixel box gives
        ' 5.
        Dim Loc_Y As Long = (Me.Height - TXT2.Height) / 2

        '------------------------------------------------------------------
        TXT1.Top = Loc_Y
        TXT2.Top = Loc_Y
        TXT3.Top = Loc_Y
        TXT4.Top = Loc_Y

        LBL1.Top = Loc_Y
        LBL2.Top = Loc_Y
        LBL3.Top = Loc_Y
        '------------------------------------------------------------------
        TXT1.Width = Size_X
        TXT2.Width = Size_X
        TXT3.Width = Size_X
        TXT4.Width = Size_X
        '------------------------------------------------------------------
        TXT1.Left = 0
        ' Each label starts where the previous box ends, and the next box starts where that label
        ' ends, so the row depends on the label widths.
        LBL1.Left = TXT1.Right
        TXT2.Left = LBL1.Right

        LBL2.Left = TXT2.Right
        TXT3.Left = LBL2.Right

        LBL3.Left = TXT3.Right
        TXT4.Left = LBL3.Right
        '------------------------------------------------------------------

        Me.BackColor = TXT2.BackColor
        If Not Me.Enabled Then
            Me.BackColor = Color.Transparent
        End If
    End Sub
End Class
