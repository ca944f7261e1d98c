Imports RALVELIN.Data.Databank
Imports CRM.Z_MVC

''' <summary>
''' An income or expense voucher (Cls_F_Hazine, Tbl_F_Hazine): date, invoice number, by whom, kind,
''' amount, cash box, heading, cash or cheque (number, due date) and description. Opened new from the
''' menu (MDL_Short_Run "frm_F_Hazine") or to edit a row of the expense list (frm_MSH).
''' </summary>
Public Class frm_F_Hazine
    Private TableCode As Long
    Private xCls_Object As New Cls_F_Hazine

    Public Sub New(Optional ByVal TableCode As Long = 0)
        Me.TableCode = TableCode
        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        Date_F_Hazine.Reset()
        Date_CH_Sarresid.Reset()
        Noe_F_Hazine.SelectedIndex = 0
        CH_IS.SelectedIndex = 0
        ' A user with their own cash box gets it preset and cannot change it.
        Z_Code_F_Sandogh.Value = User_Code_F_Sandogh
        If Z_Code_F_Sandogh.Value > 0 Then Z_Code_F_Sandogh.Enabled = False
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Z_User_Combo1.z_Load()
        Z_Dore1.Z_Load()
        If TableCode > 0 Then
            L_Data()
        Else
            Code_F_Hazine.Text = E_Data_Max(Me, xCls_Object)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        If Z_Code_F_Sandogh.Check_Validate = False Then Exit Sub
        If Not Price_F_Hazine.Check_Validate(Nothing) Then Exit Sub
        If S_Data() Then Me.DialogResult = DialogResult.Yes
    End Sub

    Sub L_Data()
        If Not E_Data_Select(Me, xCls_Object, TableCode) Then Exit Sub
        Try
            With xCls_Object
                CmdSave.Visible = Z_User_Combo1.L_Data(.Code_Shobe.Value, .Level_U.Value)
                Code_F_Hazine.Value = .Code_F_Hazine.Value
                Date_F_Hazine.Value = .Date_F_Hazine.Value
                SN_F_Hazine.Value = .SN_F_Hazine.Value
                Tavasot.Value = .Tavasot.Value
                Noe_F_Hazine.Value = .Noe_F_Hazine.Value
                Price_F_Hazine.Value = .Price_F_Hazine.Value
                Z_Code_F_Sandogh.Value = .Code_F_Sandogh.Value
                Code_SL_Sarfasl.Value = .Code_SL_Sarfasl.Value_NotNull
                CH_IS.Value = If(CBool(.CH_IS.Value), 1, 0)
                CH_Code.Value = .CH_Code.Value_NotNull
                Date_CH_Sarresid.Value = .CH_Sarresid.Value_NotNull
                Matn_F_Hazine.Value = .Matn_F_Hazine.Value
                Z_Dore1.L_Data(E_Public.Null_Load(.Code_F_Dore.Value))
                ' The period stays as it was saved.
                Z_Dore1.Enabled = False
            End With
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
        End Try
    End Sub

    Private Function S_Data() As Boolean
        If TableCode = 0 Then Code_F_Hazine.Text = E_Data_Max(Me, xCls_Object)
        Dim SQL As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)
        Dim P As New RALVELIN_ParametrCollection
        P.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        ' The cheque number and due date belong to a cheque (index 1) only.
        Dim IS_Check As Boolean = CH_IS.SelectedIndex = 1
        With xCls_Object
            .Code_F_Hazine.Set_Param(P, Code_F_Hazine.Value)
            .Date_F_Hazine.Set_Param(P, Date_F_Hazine.Value)
            .SN_F_Hazine.Set_Param(P, SN_F_Hazine.Value)
            .Tavasot.Set_Param(P, Tavasot.Value)
            .BGM.Set_Param(P, 1)
            .Noe_F_Hazine.Set_Param(P, Math.Max(0, Noe_F_Hazine.SelectedIndex))
            .Price_F_Hazine.Set_Param(P, Price_F_Hazine.Value)
            .Matn_F_Hazine.Set_Param(P, Matn_F_Hazine.Value)
            .Code_F_Dore.Set_Param(P, Z_Dore1.Value)
            .Code_F_Sandogh.Set_Param(P, Z_Code_F_Sandogh.Value)
            .Code_SL_Sarfasl.Set_Param(P, Code_SL_Sarfasl.Value)
            .CH_IS.Set_Param(P, If(IS_Check, 1, 0))
            .CH_Hesab.Set_Param(P, Nothing, True)
            .CH_Code.Set_Param(P, If(IS_Check, CH_Code.Value, Nothing), Not IS_Check)
            .CH_Code_Bank.Set_Param(P, Nothing, True)
            .CH_Shobe.Set_Param(P, Nothing, True)
            .CH_Sarresid.Set_Param(P, If(IS_Check, Date_CH_Sarresid.Value, Nothing), Not IS_Check)
            .Status.Set_Param(P, 1)
        End With
        Z_User_Combo1.S_Data(P, "@Code_User", False)
        Return E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params, True, 0)
    End Function

    Private Sub CH_IS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CH_IS.SelectedIndexChanged
        CH_Code.Enabled = CH_IS.SelectedIndex = 1
        Date_CH_Sarresid.Enabled = CH_IS.SelectedIndex = 1
    End Sub
End Class
