''' <summary>
''' Lets the user build a filtered contacts report from a panel of checkbox-guarded inputs. Each
''' checkbox enables or disables its own input controls. Report_Click reads only the checked inputs
''' and joins one SQL condition fragment per filter. It then alters a named database view, either as
''' a full row listing or as a chart-oriented column set, over the contacts table. The joined filter
''' text is also handed back to the caller through a ByRef argument.
''' </summary>
Public Class UC_RPT_Contact
    ''' <summary>
    ''' The single Cls_Contacts instance supplies the table name, the column names and the helpers
    ''' that format each filter fragment.
    ''' </summary>
    Dim xCls_Object As New Cls_Contacts
#Region "Click"
    Private Sub UC_RPT_MO_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the upper ends of the two date ranges are reset here; the lower-end controls keep
        ' whatever their own defaults are.
        Me.ZZ_Date_F2.Reset()
        Me.ZZ_Date_T2.Reset()
        Me.ZZ_Noe.SelectedIndex = 0
    End Sub
#End Region
#Region "Public Function"
    Public Enum EN_Noe_Report
        Report
        Chart
    End Enum

#Region "Report  Maliat"

    ''' <summary>
    ''' One shared handler serves every filter checkbox. It matches the sender's Name, so a new
    ''' checkbox needs both a Handles entry and a Case here. Otherwise its inputs never follow its
    ''' checked state.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHB_Date_T.CheckedChanged, CHB_Mande.CheckedChanged, CHB_Moarefs.CheckedChanged, CHB_Madrak.CheckedChanged, CHB_Noe.CheckedChanged, CHB_Name.CheckedChanged, CHB_City.CheckedChanged, CHB_Groh.CheckedChanged, CHB_Grade.CheckedChanged, CHB_Etebar.CheckedChanged, CHB_Date_F.CheckedChanged, CHB_First.CheckedChanged, CHB_Contact.CheckedChanged, CHB_Camps.CheckedChanged, CHB_Tamas.CheckedChanged, CHB_Social.CheckedChanged, CHB_Jop.CheckedChanged, CHB_Kol.CheckedChanged, CHB_Star.CheckedChanged
        Select Case sender.name
            Case CHB_Contact.Name : ZZ_Contact.Enabled = sender.Checked
            Case CHB_Name.Name : ZZ_Name.Enabled = sender.Checked
            Case CHB_Madrak.Name : ZZ_Madrak.Enabled = sender.Checked
            Case CHB_City.Name : ZZ_City.Enabled = sender.Checked
            Case CHB_Jop.Name : ZZ_Jop.Enabled = sender.Checked
            Case CHB_Grade.Name : ZZ_Grade.Enabled = sender.Checked
            Case CHB_First.Name : ZZ_First.Enabled = sender.Checked
            Case CHB_Noe.Name : ZZ_Noe.Enabled = sender.Checked
            Case CHB_Groh.Name : ZZ_Groh.Enabled = sender.Checked
            Case CHB_Moarefs.Name : ZZ_Moaref.Enabled = sender.Checked
            Case CHB_Camps.Name : ZZ_Camp.Enabled = sender.Checked
            Case CHB_Tamas.Name : ZZ_Tamas.Enabled = sender.Checked
            Case CHB_Social.Name : ZZ_Social.Enabled = sender.Checked
            ' Range filters toggle four controls: the two bound inputs and the two labels beside
            ' them. The other filters toggle a single input.
            Case CHB_Date_T.Name : ZZ_Date_T1.Enabled = sender.Checked : ZZ_Date_T2.Enabled = sender.Checked : lblAz_T.Enabled = sender.Checked : lblTa_T.Enabled = sender.Checked

            Case CHB_Date_F.Name : ZZ_Date_F1.Enabled = sender.Checked : ZZ_Date_F2.Enabled = sender.Checked : lblAz_F.Enabled = sender.Checked : lblTa_F.Enabled = sender.Checked
            Case CHB_Star.Name : ZZ_Star1.Enabled = sender.Checked : ZZ_Star2.Enabled = sender.Checked : lblAz_Star.Enabled = sender.Checked : lblTa_Star.Enabled = sender.Checked
            Case CHB_Etebar.Name : ZZ_Etebar1.Enabled = sender.Checked : ZZ_Etebar2.Enabled = sender.Checked : lblaz_Etebar.Enabled = sender.Checked : lblTa_Etebar.Enabled = sender.Checked
            Case CHB_Mande.Name : ZZ_Mande1.Enabled = sender.Checked : ZZ_Mande2.Enabled = sender.Checked : lblAz_Mande.Enabled = sender.Checked : lblTa_Mande.Enabled = sender.Checked
            Case CHB_Kol.Name : ZZ_Kol1.Enabled = sender.Checked : ZZ_Kol2.Enabled = sender.Checked : lblAz_Kol.Enabled = sender.Checked : lblta_Kol.Enabled = sender.Checked
        End Select
    End Sub
    ''' <summary>
    ''' Returns False on any exception or on an unrecognised report type. Otherwise it returns the
    ''' result of E_Data.Sql_Command for the altered view.
    ''' </summary>
    Public Function Report_Click(ByVal Noe_Report As EN_Noe_Report, ByVal Tmp_K_G_Report As String, ByRef tmp_SQL_Student As String) As Boolean
        Try
            ' Starts as Nothing, so if no checkbox is checked the filter adds nothing and
            ' tmp_SQL_Student receives Nothing.
            Dim tmp_SQL As String = Nothing

            ' Fragments are appended in this fixed order, one for each checked box. For example,
            ' checking only Name and City yields the Name fragment followed by the City fragment.
            If CHB_Contact.Checked Then tmp_SQL += xCls_Object.Code_Contacts.Set_RPT_Param(ZZ_Contact.Value)
            If CHB_Name.Checked Then tmp_SQL += xCls_Object.Fame_Contacts.Set_RPT_Param_Like(ZZ_Name.Value)
            ' The multi-select controls pass their IDs via ID("") into the _In helper, while
            ' single-pick controls like Groh, Moaref and Camp pass their ID directly.
            If CHB_Madrak.Checked Then tmp_SQL += xCls_Object.Code_SL_Madrak.Set_RPT_Param_In(ZZ_Madrak.ID(""))
            If CHB_City.Checked Then tmp_SQL += xCls_Object.Code_SL_City.Set_RPT_Param_In(ZZ_City.ID(""))
            If CHB_Jop.Checked Then tmp_SQL += xCls_Object.Code_SL_Jop.Set_RPT_Param_In(ZZ_Jop.ID(""))
            If CHB_Grade.Checked Then tmp_SQL += xCls_Object.Code_SL_Grade.Set_RPT_Param_In(ZZ_Grade.ID(""))
            If CHB_First.Checked Then tmp_SQL += xCls_Object.Code_SL_First_C.Set_RPT_Param_In(ZZ_First.ID(""))
            If CHB_Noe.Checked Then tmp_SQL += xCls_Object.Noe_Price.Set_RPT_Param_In(ZZ_Noe.Value)
            If CHB_Groh.Checked Then tmp_SQL += xCls_Object.Code_G_Groh.Set_RPT_Param(Val(ZZ_Groh.ID))
            If CHB_Moarefs.Checked Then tmp_SQL += xCls_Object.Code_Contacts_Moaref.Set_RPT_Param(ZZ_Moaref.ID)
            If CHB_Camps.Checked Then tmp_SQL += xCls_Object.Code_Campaign.Set_RPT_Param(ZZ_Camp.ID)
            If CHB_Tamas.Checked Then tmp_SQL += xCls_Object.Code_SL_Tamas_C.Set_RPT_Param_In(ZZ_Tamas.ID(""))
            If CHB_Social.Checked Then tmp_SQL += xCls_Object.List_Social.Set_RPT_Param_In(ZZ_Social.ID(""))

            ' Each range filter passes both bounds and " AND " as the joining text to
            ' Set_RPT_Between.
            If CHB_Date_T.Checked Then tmp_SQL += xCls_Object.Date_Tavalod.Set_RPT_Between(ZZ_Date_T1.Value, ZZ_Date_T2.Value, " AND ", Nothing)
            If CHB_Date_F.Checked Then tmp_SQL += xCls_Object.Last_Faktor.Set_RPT_Between(ZZ_Date_F1.Value, ZZ_Date_F2.Value, " AND ", Nothing)

            If CHB_Star.Checked Then tmp_SQL += xCls_Object.Stars.Set_RPT_Between(ZZ_Star1.Value, ZZ_Star2.Value, " AND ", Nothing)
            If CHB_Etebar.Checked Then tmp_SQL += xCls_Object.Price_Etebar.Set_RPT_Between(ZZ_Etebar1.Value, ZZ_Etebar2.Value, " AND ", Nothing)

            If CHB_Mande.Checked Then tmp_SQL += xCls_Object.Price_Bedehi.Set_RPT_Between(ZZ_Mande1.Value, ZZ_Mande2.Value, " AND ", Nothing)
            If CHB_Kol.Checked Then tmp_SQL += xCls_Object.Price_Kol.Set_RPT_Between(ZZ_Kol1.Value, ZZ_Kol2.Value, " AND ", Nothing)

            ' Set before the view statement is built and run, so the caller gets the filter text
            ' even if the command then fails. If an exception occurs earlier, the caller's
            ' variable keeps its prior value.
            tmp_SQL_Student = tmp_SQL
            Select Case Noe_Report
                Case EN_Noe_Report.Report
                    ' The fixed "> 0" term on the contact code starts the WHERE clause. The branch
                    ' filter and the collected fragments are appended after it with no separator
                    ' added here.
                    Dim strSQl As String = " Alter View [" & Tmp_K_G_Report & "] AS Select * from " & xCls_Object.Z_Name_Table & " Where " & xCls_Object.Code_Contacts.DB_Name & " > 0 " & Filter_Shobe(xCls_Object.Z_Name_Table, True) & tmp_SQL
                    Return E_Data.Sql_Command(ParentForm, strSQl, True, "", Nothing)
                Case EN_Noe_Report.Chart
                    ' The chart view exposes the total price as Price and the birth date as
                    ' Date_Chart, followed by the descriptive columns below.
                    Dim strSQl As String = " Alter View " & Tmp_K_G_Report & " As Select " & xCls_Object.Price_Kol.DB_Name & " As Price, " & xCls_Object.Date_Tavalod.DB_Name & " As Date_Chart "
                    ' Each call receives "," and its result is appended directly after the
                    ' previous column, so the seven calls extend the select list in this order.
                    strSQl += xCls_Object.Code_SL_First_C.DB_Name_Child(",")
                    strSQl += xCls_Object.Stars.DB_Name_Cpation(",")
                    strSQl += xCls_Object.Code_SL_City.DB_Name_Child(",")
                    strSQl += xCls_Object.Code_SL_Grade.DB_Name_Child(",")
                    strSQl += xCls_Object.Code_SL_Jop.DB_Name_Child(",")
                    strSQl += xCls_Object.Code_SL_Madrak.DB_Name_Child(",")
                    strSQl += xCls_Object.Code_SL_Tamas_C.DB_Name_Child(",")
                    ' Uses the same WHERE construction as the report branch, so both view shapes
                    ' cover the same filtered rows.
                    strSQl += " From " & xCls_Object.Z_Name_Table & " Where " & xCls_Object.Code_Contacts.DB_Name & " > 0 " & Filter_Shobe(xCls_Object.Z_Name_Table, True) & tmp_SQL
                    Return E_Data.Sql_Command(ParentForm, strSQl, True, "", Nothing)
            End Select

            ' Reached only when Noe_Report holds a value other than Report or Chart.
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function
#End Region
#End Region

End Class
