''' <summary>
''' Time box "HH:mm". Reset puts a time in it (the present one for Nothing), L_Data shows the time of
''' a stored value, S_Data joins it to a Persian date for the record. Enter moves on
''' (IS_NextFocus) and raises Z_KeyLost.
''' </summary>
Public Class Z_Time
    Inherits System.Windows.Forms.TextBox

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs)

    Public Property IS_NextFocus As Boolean

    Public Sub New()
        Me.MaxLength = 5
        Me.TextAlign = HorizontalAlignment.Center
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

    ''' <summary>Shows the time of xTime; Nothing (also #12:00 AM#) gives the present time.</summary>
    Public Sub Reset(Optional ByVal xTime As Date = Nothing)
        If xTime = Nothing Then xTime = Now
        Me.Text = xTime.ToString("HH:mm")
    End Sub

    ''' <summary>Shows the time of a stored value (date and time, time of day, or text).</summary>
    Public Sub L_Data(ByVal xTime As Object)
        If xTime Is Nothing OrElse IsDBNull(xTime) Then Me.Text = "" : Return
        If TypeOf xTime Is Date Then
            Me.Text = CDate(xTime).ToString("HH:mm")
        ElseIf TypeOf xTime Is TimeSpan Then
            Dim T As TimeSpan = CType(xTime, TimeSpan)
            Me.Text = T.Hours.ToString("00") & ":" & T.Minutes.ToString("00")
        Else
            Me.Text = Time_Format(CStr(xTime))
        End If
    End Sub

    ''' <summary>The Persian date Date_Shamsi ("1399/01/15") at this time, as a date for the record.</summary>
    Public Function S_Data(ByVal Date_Shamsi As String) As Date
        Dim T As String = Time_Format(Me.Text)
        Dim xDate As Date = (New RALVELIN.Public._Date).Mdl_Date_To_Miladi(Date_Shamsi, If(T, "00:00"))
        If xDate = Nothing Then xDate = Today.Add(If(T Is Nothing, TimeSpan.Zero, TimeSpan.Parse(T)))
        Return xDate
    End Function

    ''' <summary>False, with the "empty field" message, while the box holds no time.</summary>
    Public Function Check_Validate() As Boolean
        If Time_Format(Me.Text) IsNot Nothing Then Return True
        Return Empty_Field(Me, Nothing)
    End Function

    ''' <summary>"H:m", "HHmm" ... as "HH:mm"; Nothing when it is not a time of day.</summary>
    Private Function Time_Format(ByVal Matn As String) As String
        Matn = Latin_Digits(Matn).Trim
        Dim H As Integer, M As Integer
        If Matn.Contains(":") Then
            Dim P() As String = Matn.Split(":"c)
            If P.Length < 2 OrElse Not Integer.TryParse(P(0), H) OrElse Not Integer.TryParse(P(1), M) Then Return Nothing
        ElseIf Matn.Length = 4 AndAlso Integer.TryParse(Matn, H) Then
            M = H Mod 100 : H \= 100
        Else
            Return Nothing
        End If
        If H < 0 OrElse H > 23 OrElse M < 0 OrElse M > 59 Then Return Nothing
        Return H.ToString("00") & ":" & M.ToString("00")
    End Function

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            Dim C As Char = Latin_Digit(e.KeyChar)
            If Not (Char.IsDigit(C) OrElse C = ":"c) Then
                e.Handled = True
            Else
                e.KeyChar = C
                If Char.IsDigit(C) AndAlso Me.TextLength = 2 AndAlso Me.SelectionStart = 2 AndAlso Me.SelectionLength = 0 Then Me.AppendText(":")
            End If
        End If
        MyBase.OnKeyPress(e)
        If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        Dim T As String = Time_Format(Me.Text)
        If T IsNot Nothing Then Me.Text = T
        MyBase.OnLeave(e)
    End Sub
End Class
