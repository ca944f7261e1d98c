Imports CRM.Z_MVC.MVC_Classes

Public Class frm_G_Contacts
    Dim TableName As String
    Dim xCls_Object As Cls_Contacts = New Cls_Contacts
    ''' <summary>
    ''' Stores the optional table name, then calls Z_Costume_Load(True) on the Z_Costume1 control.
    ''' The call comes after InitializeComponent because that control only exists once the designer
    ''' code has run.
    ''' </summary>
    Public Sub New(Optional ByVal TableName As String = Nothing)
        Me.TableName = TableName
        InitializeComponent()
        Call Z_Costume1.Z_Costume_Load(True)
    End Sub

    ''' <summary>
    ''' Both upper-bound date pickers are reset each time the form loads, before the user sets any
    ''' date filter.
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ZZ_Date_F2.Reset()
        ZZ_Date_T2.Reset()
    End Sub

    ''' <summary>
    ''' One handler serves every filter checkbox. It dispatches on the sender's Name and enables
    ''' only the input controls that belong to that checkbox. Range filters (Etebar, Date_T, Date_F,
    ''' Star) toggle both bound controls and their two labels together. A name that matches no
    ''' branch changes nothing.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_City.CheckedChanged, CHB_Date_F.CheckedChanged, CHB_Grade.CheckedChanged, CHB_Jop.CheckedChanged, CHB_Madrak.CheckedChanged, CHB_Moaref.CheckedChanged, CHB_Name.CheckedChanged, CHB_Noe.CheckedChanged, CHB_Social.CheckedChanged, CHB_Tamas.CheckedChanged, CHB_Star.CheckedChanged, CHB_Camp.CheckedChanged, CHB_Contact.CheckedChanged, CHB_Date_T.CheckedChanged, CHB_First.CheckedChanged, CHB_Etebar.CheckedChanged, CHB_Groh.CheckedChanged
        Dim Cnt As Object
        Cnt = sender.name
        If Cnt = CHB_Contact.Name Then
            ZZ_Contact.Enabled = sender.Checked
        ElseIf Cnt = CHB_Name.Name Then
            ZZ_Name.Enabled = sender.Checked
        ElseIf Cnt = CHB_Madrak.Name Then
            ZZ_Madrak.Enabled = sender.Checked
        ElseIf Cnt = CHB_City.Name Then
            ZZ_City.Enabled = sender.Checked
        ElseIf Cnt = CHB_Jop.Name Then
            ZZ_Jop.Enabled = sender.Checked
        ElseIf Cnt = CHB_Grade.Name Then
            ZZ_Grade.Enabled = sender.Checked
        ElseIf Cnt = CHB_First.Name Then
            ZZ_First.Enabled = sender.Checked
        ElseIf Cnt = CHB_Noe.Name Then
            ZZ_Noe.Enabled = sender.Checked
        ElseIf Cnt = CHB_Etebar.Name Then
            ZZ_Etebar1.Enabled = sender.Checked
            ZZ_Etebar2.Enabled = sender.Checked
            lblaz_Etebar.Enabled = sender.Checked
            lblTa_Etebar.Enabled = sender.Checked
        ElseIf Cnt = CHB_Date_T.Name Then
            ZZ_Date_T1.Enabled = sender.Checked
            ZZ_Date_T2.Enabled = sender.Checked
            lblAz_T.Enabled = sender.Checked
            lblTa_T.Enabled = sender.Checked
        ElseIf Cnt = CHB_Date_F.Name Then
            ZZ_Date_F1.Enabled = sender.Checked
            ZZ_Date_F2.Enabled = sender.Checked
            lblAz_F.Enabled = sender.Checked
            lblTa_F.Enabled = sender.Checked
        ElseIf Cnt = CHB_Star.Name Then
            ZZ_Star1.Enabled = sender.Checked
            ZZ_Star2.Enabled = sender.Checked
            lblAz_Star.Enabled = sender.Checked
            lblTa_Star.Enabled = sender.Checked
        ElseIf Cnt = CHB_Groh.Name Then
            ZZ_Groh.Enabled = sender.Checked
        ElseIf Cnt = CHB_Moaref.Name Then
            ZZ_Moaref.Enabled = sender.Checked
        ElseIf Cnt = CHB_Camp.Name Then
            ZZ_Camp.Enabled = sender.Checked
        ElseIf Cnt = CHB_Tamas.Name Then
            ZZ_Tamas.Enabled = sender.Checked
        ElseIf Cnt = CHB_Social.Name Then
            ZZ_Social.Enabled = sender.Checked
        End If
    End Sub

    ''' <summary>
    ''' Five buttons share this handler. It builds one SQL filter from the checked options, creates
    ''' a temporary view over C_Contacts, and then branches on the button that was clicked. Every
    ''' branch works from that view, which is dropped at the end.
    ''' </summary>
    Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click, Cmd_Chart.Click, cmdSMS.Click, cmd_GIS.Click, Cmd_Chart_P.Click
        Dim Sql_Filter As String
        ' The filter starts as Nothing, and VB concatenation treats Nothing as an empty string.
        ' With no box checked, the view therefore holds every row with Code_Contacts > 0.
        Sql_Filter = Nothing
        If CHB_Contact.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_Contacts.Set_RPT_Param(ZZ_Contact.Value)
        End If
        If CHB_Name.Checked = True Then
            ' The other fragments are appended straight after "Code_Contacts > 0", so each one
            ' carries its own leading connector. Mid(...,6) drops the first five characters of
            ' both LIKE fragments so they can be joined by OR inside a single AND group. A name
            ' therefore matches either Name_Contacts or Fame_Contacts.
            Sql_Filter = Sql_Filter & " AND (" & Mid(xCls_Object.Name_Contacts.Set_RPT_Param_Like(ZZ_Name.Value), 6) & " OR " & Mid(xCls_Object.Fame_Contacts.Set_RPT_Param_Like(ZZ_Name.Value), 6) & ")"
        End If
        If CHB_Madrak.Checked = True Then
            ' Multi-select lookups pass ID("") to Set_RPT_Param_In to build an IN list. Groh,
            ' Moaref and Camp below instead pass a single ID to Set_RPT_Param.
            Sql_Filter = Sql_Filter & xCls_Object.Code_SL_Madrak.Set_RPT_Param_In(ZZ_Madrak.ID(""))
        End If
        If CHB_City.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_SL_City.Set_RPT_Param_In(ZZ_City.ID(""))
        End If
        If CHB_Jop.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_SL_Jop.Set_RPT_Param_In(ZZ_Jop.ID(""))
        End If
        If CHB_Grade.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_SL_Grade.Set_RPT_Param_In(ZZ_Grade.ID(""))
        End If
        If CHB_First.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_SL_First_C.Set_RPT_Param_In(ZZ_First.ID(""))
        End If
        If CHB_Noe.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Noe_Price.Set_RPT_Param_In(ZZ_Noe.Value)
        End If
        If CHB_Etebar.Checked = True Then
            ' Range filters pass both bound values with " AND " as the connector. The same pattern
            ' is used for the two dates and the stars.
            Sql_Filter = Sql_Filter & xCls_Object.Price_Etebar.Set_RPT_Between(ZZ_Etebar1.Value, ZZ_Etebar2.Value, " AND ", Nothing)
        End If
        If CHB_Date_T.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Date_Tavalod.Set_RPT_Between(ZZ_Date_T1.Value, ZZ_Date_T2.Value, " AND ", Nothing)
        End If
        If CHB_Date_F.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Last_Faktor.Set_RPT_Between(ZZ_Date_F1.Value, ZZ_Date_F2.Value, " AND ", Nothing)
        End If
        If CHB_Star.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Stars.Set_RPT_Between(ZZ_Star1.Value, ZZ_Star2.Value, " AND ", Nothing)
        End If
        If CHB_Groh.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_G_Groh.Set_RPT_Param(ZZ_Groh.ID)
        End If
        If CHB_Moaref.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_Contacts_Moaref.Set_RPT_Param(ZZ_Moaref.ID)
        End If
        If CHB_Camp.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_Campaign.Set_RPT_Param(ZZ_Camp.ID)
        End If
        If CHB_Tamas.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.Code_SL_Tamas_C.Set_RPT_Param_In(ZZ_Tamas.ID(""))
        End If
        If CHB_Social.Checked = True Then
            Sql_Filter = Sql_Filter & xCls_Object.List_Social.Set_RPT_Param_In(ZZ_Social.ID(""))
        End If
        ' The fragment from Z_Costume1.SQL_Report is appended last, so it follows every checkbox
        ' filter.
        Sql_Filter = Sql_Filter & Z_Costume1.SQL_Report()
        ' Get_TMP_Name returns the name with the CR_Rpt_ prefix. Every later step, including the
        ' final Del_Filde, refers to the view by this name.
        Dim Str_Create As String = E_Public.Get_TMP_Name("CR_Rpt_", False)
        Dim strReturn As String = " Create View [" & Str_Create & "] AS Select * from C_Contacts Where Code_Contacts > 0 " & Sql_Filter
        ' If the view cannot be created, the handler exits before any branch runs.
        If Not E_Data.Sql_Command(Me, strReturn, True, "", Nothing) Then Exit Sub
        Dim Lbl_ As Object
        ' The clicked button is identified by comparing the sender's Name, just as the checkbox
        ' handler does.
        Lbl_ = sender.name
        If Lbl_ = CmdReport.Name Then
            ' The report preview is given the view name and Table_Type.Contacts, so it reads from
            ' the filtered view.
            MDL_Form_Load(Me, New frm_Prv(Str_Create, Table_Type.Contacts, Me.Text), False, True, Nothing)
        ElseIf Lbl_ = Cmd_Chart.Name Or Lbl_ = Cmd_Chart_P.Name Then
            Dim Chart_Tbl_Name As String = E_Public.Get_TMP_Name("C_Rpt_", False)
            ' The chart view renames Price_Kol to Price and Date_Tavalod to Date_Chart. Each
            ' DB_Name_Child or DB_Name_Cpation call appends its own leading comma, so the column
            ' list stays well formed.
            strReturn = " Create View " & Chart_Tbl_Name & " As Select " & xCls_Object.Price_Kol.DB_Name & " As Price, " & xCls_Object.Date_Tavalod.DB_Name & " As Date_Chart "
            strReturn = strReturn & xCls_Object.Code_SL_First_C.DB_Name_Child(",")
            strReturn = strReturn & xCls_Object.Stars.DB_Name_Cpation(",")
            strReturn = strReturn & xCls_Object.Code_SL_City.DB_Name_Child(",")
            strReturn = strReturn & xCls_Object.Code_SL_Grade.DB_Name_Child(",")
            strReturn = strReturn & xCls_Object.Code_SL_Jop.DB_Name_Child(",")
            strReturn = strReturn & xCls_Object.Code_SL_Madrak.DB_Name_Child(",")
            strReturn = strReturn & xCls_Object.Code_SL_Tamas_C.DB_Name_Child(",")
            strReturn = strReturn & " From " & Str_Create & " As T "
            ' If the chart view fails, Del_Filde is run on the base view before exiting, because
            ' the final Del_Filde is never reached on this path.
            If Not E_Data.Sql_Command(Me, strReturn, True, "", Nothing) Then
                E_Data.Sql_Command(Me, " Del_Filde " & Str_Create, True, "", Nothing)
                Exit Sub
            End If
            ' Cmd_Chart_P passes True as the third argument of MDL_Chart_Load, and Cmd_Chart
            ' passes False. Everything else about the two charts is the same.
            If sender.name = Cmd_Chart_P.Name Then
                MDL_Chart_Load(Me, Chart_Tbl_Name, True, "مخاطبین")
            Else
                MDL_Chart_Load(Me, Chart_Tbl_Name, False, "مخاطبین")
            End If
            ' Del_Filde runs on the chart view once MDL_Chart_Load returns. If that fails, the
            ' base view is handled here and the handler exits early, skipping the final call.
            If Not E_Data.Sql_Command(Me, " Del_Filde " & Chart_Tbl_Name, True, "", Nothing) Then
                E_Data.Sql_Command(Me, " Del_Filde " & Str_Create, True, "", Nothing)
                Exit Sub
            End If
        ElseIf Lbl_ = cmd_GIS.Name Then
            ' The map is restricted to points whose Code_Point appears among the Code_Contacts
            ' values of the filtered view.
            MDL_Map.Map_Form_Show(Me, True, Nothing, " AND Code_Point In (Select Code_Contacts From " & Str_Create & ") ", Nothing)
        ElseIf Lbl_ = Me.cmdSMS.Name Then
            Dim SMS_Tbl_Name As String = E_Public.Get_TMP_Name("C_SMS_", False)
            ' The SMS view reshapes the filtered rows into the columns Code_SMS, Onvan, Name_SMS
            ' (name and family joined by a space), the mobile column, a null Code_SMS2, and
            ' Noe_Form. Only mobiles longer than three characters are kept: for example, '123' is
            ' excluded and '1234' is included.
            Dim S_SMS As String = "Select " & xCls_Object.Code_Contacts.DB_Name & " As Code_SMS, " & xCls_Object.Onvan.DB_Name & " As Onvan , " & xCls_Object.Name_Contacts.DB_Name & " + ' ' + " & xCls_Object.Fame_Contacts.DB_Name & " as Name_SMS, " & xCls_Object.Mobile.DB_Name & ",Null as Code_SMS2," & Table_Type.Contacts & " as Noe_Form From " & Str_Create & "  Where len(" & xCls_Object.Mobile.DB_Name & ") > 3 "
            If Not E_Data.Sql_Command(Me, " Create View " & SMS_Tbl_Name & " AS " & S_SMS, True, "", Nothing) Then
                E_Data.Sql_Command(Me, " Del_Filde " & Str_Create, True, "", Nothing)
                Exit Sub
            End If
            ' The list from MDL_SMS_Set_List for Table_Type.Contacts is passed to the SMS form
            ' together with the SMS view name.
            Dim Roye_Hesab() As RALVELIN.Public.Magic_SMS = MDL_SMS_Set_List(Table_Type.Contacts)
            MDL_Form_Load(Me, New RALVELIN.SMS.frm_SMS_All(SMS_Tbl_Name, MdiMainForm.Z_SMS1, Roye_Hesab, Nothing, Nothing), True, True, Nothing)
            ' Del_Filde runs on the SMS view once MDL_Form_Load returns. On failure, the base view
            ' is handled here before exiting.
            If Not E_Data.Sql_Command(Me, " Del_Filde " & SMS_Tbl_Name, True, "", Nothing) Then
                E_Data.Sql_Command(Me, " Del_Filde " & Str_Create, True, "", Nothing)
                Exit Sub
            End If
        End If
        ' Every branch that gets this far ends by running Del_Filde on the base view. The result
        ' is not acted on.
        If Not E_Data.Sql_Command(Me, " Del_Filde " & Str_Create, True, "", Nothing) Then
        End If
    End Sub
End Class
