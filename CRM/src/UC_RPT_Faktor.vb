Imports RALVELIN.Data
Imports RALVELIN.Error
''' <summary>
''' UserControl holding the invoice report filters: each checkbox switches on one filter, and
''' Report_Click turns the checked ones into SQL that redefines temporary views.
''' </summary>
Public Class UC_RPT_Faktor

    ''' <summary>
    ''' Raised by the detail button so the host can refresh its report; this control does no refresh
    ''' of its own.
    ''' </summary>
    Event Refresh_Report_Click(ByVal sender As Object, ByVal e As System.EventArgs)


    ''' <summary>
    ''' Chooses whether Report_Click redefines the header and detail views (Report) or a single
    ''' aggregated chart view (Chart).
    ''' </summary>
    Public Enum EN_Noe_Report
        Report = 0
        Chart = 1
    End Enum

    ''' <summary>
    ''' Instances used here only for their table names, column names and filter-fragment builders;
    ''' no rows are loaded through them.
    ''' </summary>
    Private xCls_Object_C As New Cls_Contacts
    Private xCls_Object_F As New Cls_F_Faktor
    Private xCls_Object_FF As New Cls_F_Faktor_DTL

    ''' <summary>
    ''' Clears all four date pickers and selects the first entry of ZZ_Noe_Porsant, so a filter that
    ''' is switched on later starts from a known value.
    ''' </summary>
    Private Sub UC_RPT_MO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ZZ_Date_F1.Reset()
        ZZ_Date_T1.Reset()
        ZZ_Date_F2.Reset()
        ZZ_Date_T2.Reset()
        ZZ_Noe_Porsant.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' One handler for every filter checkbox, matched by control name, enabling only the inputs
    ''' that belong to the checkbox that changed; range filters enable both bound boxes and their
    ''' from/to labels together.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     CHB_Name.CheckedChanged, CHB_Tasvie.CheckedChanged, CHB_Tavasot.CheckedChanged, CHB_Noe_Porsant.CheckedChanged, _
     CHB_Moarefs.CheckedChanged, CHB_Camps.CheckedChanged, CHB_Date_T.CheckedChanged, CHB_Date_F.CheckedChanged, CHB_Porsant.CheckedChanged, CHB_Bon.CheckedChanged, CHB_Takhfif.CheckedChanged, CHB_Kol.CheckedChanged, _
     CHB_Code.CheckedChanged, CHB_Serial.CheckedChanged, _
     CHB_Anbar.CheckedChanged, CHB_Kala.CheckedChanged, CHB_Visitor.CheckedChanged, CHB_NUM.CheckedChanged

        ' sender is typed Object, so .name and .Checked are resolved by late binding at run time.
        Select Case sender.name
            Case CHB_Name.Name : ZZ_Name.Enabled = sender.Checked
            Case CHB_Tavasot.Name : ZZ_Tavasot.Enabled = sender.Checked
            Case CHB_Tasvie.Name : ZZ_Tasvie.Enabled = sender.Checked
            Case CHB_Noe_Porsant.Name : ZZ_Noe_Porsant.Enabled = sender.Checked
            Case CHB_Moarefs.Name : ZZ_Moaref.Enabled = sender.Checked
            Case CHB_Camps.Name : ZZ_Camp.Enabled = sender.Checked
            Case CHB_Date_T.Name : ZZ_Date_T1.Enabled = sender.Checked : ZZ_Date_T2.Enabled = sender.Checked : lblAz_T.Enabled = sender.Checked : lblTa_T.Enabled = sender.Checked
            Case CHB_Date_F.Name : ZZ_Date_F1.Enabled = sender.Checked : ZZ_Date_F2.Enabled = sender.Checked : lblAz_F.Enabled = sender.Checked : lblTa_F.Enabled = sender.Checked
            Case CHB_Porsant.Name : ZZ_Porsant1.Enabled = sender.Checked : ZZ_Porsant2.Enabled = sender.Checked : lblaz_Porsant.Enabled = sender.Checked : lblTa_Porsant.Enabled = sender.Checked
            Case CHB_Bon.Name : ZZ_Bon1.Enabled = sender.Checked : ZZ_Bon2.Enabled = sender.Checked : lblaz_Bon.Enabled = sender.Checked : lblTa_Bon.Enabled = sender.Checked
            Case CHB_Takhfif.Name : ZZ_Takhfif1.Enabled = sender.Checked : ZZ_Takhfif2.Enabled = sender.Checked : lblAz_Takhfif.Enabled = sender.Checked : lblTa_Takhfif.Enabled = sender.Checked
            Case CHB_Kol.Name : ZZ_Kol1.Enabled = sender.Checked : ZZ_Kol2.Enabled = sender.Checked : lblAz_Kol.Enabled = sender.Checked : lblta_Kol.Enabled = sender.Checked

            Case CHB_Code.Name : ZZ_Code1.Enabled = sender.Checked : ZZ_Code2.Enabled = sender.Checked : lblaz_Code.Enabled = sender.Checked : lblTa_Code.Enabled = sender.Checked
            Case CHB_Serial.Name : ZZ_Serial1.Enabled = sender.Checked : ZZ_Serial2.Enabled = sender.Checked : lblaz_Serial.Enabled = sender.Checked : lblTa_Serial.Enabled = sender.Checked

            Case CHB_Anbar.Name : ZZ_Anbar.Enabled = sender.Checked
            Case CHB_Kala.Name : ZZ_Kala.Enabled = sender.Checked
            Case CHB_Visitor.Name : ZZ_Visitor.Enabled = sender.Checked
            Case CHB_NUM.Name : ZZ_NUM1.Enabled = sender.Checked : ZZ_NUM2.Enabled = sender.Checked : lblaz_NUM.Enabled = sender.Checked : lblta_NUM.Enabled = sender.Checked
        End Select
    End Sub

    ''' <summary>
    ''' Builds the filter SQL from the checked options, then runs ALTER VIEW through
    ''' E_Data.Sql_Command. The result is True only when the last command it runs reports success.
    ''' It returns False on any exception, when the first Report view fails, or for an unhandled
    ''' Noe_Report.
    ''' </summary>
    Public Function Report_Click(ByVal sender As Object, ByVal Noe_Report As EN_Noe_Report, ByVal Tmp_K_G_Report As String, ByVal Tmp_K_G_Report_DTL As String, ByVal SQL_Contacts As String, ByVal Meform As UC_RPT_Contact) As Boolean
        Try

            ' Starts as Nothing, and VB's &= treats that as an empty string. Fragments are joined
            ' with no separator, so each Set_RPT_* result has to carry its own leading connector
            ' to form valid SQL after Filter_Shobe.
            Dim SQL_Report As String = Nothing
            If CHB_Name.Checked Then SQL_Report &= xCls_Object_F.Name_F_Faktor.Set_RPT_Param_Like(ZZ_Name.Value)
            If CHB_Tavasot.Checked Then SQL_Report &= xCls_Object_F.Tavasot.Set_RPT_Param_Like(ZZ_Tavasot.Value)
            If CHB_Tasvie.Checked Then SQL_Report &= xCls_Object_F.Code_SL_Tasvie.Set_RPT_Param_In(ZZ_Tasvie.ID(""))
            If CHB_Noe_Porsant.Checked Then SQL_Report &= xCls_Object_F.Porsant_Darsad.Set_RPT_Param_In(ZZ_Noe_Porsant.Value)
            If CHB_Moarefs.Checked Then SQL_Report &= xCls_Object_F.Code_Contacts_Moaref.Set_RPT_Param(ZZ_Moaref.ID)
            If CHB_Camps.Checked Then SQL_Report &= xCls_Object_F.Code_Campaign.Set_RPT_Param(ZZ_Camp.ID)
            If CHB_Date_T.Checked Then SQL_Report &= xCls_Object_F.Date_F_Faktor.Set_RPT_Between(ZZ_Date_T1.Value, ZZ_Date_T2.Value, " AND ", Nothing)
            If CHB_Date_F.Checked Then SQL_Report &= xCls_Object_F.Date_F_Peygiri.Set_RPT_Between(ZZ_Date_F1.Value, ZZ_Date_F2.Value, " AND ", Nothing)
            ' SN_F_Faktor is also the column for the Serial range below; if both boxes are
            ' checked, both ranges are applied to that one column.
            If CHB_Bon.Checked Then SQL_Report &= xCls_Object_F.SN_F_Faktor.Set_RPT_Between(ZZ_Bon1.Value, ZZ_Bon2.Value, " AND ", Nothing)
            If CHB_Takhfif.Checked Then SQL_Report &= xCls_Object_F.Takhfif_F_Faktor.Set_RPT_Between(ZZ_Takhfif1.Value, ZZ_Takhfif2.Value, " AND ", Nothing)
            If CHB_Kol.Checked Then SQL_Report &= xCls_Object_F.Price_Kol.Set_RPT_Between(ZZ_Kol1.Value, ZZ_Kol2.Value, " AND ", Nothing)
            If CHB_Porsant.Checked Then SQL_Report &= xCls_Object_F.Porsant_Price.Set_RPT_Between(ZZ_Porsant1.Value, ZZ_Porsant2.Value, " AND ", Nothing)

            ' Only this range is qualified with "T1.", because Code_F_Faktor exists in both joined
            ' tables (it is the join key) and an unqualified name would be ambiguous.
            If CHB_Code.Checked Then SQL_Report &= xCls_Object_F.Code_F_Faktor.Set_RPT_Between(ZZ_Code1.Value, ZZ_Code2.Value, " AND ", "T1.")
            If CHB_Serial.Checked Then SQL_Report &= xCls_Object_F.SN_F_Faktor.Set_RPT_Between(ZZ_Serial1.Value, ZZ_Serial2.Value, " AND ", Nothing)

            ' These four filters use columns of the detail table (xCls_Object_FF), so a header row
            ' survives when any of its joined detail rows matches.
            If CHB_Anbar.Checked Then SQL_Report &= xCls_Object_FF.Code_F_Anbar.Set_RPT_Param_In(ZZ_Anbar.ID)
            If CHB_Kala.Checked Then SQL_Report &= xCls_Object_FF.Code_F_Kala.Set_RPT_Param_In(ZZ_Kala.ID)
            If CHB_Visitor.Checked Then SQL_Report &= xCls_Object_FF.Code_SL_Foroshande.Set_RPT_Param_In(ZZ_Visitor.ID(""))
            If CHB_NUM.Checked Then SQL_Report &= xCls_Object_FF.Num_Kala.Set_RPT_Between(ZZ_NUM1.Value, ZZ_NUM2.Value, " AND ", Nothing)

            ' The shared FROM/WHERE tail joins each invoice to its detail rows by invoice code. ">
            ' 0" gives a fixed first predicate, so the Filter_Shobe fragment, the filters and the
            ' caller's SQL_Contacts can all be appended after it.
            Dim SQL_Main As String = " from " & xCls_Object_F.Z_Name_Table & " T1 Inner Join " & xCls_Object_FF.Z_Name_Table & " T2 On T1." & xCls_Object_F.Code_F_Faktor.DB_Name & " = T2." & xCls_Object_F.Code_F_Faktor.DB_Name & _
                              " Where T1." & xCls_Object_F.Code_F_Faktor.DB_Name & " > 0 " & Filter_Shobe("T1", True) & SQL_Report & SQL_Contacts


            ' For Report, DISTINCT is needed because the join repeats a header once per matching
            ' detail row. Example: an invoice with 3 matching detail lines yields 3 joined rows,
            ' and T1.* DISTINCT reduces them to 1. The detail view is altered only if the header
            ' view succeeded; otherwise control reaches the final Return False.
            Select Case Noe_Report
                Case EN_Noe_Report.Report
                    If E_Data.Sql_Command(Me.ParentForm, " Alter View [" & Tmp_K_G_Report & "] AS Select Distinct T1.* " & SQL_Main, True, "", Nothing) Then
                        Return E_Data.Sql_Command(Me.ParentForm, " Alter View [" & Tmp_K_G_Report_DTL & "] AS Select Distinct T2.* " & SQL_Main, True, "", Nothing)
                    End If
                Case EN_Noe_Report.Chart
                    ' For Chart, one view holds price, date and the contact and settlement columns
                    ' built by the DB_Name_* helpers. Invoices are picked through IN (subquery
                    ' over SQL_Main), so each invoice appears once without DISTINCT.
                    ' Tmp_K_G_Report_DTL is not touched here, and the view name is not bracketed.
                    Dim SQL_Chart As String = " Alter View " & Tmp_K_G_Report & " As Select " & xCls_Object_F.Price_Kol.DB_Name & " As Price, " & xCls_Object_F.Date_F_Faktor.DB_Name & " As Date_Chart "
                    SQL_Chart &= xCls_Object_C.Code_SL_First_C.DB_Name_Child(",") & xCls_Object_C.Stars.DB_Name_Cpation(",") & xCls_Object_C.Code_SL_City.DB_Name_Child(",") & xCls_Object_C.Code_SL_Grade.DB_Name_Child(",") & xCls_Object_C.Code_SL_Jop.DB_Name_Child(",") & xCls_Object_C.Code_SL_Madrak.DB_Name_Child(",") & xCls_Object_C.Code_SL_Tamas_C.DB_Name_Child(",")
                    SQL_Chart &= xCls_Object_F.Code_SL_Tasvie.DB_Name_Child(",")
                    SQL_Chart &= " from " & xCls_Object_F.Z_Name_Table & " Where " & xCls_Object_F.Code_F_Faktor.DB_Name & " In (Select T1." & xCls_Object_F.Code_F_Faktor.DB_Name & SQL_Main & ")"
                    Return E_Data.Sql_Command(Me.ParentForm, SQL_Chart, True, "", Nothing)
            End Select

        Catch ex As Exception
            ' Any failure while building or running the SQL is reported to the caller only as
            ' False.
            Return False
        End Try

        Return False
    End Function

    ''' <summary>
    ''' Passes the click to the host, unchanged, through the Refresh_Report_Click event.
    ''' </summary>
    Private Sub CMD_Faktor_DTL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_Faktor_DTL.Click
        RaiseEvent Refresh_Report_Click(sender, e)
    End Sub

End Class
