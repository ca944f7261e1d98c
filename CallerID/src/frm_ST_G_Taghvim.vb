''' <summary>
''' تقویم ماه شمسی با خانه های Z_Taghvim (روز شمسی، میلادی و قمری، جمعه ها و مناسبتهای ST_Taghvim). دو بار
''' کلیک روی روزی آن را در K_Date_TG می گذارد (MDL_K_Taghvim آن را برمی گرداند) و فرم با OK بسته می شود.
''' Date_V تاریخی است که تقویم با آن باز می شود (خالی: امروز)؛ TableCode در این تقویم به کار نمی رود.
''' </summary>
Public Class frm_ST_G_Taghvim
    Inherits RALVELIN.Tools.Form
    Private ReadOnly Date_V As String
    Private ReadOnly PCal As New Globalization.PersianCalendar
    Private xYear, xMonth As Integer
    Private ReadOnly lblMonth As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
    Private ReadOnly Head As New Panel With {.Dock = DockStyle.Top, .Height = 30}
    Private ReadOnly Days As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 7, .RowCount = 7}
    Private WithEvents cmdPrev As New Button With {.Text = ">", .Dock = DockStyle.Right, .Width = 40}
    Private WithEvents cmdNext As New Button With {.Text = "<", .Dock = DockStyle.Left, .Width = 40}

    Public Sub New(ByVal TableCode As Long, ByVal Date_V As String)
        Me.Date_V = Date_V
        Name = "frm_ST_G_Taghvim"
        Text = "تقویم"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(7 * 117, 30 + 24 + 6 * 104)
        For I As Integer = 0 To 6
            Days.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 117))
            Days.RowStyles.Add(New RowStyle(SizeType.Absolute, If(I = 0, 24, 104)))
        Next
        Head.Controls.AddRange(New Control() {lblMonth, cmdPrev, cmdNext})
        Controls.Add(Days)
        Controls.Add(Head)
        MdlsGraphic.Mdl_GraphicLoad(Me, Name, 0)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim D As Date = RALVELIN_Date.Mdl_Date_To_Miladi(Date_V)
        If D = Nothing Then D = Now
        xYear = PCal.GetYear(D)
        xMonth = PCal.GetMonth(D)
        Show_Month(0)
    End Sub
    Private Sub cmdPrev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrev.Click
        Show_Month(-1)
    End Sub
    Private Sub cmdNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNext.Click
        Show_Month(1)
    End Sub

    ''' <summary>Moves Move months and lays out the month, Saturday in the first column.</summary>
    Private Sub Show_Month(ByVal Move As Integer)
        xMonth += Move
        If xMonth < 1 Then xMonth = 12 : xYear -= 1
        If xMonth > 12 Then xMonth = 1 : xYear += 1
        lblMonth.Text = xYear & "/" & Format(xMonth, "00")
        Days.SuspendLayout()
        Days.Controls.Clear()
        Dim Names() As String = {"شنبه", "یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنجشنبه", "جمعه"}
        For I As Integer = 0 To 6
            Days.Controls.Add(New Label With {.Text = Names(I), .TextAlign = ContentAlignment.MiddleCenter, .Dock = DockStyle.Fill}, I, 0)
        Next
        Dim First As Integer = (CInt(PCal.GetDayOfWeek(PCal.ToDateTime(xYear, xMonth, 1, 0, 0, 0, 0))) + 1) Mod 7
        For D As Integer = 1 To PCal.GetDaysInMonth(xYear, xMonth)
            Dim Cell As Integer = First + D - 1
            Dim Day As New Z_Taghvim
            Day.z_Date = xYear & "/" & Format(xMonth, "00") & "/" & Format(D, "00")
            If Day.z_Date = If(Date_V = Nothing, MeDate, Date_V) Then Day.z_IS_Select = True
            AddHandler Day.Z_DoubleClick, AddressOf Day_DoubleClick
            Days.Controls.Add(Day, Cell Mod 7, 1 + Cell \ 7)
        Next
        Days.ResumeLayout()
    End Sub

    Private Sub Day_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        K_Date_TG = sender.z_Date
        DialogResult = DialogResult.OK
    End Sub
End Class
