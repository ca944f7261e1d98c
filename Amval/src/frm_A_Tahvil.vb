Imports RALVELIN.Data.Databank
''' <summary>
''' حواله تحویل اموال از انبار به جمعدار (A_Tahvil). اقلام در جدول موقت فرم با frm_A_Tahvil_Dtl ثبت
''' می شوند و هنگام ذخیره به A_Tahvil_Dtl می روند؛ پلاک هر قلم پلاک اموال (AT_Amval.Pelak) می شود.
''' </summary>
Public Class frm_A_Tahvil
    Dim TableCode As Long
    Dim TableName As String
    Dim Code_F As Long
    Dim Name_TMP_Data As String

    ''' <summary>TableCode above zero opens a saved handover; zero starts a new one.</summary>
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal TableName As String = Nothing)
        Me.TableCode = TableCode
        Me.TableName = TableName
        InitializeComponent()
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        cmbUser.SelectedIndex = 0
    End Sub
    ''' <summary>A new handover to Code_Personel, out of warehouse Code_Anbar, of the lines of invoice Code_F not handed over yet.</summary>
    Public Sub New(ByVal Code_Personel As Long, ByVal Code_F As Long, ByVal Code_Anbar As Long)
        Me.New(0, Nothing)
        Me.Code_F = Code_F
        Z_Personel.ID = Code_Personel
        Z_Anbar.ID = Code_Anbar
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Z_Date1.Text = MeDate
        If TableCode > 0 Then L_Data() Else txtCode.Text = RALVELIN_Data.Max_Data(Me, "A_Tahvil", "Code_Tahvil", 1)
        RENMENO()
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'")
        DialogResult = Windows.Forms.DialogResult.No
    End Sub

    Public Sub RENMENO()
        If Name_TMP_Data = Nothing Then
            Name_TMP_Data = RALVELIN_Public.Get_TMP_Name(Me.Name, True)
            If Not RALVELIN_Data.Sql_Command(Me, "CREATE TABLE " & Name_TMP_Data & " (ID_TH int IDENTITY(1,1) NOT NULL, Code_Amval int NOT NULL, Price bigint NOT NULL, SN1 varchar(15), SN2 varchar(50), Pelak_N varchar(15))") Then Exit Sub
            Dim Params() As RALVELIN_Parametr = {New RALVELIN_Parametr("@Code_Tahvil", SqlDbType.Int, TableCode), New RALVELIN_Parametr("@Code_F", SqlDbType.Int, Code_F)}
            If TableCode > 0 AndAlso Not RALVELIN_Data.ExecuteNonquery(Me, "INSERT INTO " & Name_TMP_Data & " (Code_Amval, Price, SN1, SN2, Pelak_N) Select D.Code_Amval, D.Price, D.SN1, D.SN2, A.Pelak From A_Tahvil_Dtl D Inner Join AT_Amval A On A.Code_Amval = D.Code_Amval Where D.Code_Tahvil = @Code_Tahvil Order By ID_TH", CommandType.Text, Params) Then Exit Sub
            If Code_F > 0 AndAlso Not RALVELIN_Data.ExecuteNonquery(Me, "INSERT INTO " & Name_TMP_Data & " (Code_Amval, Price, SN1, SN2, Pelak_N) Select D.Code_Amval, D.Price, '', '', A.Pelak From AT_Faktor_DTL D Inner Join AT_Amval A On A.Code_Amval = D.Code_Amval Where D.Code_F = @Code_F And D.Code_Amval Not In (Select Code_Amval From A_Tahvil_Dtl) Order By ID_FF", CommandType.Text, Params) Then Exit Sub
        End If
        If Not RALVELIN_Data.RENMENO(Me, DGW, "Select ROW_NUMBER() OVER(ORDER BY ID_TH) as radif, T.Code_Amval, Name_Amval, Pelak_N, T.Price, SN1, SN2, ID_TH From " & Name_TMP_Data & " T Inner Join AT_Amval A On A.Code_Amval = T.Code_Amval Order By ID_TH", 4) Then Exit Sub
        Dim Headers() As String = {"رديف", "كد اموال", "نام اموال", "پلاک", "مبلغ", Tahvil_Filde_1, Tahvil_Filde_2, "ID_TH"}
        Dim Sum As Double = 0
        For I As Integer = 0 To DGW.ColumnCount - 1
            DGW.Columns(I).HeaderText = Headers(I)
        Next
        DGW.Columns(DGW.ColumnCount - 1).Visible = False
        For Each Row As DataGridViewRow In DGW.Rows
            Sum += Val(Row.Cells(4).Value)
        Next
        Price_Kol.z_Price = Sum
    End Sub

    Public Sub L_Data()
        Dim Dt As New DataTable
        If Not RALVELIN_Data.Open_Data(Me, Dt, "Select * From A_Tahvil Where Code_Tahvil = @Code", {New RALVELIN_Parametr("@Code", SqlDbType.Int, TableCode)}) Then Exit Sub
        If Dt.Rows.Count = 0 Then Exit Sub
        With Dt.Rows(0)
            txtCode.Text = .Item("Code_Tahvil").ToString
            Z_Date1.Text = .Item("Date_Tahvil").ToString
            txtSN.Text = .Item("SN_Tahvil").ToString
            Z_Hazine.ID = .Item("Code_AT_Hazine")
            Z_Anbar.ID = .Item("Code_Anbar")
            TxtName.Text = .Item("Sharh_Tahvil").ToString
            Z_Personel.ID = .Item("Code_Personel")
            Z_Groh_D.ID = .Item("Code_AT_Makan")
            txtSharh.Text = .Item("Matn_Tahvil").ToString
            If .Item("Level_U") < RALVELIN_User.z_User.Level_User Then cmbUser.SelectedIndex = 0 Else cmbUser.SelectedIndex = .Item("Level_U") - RALVELIN_User.z_User.Level_User
            User_Info1.Z_Load(.Item("Code_User"))
            ' A handover with a voucher, or with items moved on since, stays as it is.
            CmdSave.Visible = Check_Tahvil(Me, TableCode)
            If Not Mdl_Level_Enable(Me, , .Item("Level_U")) Then CmdSave.Visible = False
            CmdSNew.Visible = CmdSave.Visible
            CmdSDelete.Visible = CmdSave.Visible
        End With
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not CmdSave.Visible Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Not Z_Anbar.Check_Validate Then Exit Sub
        If Not Z_Personel.Check_Validate Then Exit Sub
        If Not Z_Hazine.Check_Validate Then Exit Sub
        If Not Z_Groh_D.Check_Validate Then Exit Sub
        If S_Data() Then DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    ''' <summary>Header, lines and plates in one transaction; the lines are written under the (maybe new) code.</summary>
    Public Function S_Data() As Boolean
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "A_Tahvil", "Code_Tahvil", TableCode) Then Return False
        Dim Params() As RALVELIN_Parametr = {
            New RALVELIN_Parametr("@Code_Tahvil", SqlDbType.Int, txtCode.Z_Val),
            New RALVELIN_Parametr("@Date_Tahvil", SqlDbType.NVarChar, Z_Date1.Text),
            New RALVELIN_Parametr("@SN_Tahvil", SqlDbType.NVarChar, txtSN.Text.Trim),
            New RALVELIN_Parametr("@Code_AT_Hazine", SqlDbType.Int, Val(Z_Hazine.ID)),
            New RALVELIN_Parametr("@Code_Anbar", SqlDbType.SmallInt, Z_Anbar.Val_ID),
            New RALVELIN_Parametr("@Sharh_Tahvil", SqlDbType.NVarChar, TxtName.Text.Trim),
            New RALVELIN_Parametr("@Code_Personel", SqlDbType.SmallInt, Z_Personel.Val_ID),
            New RALVELIN_Parametr("@Code_AT_Makan", SqlDbType.Int, Val(Z_Groh_D.ID)),
            New RALVELIN_Parametr("@Matn_Tahvil", SqlDbType.NVarChar, txtSharh.Text.Trim),
            New RALVELIN_Parametr("@Price_Kol", SqlDbType.BigInt, Price_Kol.z_Price),
            New RALVELIN_Parametr("@Level_U", SqlDbType.TinyInt, RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex),
            New RALVELIN_Parametr("@Code_User", SqlDbType.Int, RALVELIN_User.z_User.Code_User),
            New RALVELIN_Parametr("@TableCode", SqlDbType.Int, TableCode)}
        Dim Sql As String = "Delete From A_Tahvil_Dtl Where Code_Tahvil = @TableCode" & vbCrLf
        If TableCode = 0 Then
            Sql &= "INSERT INTO A_Tahvil (Code_Tahvil, Date_Tahvil, SN_Tahvil, Code_AT_Hazine, Code_Anbar, Sharh_Tahvil, Code_Personel, Code_AT_Makan, Matn_Tahvil, Price_Kol, Level_U, Code_User, Date_Update, BGN) VALUES (@Code_Tahvil, @Date_Tahvil, @SN_Tahvil, @Code_AT_Hazine, @Code_Anbar, @Sharh_Tahvil, @Code_Personel, @Code_AT_Makan, @Matn_Tahvil, @Price_Kol, @Level_U, @Code_User, GETDATE(), 1)"
        Else
            Sql &= "Update A_Tahvil Set Code_Tahvil = @Code_Tahvil, Date_Tahvil = @Date_Tahvil, SN_Tahvil = @SN_Tahvil, Code_AT_Hazine = @Code_AT_Hazine, Code_Anbar = @Code_Anbar, Sharh_Tahvil = @Sharh_Tahvil, Code_Personel = @Code_Personel, Code_AT_Makan = @Code_AT_Makan, Matn_Tahvil = @Matn_Tahvil, Price_Kol = @Price_Kol, Level_U = @Level_U, Code_User = @Code_User, Date_Update = GETDATE() Where Code_Tahvil = @TableCode"
        End If
        Sql &= vbCrLf & "INSERT INTO A_Tahvil_Dtl (Code_Tahvil, Code_Amval, Price, SN1, SN2) Select @Code_Tahvil, Code_Amval, Price, SN1, SN2 From " & Name_TMP_Data & " Order By ID_TH"
        Sql &= vbCrLf & "Update A Set Pelak = T.Pelak_N From AT_Amval A Inner Join " & Name_TMP_Data & " T On A.Code_Amval = T.Code_Amval Where T.Pelak_N <> ''"
        RALVELIN_Data.Begin_Transaction("TH" & ID_SYS_TMP)
        If Not RALVELIN_Data.ExecuteNonquery(Me, Sql, CommandType.Text, Params) Then
            RALVELIN_Data.RollBack_Transaction(Me, "TH" & ID_SYS_TMP)
            Return False
        End If
        RALVELIN_Data.Commit_Transaction("TH" & ID_SYS_TMP)
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'")
        Return True
    End Function

#Region "Lines"
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        If DGW.RowCount > 0 Then CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        Line_Form(0)
    End Sub
    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If DGW.RowCount > 0 Then Line_Form(DGW.CurrentRow.Cells(DGW.ColumnCount - 1).Value)
    End Sub
    ''' <summary>The line form needs the warehouse (it lists the assets bought into it) and the custodian (his branch numbers the plates).</summary>
    Private Sub Line_Form(ByVal ID_TH As Long)
        If Not CmdSNew.Visible Then Exit Sub
        If Not Z_Anbar.Check_Validate Then Exit Sub
        If Not Z_Personel.Check_Validate Then Exit Sub
        If ID_TH = 0 AndAlso Not RALVELIN_User.Mdl_User_New Then Exit Sub
        If ID_TH > 0 AndAlso Not RALVELIN_User.Mdl_User_Edit Then Exit Sub
        Dim Dtl As New frm_A_Tahvil_Dtl(TableCode, Name_TMP_Data, Z_Anbar.Val_ID, ID_TH, Find_Code_Shobe(Me, Z_Personel.Val_ID))
        Dtl.ShowDialog(Me)
    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If Not CmdSDelete.Visible OrElse DGW.RowCount = 0 Then Exit Sub
        If Not RALVELIN_User.Mdl_User_Delete Then Exit Sub
        If RALVELIN_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_TH", DGW.CurrentRow.Cells(DGW.ColumnCount - 1).Value, "", " آيا مايل به حذف " & vbCrLf & "'" & DGW.CurrentRow.Cells(2).Value & "'" & vbCrLf & " هستيد؟") Then RENMENO()
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If TableCode > 0 Then MDL_Print_Tahvil(Me, TableCode)
    End Sub
#End Region
End Class
