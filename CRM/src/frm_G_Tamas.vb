Imports CRM.Z_MVC.MVC_Classes

''' <summary>
''' The calls report (menu Mt_Report_Tamas, MDL_Short_Run "frm_G_Tamas"): filters the calls
''' (S_C_Tamas) on contact, date and number into a run-time view and opens it in the report preview
''' (frm_Prv, Console_RENMENO_S_Tamas), as frm_G_Contacts does for contacts.
''' </summary>
Public Class frm_G_Tamas
    Dim xCls_Object As New Cls_Tamas

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ZZ_Date1.Reset()
        ZZ_Date2.Reset()
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Contact.CheckedChanged, CHB_Date.CheckedChanged, CHB_Tel.CheckedChanged
        ZZ_Contact.Enabled = CHB_Contact.Checked
        ZZ_Date1.Enabled = CHB_Date.Checked
        ZZ_Date2.Enabled = CHB_Date.Checked
        ZZ_Tel.Enabled = CHB_Tel.Checked
    End Sub

    Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Dim Sql_Filter As String = Nothing
        If CHB_Contact.Checked Then Sql_Filter &= xCls_Object.Code_Contacts.Set_RPT_Param(ZZ_Contact.Value)
        If CHB_Date.Checked Then Sql_Filter &= xCls_Object.Date_C_Tamas.Set_RPT_Between(ZZ_Date1.Value, ZZ_Date2.Value, " AND ", Nothing)
        If CHB_Tel.Checked Then Sql_Filter &= xCls_Object.Tel_C_Tamas.Set_RPT_Param_Like(ZZ_Tel.Value)
        Dim Str_Create As String = E_Public.Get_TMP_Name("CR_Rpt_", False)
        If Not E_Data.Sql_Command(Me, " Create View [" & Str_Create & "] AS Select * from " & xCls_Object.Z_Name_Table & " Where Code_C_Tamas > 0 " & Sql_Filter, True, "", Nothing) Then Exit Sub
        MDL_Form_Load(Me, New frm_Prv(Str_Create, Table_Type.Console_RENMENO_S_Tamas, Me.Text), False, True, Nothing)
        E_Data.Sql_Command(Me, " Del_Filde " & Str_Create, True, "", Nothing)
    End Sub
End Class
