''' <summary>
''' انتخاب تاریخ از تقویم: روز انتخاب شده به شمسی در K_Date_TG برمی گردد (MDL_K_Taghvim آن را می خواند).
''' </summary>
Public Class frm_ST_G_Taghvim
    Inherits RALVELIN.Tools.Form
    Friend WithEvents Calendar As New MonthCalendar With {.MaxSelectionCount = 1, .Dock = DockStyle.Top}
    Friend WithEvents CmdSelect As New Button With {.Text = "انتخاب", .Dock = DockStyle.Bottom}

    ''' <summary>Date_V (yyyy/mm/dd) is shown first; an empty or invalid one shows today.</summary>
    Public Sub New(ByVal Code As Integer, ByVal Date_V As String)
        Name = "frm_ST_G_Taghvim"
        Text = "تقویم"
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(Calendar)
        Controls.Add(CmdSelect)
        ClientSize = New Size(Calendar.Width, Calendar.Height + 30)
        Dim Miladi As Date = If(Date_V = Nothing, Nothing, RALVELIN_Date.Mdl_Date_To_Miladi(Date_V))
        If Miladi <> Nothing Then Calendar.SetDate(Miladi)
    End Sub
    Private Sub CmdSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSelect.Click, Calendar.DateSelected
        K_Date_TG = RALVELIN_Date.Mdl_Date_Load(Calendar.SelectionStart)
        DialogResult = DialogResult.OK
    End Sub
End Class
