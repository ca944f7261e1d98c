Imports RALVELIN.Data.Databank
''' <summary>
''' تعریف جمعدار (AT_Personel): نام، شعبه، کد پرسنلی، تاریخ شروع و پایان و حساب او در حسابداری.
''' TableCode صفر جمعدار تازه است؛ ذخیره موفق Yes برمی گرداند.
''' </summary>
Public Class frm_T_Personel
    Dim TableCode As Long
    Dim EditMode As Boolean = False

    Public Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Personel", "Code_Personel", 1)
            Z_Shobe.ID = 100
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Not txtName.Check_Validate(Nothing) Then Exit Sub
        If Not Z_Shobe.Check_Validate Then Exit Sub
        If S_Data() Then DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Public Sub L_data()
        Dim Dt As New DataTable
        If Not RALVELIN_Data.Open_Data(Me, Dt, "Select * from AT_Personel Where Code_Personel = @Code", {New RALVELIN_Parametr("@Code", SqlDbType.Int, TableCode)}) Then Exit Sub
        If Dt.Rows.Count = 0 Then Exit Sub
        EditMode = True
        With Dt.Rows(0)
            txtCode.Text = .Item("Code_Personel").ToString
            txtName.Text = .Item("Name_Personel").ToString
            Z_Shobe.ID = .Item("Code_Shobe")
            txtCode_Personeli.Text = .Item("Code_Personeli").ToString
            Z_Date1.Text = .Item("Date_Start").ToString
            Z_Date2.Text = .Item("Date_End").ToString
            Z_ACC1.ID = .Item("Code_ACC").ToString
            User_Info1.Z_Load(.Item("Code_User"))
        End With
    End Sub

    Private Function S_Data() As Boolean
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "AT_Personel", "Code_Personel", TableCode) Then Return False
        Dim Params() As RALVELIN_Parametr = {
            New RALVELIN_Parametr("@Code_Personel", SqlDbType.SmallInt, txtCode.Z_Val),
            New RALVELIN_Parametr("@Name_Personel", SqlDbType.NVarChar, txtName.Text.Trim),
            New RALVELIN_Parametr("@Date_Start", SqlDbType.NVarChar, Z_Date1.Text),
            New RALVELIN_Parametr("@Date_End", SqlDbType.NVarChar, Z_Date2.Text),
            New RALVELIN_Parametr("@Code_Personeli", SqlDbType.NVarChar, txtCode_Personeli.Text.Trim),
            New RALVELIN_Parametr("@Code_Shobe", SqlDbType.SmallInt, Z_Shobe.Val_ID),
            New RALVELIN_Parametr("@Code_ACC", SqlDbType.NVarChar, Z_ACC1.ID),
            New RALVELIN_Parametr("@Code_User", SqlDbType.Int, RALVELIN_User.z_User.Code_User),
            New RALVELIN_Parametr("@TableCode", SqlDbType.Int, TableCode)}
        Dim Sql As String
        If EditMode Then
            Sql = "Update AT_Personel Set Code_Personel = @Code_Personel, Name_Personel = @Name_Personel, Date_Start = @Date_Start, Date_End = @Date_End, Code_Personeli = @Code_Personeli, Code_Shobe = @Code_Shobe, Code_ACC = @Code_ACC, Code_User = @Code_User Where Code_Personel = @TableCode"
        Else
            Sql = "Insert into AT_Personel (Code_Personel, Name_Personel, Date_Start, Date_End, Code_Personeli, BGN, Code_Shobe, Code_ACC, Code_User) Values (@Code_Personel, @Name_Personel, @Date_Start, @Date_End, @Code_Personeli, 1, @Code_Shobe, @Code_ACC, @Code_User)"
        End If
        Return RALVELIN_Data.ExecuteNonquery(Me, Sql, CommandType.Text, Params)
    End Function
End Class
