Imports System.Globalization

''' <summary>
''' Persian (Shamsi) date box. It takes "1399/01/15" (also "1399/1/5", "99/01/15" or "13990115") and
''' keeps it as "1399/01/15"; a date the Persian calendar does not have (month 13, 1400/12/30 ...)
''' is refused. With z_IS_No_Sale False the date is a yearly one (an occasion), so only the month
''' and day are checked and "0000" stands for the year; with Z_IS_No_Roz the box takes a month
''' ("1399/01"). Enter moves on (IS_NextFocus) and raises Z_KeyLost; the button raises
''' Z_Calend_Click for the program's calendar.
''' </summary>
Public Class Z_Date
    Inherits UserControl

    Private ReadOnly txt_Date As New System.Windows.Forms.TextBox
    Private ReadOnly cmd_Calend As New Button
    Private Shared ReadOnly PCalendar As New PersianCalendar

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As KeyPressEventArgs)
    Public Event Z_Calend_Click(ByVal sender As Z_Date, ByVal e As EventArgs)

    Public Property IS_NextFocus As Boolean
    ''' <summary>True (the designers' usual value): a full date; False: a yearly date (month/day).</summary>
    Public Property z_IS_No_Sale As Boolean = True
    ''' <summary>True: year and month only.</summary>
    Public Property Z_IS_No_Roz As Boolean

    Public Sub New()
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        txt_Date.Dock = DockStyle.Fill
        txt_Date.RightToLeft = System.Windows.Forms.RightToLeft.No
        txt_Date.TextAlign = HorizontalAlignment.Center
        txt_Date.MaxLength = 10
        cmd_Calend.Dock = DockStyle.Right
        cmd_Calend.Width = 24
        cmd_Calend.Text = "..."
        cmd_Calend.TabStop = False
        Me.Controls.Add(txt_Date)
        Me.Controls.Add(cmd_Calend)
        AddHandler cmd_Calend.Click, Sub(s, e) RaiseEvent Z_Calend_Click(Me, e)
        AddHandler txt_Date.KeyPress, AddressOf Date_KeyPress
        AddHandler txt_Date.Validating, AddressOf Date_Validating
    End Sub

    ''' <summary>The text as typed.</summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return txt_Date.Text
        End Get
        Set(ByVal value As String)
            txt_Date.Text = If(value, "")
        End Set
    End Property

    ''' <summary>
    ''' The date as "yyyy/MM/dd" ("" while the box is empty or the date is not one). Setting an
    ''' empty text clears the box; a date the calendar does not have is refused and the box keeps
    ''' its date.
    ''' </summary>
    Public Property Value As String
        Get
            Return If(Date_Format(txt_Date.Text), "")
        End Get
        Set(ByVal value As String)
            If value = Nothing OrElse value.Trim = "" Then txt_Date.Text = "" : Return
            Dim D As String = Date_Format(value)
            If D IsNot Nothing Then txt_Date.Text = D
        End Set
    End Property

    ''' <summary>Today's date in the box.</summary>
    Public Sub Reset()
        Dim D As String = PCalendar.GetYear(Now).ToString("0000") & "/" & PCalendar.GetMonth(Now).ToString("00") & "/" & PCalendar.GetDayOfMonth(Now).ToString("00")
        If Z_IS_No_Roz Then D = D.Substring(0, 7)
        txt_Date.Text = D
    End Sub

    ''' <summary>
    ''' The text as "yyyy/MM/dd" (or "yyyy/MM"), Nothing when it is not a date of the Persian
    ''' calendar. Two-digit years are 13xx; a yearly date keeps its year as typed, "0000" if none.
    ''' </summary>
    Private Function Date_Format(ByVal Matn As String) As String
        Matn = Latin_Digits(Matn).Trim
        If Matn = "" Then Return Nothing
        Dim P() As String
        If Matn.Contains("/") OrElse Matn.Contains("-") Then
            P = Matn.Split("/"c, "-"c)
        ElseIf Matn.Length = 8 Then
            P = {Matn.Substring(0, 4), Matn.Substring(4, 2), Matn.Substring(6, 2)}
        ElseIf Matn.Length = 6 AndAlso Z_IS_No_Roz Then
            P = {Matn.Substring(0, 4), Matn.Substring(4, 2)}
        Else
            Return Nothing
        End If
        If P.Length <> If(Z_IS_No_Roz, 2, 3) Then Return Nothing
        For Each S As String In P
            If S = "" OrElse Not S.All(AddressOf Char.IsDigit) Then Return Nothing
        Next
        Dim Y As Integer = CInt(P(0)), M As Integer = CInt(P(1)), D As Integer = If(Z_IS_No_Roz, 1, CInt(P(2)))
        If P(0).Length <= 2 AndAlso (z_IS_No_Sale OrElse Y <> 0) Then Y += 1300
        If M < 1 OrElse M > 12 OrElse D < 1 Then Return Nothing
        If z_IS_No_Sale Then
            If Y < 1 OrElse Y > 9378 OrElse D > PCalendar.GetDaysInMonth(Y, M) Then Return Nothing
        Else
            ' A yearly date: months 1-6 have 31 days, 7-11 have 30 and Esfand 30 in a leap year.
            If D > If(M <= 6, 31, 30) Then Return Nothing
        End If
        Dim Result As String = Y.ToString("0000") & "/" & M.ToString("00")
        If Not Z_IS_No_Roz Then Result &= "/" & D.ToString("00")
        Return Result
    End Function

    Private Sub Date_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            Dim C As Char = Latin_Digit(e.KeyChar)
            If Not (Char.IsDigit(C) OrElse C = "/"c) Then e.Handled = True : Return
            e.KeyChar = C
            ' The slashes come by themselves after the year and the month.
            If Char.IsDigit(C) AndAlso txt_Date.SelectionLength = 0 AndAlso txt_Date.SelectionStart = txt_Date.TextLength _
                AndAlso (txt_Date.TextLength = 4 OrElse (txt_Date.TextLength = 7 AndAlso Not Z_IS_No_Roz)) Then
                txt_Date.AppendText("/")
            End If
        End If
        If Enter_Key(Me, e, IS_NextFocus) Then RaiseEvent Z_KeyLost(Me, e)
    End Sub

    ''' <summary>A date that is not one keeps the focus in the box, with a message.</summary>
    Private Sub Date_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If txt_Date.Text.Trim = "" Then Return
        Dim D As String = Date_Format(txt_Date.Text)
        If D Is Nothing Then
            e.Cancel = True
            Mdl_Public.E_Error.MDL_MsgBox("تاریخ وارد شده صحیح نمی باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, "")
        Else
            txt_Date.Text = D
        End If
    End Sub
End Class
