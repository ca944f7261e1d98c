' Builds the SQL filter for a report from the checkboxes and input controls on this user control.
' Each checkbox turns on its paired inputs, and Report_Click reads those same checkboxes to decide
' which conditions join the query. The query is then written into an existing view, as full rows
' for a report or as a narrower column set for a chart. The two metadata objects held in fields
' supply the table name, the column names and the builders for each condition.
Imports CRM.Z_MVC.MVC_Classes
Imports CRM.Z_MVC
Imports RALVELIN.EMVC
Public Class UC_RPT_Naghd
    ''' <summary>
    ''' Supplies only the extra contact columns added to the chart view.
    ''' </summary>
    Dim xCls_Object_C As New Cls_Contacts
    ''' <summary>
    ''' Supplies the table name, the key column and the filter builder for every condition in
    ''' Report_Click.
    ''' </summary>
    Dim xCls_Object_F As New Cls_F_Naghd
    ''' <summary>
    ''' Chooses which view definition Report_Click writes: every column of the matching rows, or the
    ''' price and date columns used by a chart.
    ''' </summary>
    Public Enum EN_Noe_Report
        Report
        Chart
    End Enum

    Public Event Refresh_Report_Click(sender As Object, e As System.EventArgs)

    ''' <summary>
    ''' Resets the four date pickers and selects the first item of ZZ_Noe, so a filter turned on
    ''' later starts from a known value.
    ''' </summary>
    Private Sub UC_RPT_MO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ZZ_Date_F1.Reset()
        ZZ_Date_T1.Reset()
        ZZ_Date_F2.Reset()
        ZZ_Date_T2.Reset()
        ZZ_Noe.SelectedIndex = 0
    End Sub

    Private Sub CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Date_F.CheckedChanged, _
        CHB_Date_T.CheckedChanged, CHB_Name.CheckedChanged, CHB_Tavasot.CheckedChanged, CHB_Camps.CheckedChanged, CHB_Moarefs.CheckedChanged, CHB_Price.CheckedChanged, CHB_Peygiri.CheckedChanged, CHB_Erja.CheckedChanged, _
        CHB_Noe_Porsant.CheckedChanged, CHB_Check.CheckedChanged, CHB_Code.CheckedChanged, CHB_Serial.CheckedChanged, CHB_Bank.CheckedChanged
        ' Matches on the control's Name through late binding, so sender must be one of the handled
        ' checkboxes; each branch enables or disables the inputs paired with that box, and its
        ' labels if it has any.
        Select Case sender.name
            Case CHB_Name.Name
                ZZ_Tavasot.Enabled = sender.Checked
            Case CHB_Tavasot.Name
                ZZ_Matn.Enabled = sender.Checked
            Case CHB_Bank.Name
                ZZ_Bank.Enabled = sender.Checked
            Case CHB_Noe_Porsant.Name
                ZZ_Noe.Enabled = sender.Checked
            Case CHB_Moarefs.Name
                ZZ_Sandogh.Enabled = sender.Checked
            Case CHB_Camps.Name
                ZZ_Hesab.Enabled = sender.Checked
            Case CHB_Date_T.Name
                ZZ_Date_T1.Enabled = sender.Checked
                ZZ_Date_T2.Enabled = sender.Checked
                lblAz_T.Enabled = sender.Checked
                lblTa_T.Enabled = sender.Checked
            Case CHB_Date_F.Name
                ZZ_Date_F1.Enabled = sender.Checked
                ZZ_Date_F2.Enabled = sender.Checked
                lblAz_F.Enabled = sender.Checked
                lblTa_F.Enabled = sender.Checked
            Case CHB_Check.Name
                ZZ_Check1.Enabled = sender.Checked
                ZZ_Check2.Enabled = sender.Checked
                lblaz_Porsant.Enabled = sender.Checked
                lblTa_Porsant.Enabled = sender.Checked
            Case CHB_Price.Name
                ZZ_Price1.Enabled = sender.Checked
                ZZ_Price2.Enabled = sender.Checked
                lblaz_Bon.Enabled = sender.Checked
                lblTa_Bon.Enabled = sender.Checked
            Case CHB_Peygiri.Name
                ZZ_Peygiri1.Enabled = sender.Checked
                ZZ_Peygiri2.Enabled = sender.Checked
                lblAz_Takhfif.Enabled = sender.Checked
                lblTa_Takhfif.Enabled = sender.Checked
            Case CHB_Erja.Name
                ZZ_Erja1.Enabled = sender.Checked
                ZZ_Erja2.Enabled = sender.Checked
                lblAz_Kol.Enabled = sender.Checked
                lblta_Kol.Enabled = sender.Checked
            Case CHB_Code.Name
                ZZ_Code1.Enabled = sender.Checked
                ZZ_Code2.Enabled = sender.Checked
                lblaz_Code.Enabled = sender.Checked
                lblTa_Code.Enabled = sender.Checked
            Case CHB_Serial.Name
                ZZ_Serial1.Enabled = sender.Checked
                ZZ_Serial2.Enabled = sender.Checked
                lblaz_Serial.Enabled = sender.Checked
                lblTa_Serial.Enabled = sender.Checked
        End Select
    End Sub



    Public Function Report_Click(sender As Object, Noe_Report As EN_Noe_Report, Tmp_K_G_Report As String, Tmp_K_G_Report_DTL As String, SQL_Contacts As String, Meform As UC_RPT_Contact) As Boolean
        Try
            ' Starts as Nothing, which VB concatenation treats as an empty string, so with no box
            ' checked the query keeps only its fixed conditions.
            Dim SQL_WHERE As String = Nothing
            ' Fragments are appended in the order of these lines, not the order the boxes were
            ' checked; for example, with Name and Price checked, the Like fragment comes before
            ' the Between fragment.
            If CHB_Name.Checked Then SQL_WHERE += xCls_Object_F.Tavasot.Set_RPT_Param_Like(ZZ_Tavasot.Value)
            If CHB_Tavasot.Checked Then SQL_WHERE += xCls_Object_F.Matn_F_Naghd.Set_RPT_Param_Like(ZZ_Matn.Value)
            If CHB_Bank.Checked Then SQL_WHERE += xCls_Object_F.CH_Code_Bank.Set_RPT_Param_In(ZZ_Bank.ID)
            If CHB_Noe_Porsant.Checked Then SQL_WHERE += xCls_Object_F.CH_IS.Set_RPT_Param_In(ZZ_Noe.Value)
            If CHB_Moarefs.Checked Then SQL_WHERE += xCls_Object_F.Code_F_Sandogh.Set_RPT_Param(ZZ_Sandogh.ID)
            If CHB_Camps.Checked Then SQL_WHERE += xCls_Object_F.VR_Code_Hesab.Set_RPT_Param(ZZ_Hesab.ID)

            ' Range filters pass " AND " as their connector so each one can follow the conditions
            ' already in the query.
            If CHB_Date_T.Checked Then SQL_WHERE += xCls_Object_F.Date_F_Naghd.Set_RPT_Between(ZZ_Date_T1.Value, ZZ_Date_T2.Value, " AND ", Nothing)
            If CHB_Date_F.Checked Then SQL_WHERE += xCls_Object_F.VR_Date.Set_RPT_Between(ZZ_Date_F1.Value, ZZ_Date_F2.Value, " AND ", Nothing)

            If CHB_Price.Checked Then SQL_WHERE += xCls_Object_F.Price_F_Naghd.Set_RPT_Between(ZZ_Price1.Value, ZZ_Price2.Value, " AND ", Nothing)
            If CHB_Peygiri.Checked Then SQL_WHERE += xCls_Object_F.VR_Peygiri.Set_RPT_Between(ZZ_Peygiri1.Value, ZZ_Peygiri2.Value, " AND ", Nothing)
            If CHB_Erja.Checked Then SQL_WHERE += xCls_Object_F.VR_Erja.Set_RPT_Between(ZZ_Erja1.Value, ZZ_Erja2.Value, " AND ", Nothing)
            If CHB_Check.Checked Then SQL_WHERE += xCls_Object_F.CH_Code.Set_RPT_Between(ZZ_Check1.Value, ZZ_Check2.Value, " AND ", Nothing)
            ' Only the code range passes the "T1." prefix, since its column name is also used in
            ' the fixed "> 0" condition on alias T1.
            If CHB_Code.Checked Then SQL_WHERE += xCls_Object_F.Code_F_Naghd.Set_RPT_Between(ZZ_Code1.Value, ZZ_Code2.Value, " AND ", "T1.")
            If CHB_Serial.Checked Then SQL_WHERE += xCls_Object_F.SN_F_Naghd.Set_RPT_Between(ZZ_Serial1.Value, ZZ_Serial2.Value, " AND ", Nothing)

            ' The shared FROM and WHERE tail: the key must be greater than zero, then
            ' Filter_Shobe's condition, then the checkbox fragments, with the caller's
            ' SQL_Contacts text appended last.
            Dim SQL As String = " from " & xCls_Object_F.Z_Name_Table & " T1 Where T1." & xCls_Object_F.Code_F_Naghd.DB_Name & " > 0 " & Filter_Shobe("T1", True) & SQL_WHERE & SQL_Contacts
            Select Case Noe_Report
                Case EN_Noe_Report.Report
                    ' ALTER VIEW needs Tmp_K_G_Report to exist already; the view is redefined to
                    ' return the distinct matching rows, and the command's result becomes the
                    ' return value.
                    Return E_Data.Sql_Command(Me.ParentForm, " Alter View [" & Tmp_K_G_Report & "] AS Select Distinct T1.* " & SQL, True, "", Nothing)
                Case EN_Noe_Report.Chart
                    ' The chart view renames the price and date columns to Price and Date_Chart,
                    ' then each following call appends one more contact column after a comma.
                    Dim SQL_chart As String = " Alter View " & Tmp_K_G_Report & " As Select " & xCls_Object_F.Price_F_Naghd.DB_Name & " As Price, " & xCls_Object_F.Date_F_Naghd.DB_Name & " As Date_Chart "
                    SQL_chart &= xCls_Object_C.Code_SL_First_C.DB_Name_Child(",")
                    SQL_chart &= xCls_Object_C.Stars.DB_Name_Cpation(",")
                    SQL_chart &= xCls_Object_C.Code_SL_City.DB_Name_Child(",")
                    SQL_chart &= xCls_Object_C.Code_SL_Grade.DB_Name_Child(",")
                    SQL_chart &= xCls_Object_C.Code_SL_Jop.DB_Name_Child(",")
                    SQL_chart &= xCls_Object_C.Code_SL_Madrak.DB_Name_Child(",")
                    SQL_chart &= xCls_Object_C.Code_SL_Tamas_C.DB_Name_Child(",")

                    SQL_chart &= SQL
                    Return E_Data.Sql_Command(Me.ParentForm, SQL_chart, True, "", Nothing)
            End Select
            ' Reached only when Noe_Report holds a value other than Report or Chart.
            Return False
        Catch ex As Exception
            ' Any exception, from building the SQL or from running it, makes the function return
            ' False with no message.
            Return False
        End Try
    End Function

End Class
