Imports RALVELIN.Data.Databank
''' <summary>تنظیمات پشتیبان گیری در جدول Setting: پوشه پشتیبان و پشتیبان گیری خودکار.</summary>
Public Class frm_ST_Back_UP_Setting
    Inherits RALVELIN.Tools.Form
    Friend WithEvents txtDir As New RALVELIN.Tools.Textbox With {.Location = New Point(10, 10), .Size = New Size(480, 27)}
    Friend WithEvents CHB_Auto As New RALVELIN.Tools.Checkbox With {.Text = "پشتيبانگيري خودكار", .Location = New Point(290, 45), .Size = New Size(200, 27)}
    Friend WithEvents CmdSave As New Button With {.Text = "ذخیره", .Location = New Point(390, 80), .Size = New Size(100, 35)}

    Public Sub New()
        Name = "frm_ST_Back_UP_Setting"
        Text = "تنظيمات پشتيانگيري"
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(500, 125)
        Controls.AddRange(New Control() {txtDir, CHB_Auto, CmdSave})
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim Back_Auto As Object = Nothing
        txtDir.Text = RALVELIN_Public.Null_Load(RALVELIN_Data.Find_Dual_Data(Me, "Select Back_Dir, Back_Auto From Setting Where Code_Set = 1", Back_Auto))
        CHB_Auto.Checked = CBool(If(Back_Auto, False))
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        Dim Params() As RALVELIN_Parametr = {New RALVELIN_Parametr("@Back_Dir", SqlDbType.NVarChar, txtDir.Text.Trim), New RALVELIN_Parametr("@Back_Auto", SqlDbType.Bit, CHB_Auto.Checked)}
        If RALVELIN_Data.ExecuteNonquery(Me, "Update Setting Set Back_Dir = @Back_Dir, Back_Auto = @Back_Auto Where Code_Set = 1", CommandType.Text, Params) Then DialogResult = DialogResult.Yes
    End Sub
End Class
