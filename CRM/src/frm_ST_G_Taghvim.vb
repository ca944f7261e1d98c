''' <summary>
''' تقویم شمسی ماه: روز برگزیده در K_Date_TG می ماند (MDL_K_Taghvim آن را برمی گرداند) و فرم با OK
''' بسته می شود. TableName تاریخی است که تقویم با آن باز می شود (خالی: امروز).
''' </summary>
Public Class frm_ST_G_Taghvim
    Inherits RALVELIN.Tools.Form
    Public TableCode As Long
    Public TableName As String
    Private ReadOnly PCal As New Globalization.PersianCalendar
    Private xYear, xMonth As Integer
    Private ReadOnly lblMonth As New Label With {.Dock = DockStyle.Top, .Height = 30, .TextAlign = ContentAlignment.MiddleCenter}
    Private ReadOnly Days As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 7, .RowCount = 7}
    Private ReadOnly cmdPrev As New System.Windows.Forms.Button With {.Text = "<", .Dock = DockStyle.Left, .Width = 40}
    Private ReadOnly cmdNext As New System.Windows.Forms.Button With {.Text = ">", .Dock = DockStyle.Right, .Width = 40}

    ''' <summary>The default instance (Mdls_CRM.MDL_K_Taghvim) sets TableName itself.</summary>
    Public Sub New()
        Me.New(0, Nothing)
    End Sub
    Public Sub New(ByVal TableCode As Long, ByVal TableName As String)
        Me.TableCode = TableCode
        Me.TableName = TableName
        Text = "تقويم"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(360, 320)
        For I As Integer = 0 To 6
            Days.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100 / 7))
            Days.RowStyles.Add(New RowStyle(SizeType.Percent, 100 / 7))
        Next
        lblMonth.Controls.Add(cmdPrev)
        lblMonth.Controls.Add(cmdNext)
        Controls.Add(Days)
        Controls.Add(lblMonth)
        AddHandler cmdPrev.Click, Sub() Show_Month(-1)
        AddHandler cmdNext.Click, Sub() Show_Month(1)
        MdlsGraphic.Mdl_GraphicLoad(Me, Name, 0)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim D As Date = Now
        Try
            If TableName <> Nothing Then D = E_Date.Mdl_Date_To_Miladi(TableName)
        Catch ex As Exception
            ' A date that can't be read opens today's month.
        End Try
        xYear = PCal.GetYear(D)
        xMonth = PCal.GetMonth(D)
        Show_Month(0)
    End Sub

    Private Sub Show_Month(ByVal Move As Integer)
        xMonth += Move
        If xMonth < 1 Then xMonth = 12 : xYear -= 1
        If xMonth > 12 Then xMonth = 1 : xYear += 1
        lblMonth.Text = xYear & "/" & Format(xMonth, "00")
        Days.Controls.Clear()
        Dim Names() As String = {"ش", "ی", "د", "س", "چ", "پ", "ج"}
        For I As Integer = 0 To 6
            Days.Controls.Add(New Label With {.Text = Names(I), .TextAlign = ContentAlignment.MiddleCenter, .Dock = DockStyle.Fill}, I, 0)
        Next
        ' Saturday is the first column of the Persian week.
        Dim First As Integer = (CInt(PCal.GetDayOfWeek(PCal.ToDateTime(xYear, xMonth, 1, 0, 0, 0, 0))) + 1) Mod 7
        For D As Integer = 1 To PCal.GetDaysInMonth(xYear, xMonth)
            Dim Cell As Integer = First + D - 1
            Dim Day As New System.Windows.Forms.Button With {.Text = CStr(D), .Dock = DockStyle.Fill, .Tag = xYear & "/" & Format(xMonth, "00") & "/" & Format(D, "00")}
            If Day.Tag = MeDate Then Day.BackColor = MdlsGraphic.G_Focus_BackColor
            AddHandler Day.Click, AddressOf Day_Click
            Days.Controls.Add(Day, Cell Mod 7, 1 + Cell \ 7)
        Next
    End Sub

    Private Sub Day_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Both calendar callers (Mdls_Amval and the older Mdls_CRM) read their own K_Date_TG.
        Mdls_Amval.K_Date_TG = sender.Tag
        Mdls_CRM.K_Date_TG = sender.Tag
        DialogResult = DialogResult.OK
    End Sub
End Class
