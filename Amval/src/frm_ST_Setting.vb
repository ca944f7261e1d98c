Imports RALVELIN.Data.Databank
''' <summary>
''' تنظیمات برنامه (سطر 1 جدول Setting): مشخصات شرکت برای گزارشها، عنوان فیلدهای آزاد اموال، تحویل و
''' انتقال، نشانی سرور همگام سازی (xServer)، شماره شرکت حسابداری (xCompany) و روش پلاک تحویل.
''' </summary>
Public Class frm_ST_Setting
    Inherits RALVELIN.Tools.Form
    Private ReadOnly Fields As New Dictionary(Of String, TextBox)
    Private ReadOnly Columns() As String = {"Titr_Report", "Company_Desc", "Company_ADD", "AT_Filde_1", "AT_Filde_2", "AT_Filde_3", "AT_Filde_4", "Tahvil_Filde_1", "Tahvil_Filde_2", "Entehal_Filde_1", "Entehal_Filde_2", "xServer", "xCompany"}
    Private ReadOnly Captions() As String = {"نام شرکت", "توضیحات شرکت", "آدرس شرکت", "فیلد 1 اموال", "فیلد 2 اموال", "فیلد 3 اموال", "فیلد 4 اموال", "فیلد 1 تحویل", "فیلد 2 تحویل", "فیلد 1 انتقال", "فیلد 2 انتقال", "سرور همگام سازی", "شرکت حسابداری"}
    Friend WithEvents CHB_Pelak As New RALVELIN.Tools.Checkbox With {.Text = "پلاک تحویل پس از بیشترین پلاک گروه"}
    Friend WithEvents Z_Pic1 As New RALVELIN.Tools.Z_Pic
    Friend WithEvents CmdSave As New Button With {.Text = "ذخیره"}

    Public Sub New()
        Name = "frm_ST_Setting"
        Text = "تنظيمات برنامه"
        RightToLeft = RightToLeft.Yes
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        For I As Integer = 0 To Columns.Length - 1
            Controls.Add(New Label With {.Text = Captions(I) & ":", .Location = New Point(420, 10 + I * 32), .Size = New Size(150, 27)})
            Fields(Columns(I)) = New RALVELIN.Tools.Textbox With {.Location = New Point(10, 8 + I * 32), .Size = New Size(400, 27)}
            Controls.Add(Fields(Columns(I)))
        Next
        CHB_Pelak.SetBounds(10, 10 + Columns.Length * 32, 400, 27)
        Z_Pic1.SetBounds(580, 10, 150, 150)
        CmdSave.SetBounds(630, 10 + Columns.Length * 32, 100, 35)
        Controls.AddRange(New Control() {CHB_Pelak, Z_Pic1, CmdSave})
        ClientSize = New Size(740, 60 + Columns.Length * 32)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim Dt As New DataTable
        If Not RALVELIN_Data.Open_Data(Me, Dt, "Select * From Setting Where Code_Set = 1", True) OrElse Dt.Rows.Count = 0 Then Exit Sub
        For Each Col As String In Columns
            Fields(Col).Text = Dt.Rows(0)(Col).ToString
        Next
        CHB_Pelak.Checked = Val(Dt.Rows(0)("Type_Pelak_Tahvil").ToString) <> 0
        Z_Pic1.Image = MDL_Load_Image(Dt.Rows(0)("Company_Logo"))
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        Dim Params As New List(Of RALVELIN_Parametr)
        Dim Sql As String = "Update Setting Set Type_Pelak_Tahvil = @Type_Pelak_Tahvil"
        For Each Col As String In Columns
            Sql &= ", " & Col & " = @" & Col
            If Col = "xCompany" Then
                Params.Add(New RALVELIN_Parametr("@" & Col, SqlDbType.Int, Val(Fields(Col).Text)))
            Else
                Params.Add(New RALVELIN_Parametr("@" & Col, SqlDbType.NVarChar, Fields(Col).Text.Trim))
            End If
        Next
        Params.Add(New RALVELIN_Parametr("@Type_Pelak_Tahvil", SqlDbType.TinyInt, If(CHB_Pelak.Checked, 1, 0)))
        If Not RALVELIN_Data.ExecuteNonquery(Me, Sql & " Where Code_Set = 1", CommandType.Text, Params.ToArray) Then Exit Sub
        If Z_Pic1.Image IsNot Nothing Then MDL_SaveImage(Me, 1, Z_Pic1.Image, "Setting", "Code_Set", "Company_Logo")
        Mdl_Setting_Data_load()
        DialogResult = DialogResult.Yes
    End Sub
End Class
