''' <summary>
''' پشتیبان گیری از بانک اموال در پوشه تنظیمات پشتیبان (Setting.Back_Dir)، به نام بانک و تاریخ و ساعت.
''' </summary>
Public Class frm_ST_Back_Up
    Inherits RALVELIN.Tools.Form
    Friend WithEvents txtDir As New RALVELIN.Tools.Textbox With {.Location = New Point(10, 10), .Size = New Size(480, 27)}
    Friend WithEvents CmdSave As New Button With {.Text = "پشتيبانگيري", .Location = New Point(390, 45), .Size = New Size(100, 35)}

    Public Sub New()
        Name = "frm_ST_Back_Up"
        Text = "پشتيبانگيري از اطلاعات"
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(500, 90)
        Controls.AddRange(New Control() {txtDir, CmdSave})
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim Back_Dir As String = RALVELIN_Public.Null_Load(RALVELIN_Data.Find_Data(Me, "Select Back_Dir From Setting Where Code_Set = 1"))
        If Back_Dir = Nothing Then Back_Dir = IO.Path.Combine(My.Application.Info.DirectoryPath, "BackUp")
        txtDir.Text = IO.Path.Combine(Back_Dir, RALVELIN_Data.db_Name & "(" & Replace(MeDate, "/", "-") & "_" & Now.ToString("HH-mm") & ")")
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        Dim Back As New RALVELIN.Data.BackUP(RALVELIN_Data.Con, RALVELIN_Data.IS_Server)
        If Back.Back_Data(Me, RALVELIN_Data.db_Name, txtDir.Text.Trim) Then DialogResult = DialogResult.Yes
    End Sub
End Class
