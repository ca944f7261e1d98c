' A user control that shows one telephone line: the current number, a running seconds counter, a
' status image, and history for that number read from the Call_Event table. Host code calls
' CallIN, Digit, CallOut, OffHook and OnHook as line events arrive, and each number change runs
' L_Data's lookups. Time_Second is shared by the tick handler and the reset paths. is_Digit
' decides whether dialed digits replace or extend the number, and three buttons open a report for
' the current number.
Imports RALVELIN
Imports RALVELIN.Data.Databank
Imports RALVELIN.Public.Librarys
Imports RALVELIN.Public.clsMain

Public Class CallLine

    Public Line As Integer
    Public Time_Start As DateTime
    Public ID_Call As Long
    Public Number As String
    Public Time_Second As Long
    Dim M_Status As CallerEventArgs.Status_Line
    Dim is_Digit As Boolean

    ''' <summary>
    ''' Base WHERE clauses for the report buttons: outgoing calls, incoming calls, and incoming
    ''' calls with no recorded end time; cmdCallOut_Click appends the number filter.
    ''' </summary>
    Dim SQL_C_Out As String = " Where IS_In = 0 "
    Dim SQL_C_IN As String = " Where IS_In = 1 "
    Dim SQL_C_Miss As String = " Where IS_In = 1 AND Time_Call_E IS null "
    Public Sub Load_Line(Line_Number As String)
        Me.Line_Number = Line_Number
        Me.Visible = True
    End Sub
    Property Line_Number As String
        Get
            Return lblLine.Text
        End Get
        Set(value As String)
            lblLine.Text = value
        End Set
    End Property
    Property Status As CallerEventArgs.Status_Line
        Get
            Return M_Status
        End Get
        Set(value As CallerEventArgs.Status_Line)
            ' Only the four listed states change the button image; other values such as Digit keep
            ' the previous image but are still stored.
            Select Case value
                Case CallerEventArgs.Status_Line.Call_IN
                    cmdCallIn.BackgroundImage = My.Resources._IN
                Case CallerEventArgs.Status_Line.Call_Out
                    cmdCallIn.BackgroundImage = My.Resources._OU
                Case CallerEventArgs.Status_Line.Offhook
                    cmdCallIn.BackgroundImage = My.Resources._OF
                Case CallerEventArgs.Status_Line.Onhook
                    cmdCallIn.BackgroundImage = My.Resources._ON
            End Select
            M_Status = value
        End Set
    End Property
    Sub Clear()
        lblNumber.Text = ""
        lblNum_1.Text = ""
        lblNum_2.Text = ""
        lblNum_3.Text = ""

        lblName.Text = ""
        lblTime.Text = ""
        Time_Second = 0
        lblSecond.Text = ""
        Timer1.Enabled = False
        Status = CallerEventArgs.Status_Line.Onhook
    End Sub
    ''' <summary>The handset is put down: the talk timer stops.</summary>
    Sub OnHook()
        Timer1.Enabled = False
        is_Digit = False
        Status = CallerEventArgs.Status_Line.Onhook
    End Sub
    ''' <summary>The handset is picked up: the talk timer starts.</summary>
    Sub OffHook()
        Time_Second = 0
        ' Ticking once right after resetting to zero makes the label show 1 second at once instead
        ' of after the first interval.
        Timer1_Tick(Timer1, Nothing)
        Timer1.Enabled = True
        Status = CallerEventArgs.Status_Line.Offhook
    End Sub


    Sub CallIN(Number As String)
        ' Clear zeroes the counter first, so the tick below starts the incoming call at 1 second.
        Clear()
        Me.Number = Number
        lblNumber.Text = Me.Number
        Timer1.Enabled = True
        Timer1_Tick(Timer1, Nothing)
        L_Data(Number)
        is_Digit = False
        Status = CallerEventArgs.Status_Line.Call_IN

    End Sub
    Sub Digit(Number As String)
        ' The first digit after a reset replaces the shown number and later digits append, so 0,
        ' 2, 1 gives 021, with the lookups rerun on each digit.
        If Not is_Digit Then
            lblNumber.Text = ""
            Me.Number = ""
            is_Digit = True
        End If
        Me.Number += Number
        lblNumber.Text += Number
        L_Data(Me.Number)
        Status = CallerEventArgs.Status_Line.Digit
    End Sub
    Sub CallOut(Number As String)
        Me.Number = Number
        lblNumber.Text = Me.Number
        Timer1.Enabled = False
        L_Data(Number)
        is_Digit = False
        Status = CallerEventArgs.Status_Line.Call_Out
    End Sub
    Sub L_Data(Number As String)
        ' Val reads the leading numeric value, so an empty number or one such as "3" skips every
        ' lookup and leaves the labels as they were.
        If Val(Number) < 4 Then Exit Sub

        ' Single quotes are doubled before the number goes into the SQL text literals below.
        Dim Tel As String = Replace(Number, "'", "''")
        lblNum_1.Text = RALVELIN_Data.Find_Dual_Data(ParentForm, "SELECT Count(*) FROM Call_Event Where IS_In = 0 AND Tel ='" & Tel & "' ")
        lblNum_2.Text = RALVELIN_Data.Find_Dual_Data(ParentForm, " SELECT Count(*) FROM Call_Event Where IS_In = 1 AND Tel ='" & Tel & "' ")
        lblNum_3.Text = RALVELIN_Data.Find_Dual_Data(ParentForm, "SELECT Count(*) FROM Call_Event Where IS_In = 1 AND Time_Call_E IS null AND Tel ='" & Tel & "' ")
        lblName.Text = RALVELIN_Data.Find_Dual_Data(ParentForm, "Select [dbo].[Get_Name] ('" & Tel & "')")
        Dim Tim_Dia As Long = RALVELIN_Data.Find_Dual_Data(ParentForm, "Select sum(Datediff(second,Time_call_S,Time_Call_E)) FROM Call_Event  Where Tel ='" & Tel & "'")
        ' Totals above 60 seconds show as minutes; Math.Round rounds halves to even, so 150
        ' seconds gives 2.5 and displays 2.
        If Tim_Dia > 60 Then
            lblTime.Text = Math.Round(Tim_Dia / 60) & " دقیقه "
        Else
            lblTime.Text = Tim_Dia & " ثانیه "
        End If


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Time_Second += 1
        lblSecond.Text = Time_Second & " ثانیه"

    End Sub


    ReadOnly Property Name_Tel As String
        Get
            Return lblName.Text
        End Get
    End Property

    Private Sub cmdCallIn_Click(sender As Object, e As EventArgs) Handles cmdCallIn.Click
        Clear()
    End Sub
    Private Sub cmdCallOut_Click(sender As Object, e As EventArgs) Handles cmdCallOut.Click, cmdAbort.Click, Button1.Click
        ' A Val of 0 means there is no usable number, so no report opens.
        If Val(Number) = 0 Then Exit Sub
        Dim type As Zen_Noe_Prv
        Dim SQL As String = Nothing
        ' One handler serves three buttons: the sender's name picks the report type and base
        ' filter, and its Tag becomes part of the report title.
        Dim obj = sender.name
        If obj = Button1.Name Then
            type = Zen_Noe_Prv.zn_C_IN
            SQL = SQL_C_IN
        ElseIf obj = cmdCallOut.Name Then
            type = Zen_Noe_Prv.zn_C_Out
            SQL = SQL_C_Out
        ElseIf obj = cmdAbort.Name Then
            type = Zen_Noe_Prv.zn_C_Mis
            SQL = SQL_C_Miss
        End If
        SQL += " AND Call_Event.Tel ='" & Replace(Number, "'", "''") & "'"
        MDL_Form_Load(ParentForm, New frm_Prv(SQL, type, "گزارش " & sender.tag, Nothing), False, True)
    End Sub
End Class
