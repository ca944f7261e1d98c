' Edits one invoice header and its detail lines in a Windows form. The detail lines live in a SQL
' Server temporary table named by TMP_DTL. The constructor creates it with TableCode as its
' parameter, and the grid edit, the delete button and RENMENO all work on it. RENMENO reloads the
' grid from that table and then recomputes the totals through Price_Kala_Z_Change. S_Data writes
' the header from the controls, then merges the temp table with the same parameters, and after
' that TableCode holds the saved code. For an existing record (TableCode > 0), L_Data fills the
' controls and RENMENO_Tasvie lists the payments linked to the invoice.
Imports CRM.Z_MVC.MVC_Classes
Imports RALVELIN.Public.User
Imports RALVELIN.Public.E_Public
Imports CRM.MDL_MVC
Imports RALVELIN.Data
Imports RALVELIN.Data.Databank
Imports CRM.Z_MVC
Imports CRM.MdlsPoblic
Public Class frm_F_Faktor
    ''' <summary>
    ''' Dispose closes the form without setting DialogResult, so a caller that checks for Yes treats
    ''' it as cancelled.
    ''' </summary>
    Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Zero means a new, unsaved invoice. Otherwise it is the stored invoice code. S_Data sets it
    ''' to Code_F_Faktor.Value after a successful save.
    ''' </summary>
    Private TableCode As Long
    ''' <summary>
    ''' Comes from the constructor, but L_Data replaces it with the stored value. S_Data saves it,
    ''' and it is passed to every frm_F_Faktor_DTL this form opens.
    ''' </summary>
    Private Noe_F_Faktor As Cls_F_Faktor.Enum_Faktor
    ''' <summary>
    ''' Only L_Data sets this. S_Data writes it back unchanged, so it stays 0 for a new invoice.
    ''' </summary>
    Private Code_F_Faktor_B As Long
    ''' <summary>
    ''' Field initializers run before this body, so xCls_Object, xCls_F_Faktor_DTL and TMP_DTL
    ''' already exist when the temp table is created below.
    ''' </summary>
    Public Sub New(ByVal Noe_F_Faktor As Cls_F_Faktor.Enum_Faktor, Optional ByVal TableCode As Long = 0)
        Me.TableCode = TableCode
        Me.Noe_F_Faktor = Noe_F_Faktor

        InitializeComponent()
        Me.Text = xCls_Object.Z_Caption
        Date_F_Faktor.Reset()
        ' The follow-up date defaults to one month after the invoice date.
        Z_Date_Peygiri.Value = E_Date.Mdl_Date_Add_Mah(Date_F_Faktor.Value, 1)

        ' Index 0 disables both Porsant inputs through CB_Porsant_SelectedIndexChanged. CB_BGM
        ' index 0 is saved as BGM 1 by S_Data. L_Data overwrites Code_SL_Tasvie for an existing
        ' record.
        CB_Porsant.SelectedIndex = 0
        Code_SL_Tasvie.Value = 1521
        CB_BGM.SelectedIndex = 0
        Dim Far As New RALVELIN_ParametrCollection
        xCls_F_Faktor_DTL.Code_F_Faktor.Set_Param(Far, TableCode)
        ' The temp table must exist before Frm_Load calls RENMENO, which reads from it.
        E_Data.ExecuteNonquery(Me, xCls_F_Faktor_DTL.SQL_Create_TMP(TMP_DTL), CommandType.Text, Far.Params)
    End Sub


    Private xCls_Object As New Cls_F_Faktor
    Private xCls_Contacts As New Cls_Contacts
    ''' <summary>
    ''' The "#" prefix makes this a SQL Server local temporary table name.
    ''' </summary>
    Private TMP_DTL As String = "#" & E_Public.Get_TMP_Name("DTL")
    Private xCls_F_Faktor_DTL As New Cls_F_Faktor_DTL

    ''' <summary>
    ''' The combos are loaded first because L_Data calls Z_User_Combo1.L_Data and Z_Dore1.L_Data.
    ''' RENMENO runs before L_Data, so the loaded totals overwrite the ones it computes from the
    ''' lines.
    ''' </summary>
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Z_User_Combo1.z_Load()
        Z_Dore1.Z_Load()
        RENMENO()

        If TableCode > 0 Then
            L_Data()
        Else
            ' A new invoice shows the next code from E_Data_Max. S_Data fetches it again just
            ' before inserting.
            Code_F_Faktor.Text = E_Data_Max(Me, xCls_Object)
            ' Checking IS_Mal fires IS_Mal_CheckedChanged, which shows Price_Mal and recomputes
            ' the totals.
            If F_Setting.Darsad_Mal > 0 Then IS_Mal.Checked = True
        End If
    End Sub

    Private Sub CHB_Camp_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Camp.CheckedChanged
        Code_Campaign.Enabled = sender.Checked
        ' Clearing the code stops a campaign that was unchecked from being saved.
        If sender.Checked = False Then Code_Campaign.Clear()
    End Sub

    Private Sub CHB_Peygiri_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Peygiri.CheckedChanged
        ' The date keeps its value when the box is unchecked. S_Data sends Nothing for it instead.
        Z_Date_Peygiri.Enabled = sender.Checked
    End Sub

    Private Sub CHB_Moaref_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Moaref.CheckedChanged
        Code_Contacts_Moaref.Enabled = sender.Checked
        GRP_Porsant.Enabled = sender.Checked
        cmdProfile_Moaref.Enabled = sender.Checked
        ' The same box also enables the Porsant group and the profile button.
        If sender.Checked = False Then Code_Contacts_Moaref.Clear()
    End Sub

    ''' <summary>
    ''' Both the save button and cmdNaghd run this handler. Validation stops at the first control
    ''' that fails. For the Moaref and Campaign fields, the first tab is brought forward so the
    ''' failing control can be seen.
    ''' </summary>
    Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click, cmdNaghd.Click
        If Code_Contacts.Check_Validate = False Then Return
        If Code_SL_Tasvie.Check_Validate = False Then Return
        If CHB_Moaref.Checked = True Then
            If Code_Contacts_Moaref.Check_Validate = False Then
                TabControl1.SelectedTab = TP_1
                Return
            End If
        End If
        If CHB_Camp.Checked = True Then
            If Code_Campaign.Check_Validate = False Then
                TabControl1.SelectedTab = TP_1
                Return
            End If
        End If

        If CHB_Afzayesh.Checked = True Then
            If Afzayesh_Darsad.Check_Validate = False Then Return
        End If

        If S_Data() Then
            ' sender is late-bound here. The Naghd path saves first, so the receipt form gets the
            ' saved code in TableCode.
            If sender.name = cmdNaghd.Name Then
                TabControl1.SelectedTab = TP_2
                cmd_Daryaft.Enabled = True
                ' If the receipt form does not return Yes, this form stays open on the second tab
                ' with cmd_Daryaft enabled, so the receipt can be entered later.
                If MDL_Form_Load(Me, New frm_F_Naghd_Daryaft(0, TableCode, CStr(Tavasot.Value), Code_Contacts.Value, Price_Kol.Value)) = Windows.Forms.DialogResult.Yes Then
                    If E_Error.MDL_MsgBox("چاپ شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Question, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.OK) = MsgBoxResult.Yes Then Report_ALL_Form(Me, xCls_Object.Z_Type, Code_F_Faktor.Value)
                    Me.DialogResult = Windows.Forms.DialogResult.Yes
                End If
            Else
                ' On a plain save, a Yes/No prompt decides whether Report_ALL_Form runs for this
                ' invoice type and code. DialogResult Yes is set either way.
                If E_Error.MDL_MsgBox("چاپ شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Question, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.OK) = MsgBoxResult.Yes Then
                    Report_ALL_Form(Me, xCls_Object.Z_Type, Code_F_Faktor.Value)
                End If
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            End If
        End If
    End Sub

    Private Sub cmd_Daryaft_Click(sender As Object, e As EventArgs) Handles cmd_Daryaft.Click
        ' After a receipt is recorded, the MSH_Naghd list is reloaded for this invoice.
        If MDL_Form_Load(Me, New frm_F_Naghd_Daryaft(0, TableCode, CStr(Tavasot.Value), Code_Contacts.Value, Price_Kol.Value)) = Windows.Forms.DialogResult.Yes Then
            RENMENO_Tasvie(MSH_Naghd, TableCode)
        End If
    End Sub

    Public Sub L_Data()
        ' E_Data_Select fills xCls_Object. If it fails, the controls keep their new-record
        ' defaults.
        If E_Data_Select(Me, xCls_Object, TableCode) = False Then Exit Sub

        Try

            ' Z_User_Combo1.L_Data decides from the record's branch and level whether this user
            ' may save. cmdNaghd follows the same rule.
            CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)
            cmdNaghd.Visible = CmdSave.Visible

            Code_F_Faktor.Value = xCls_Object.Code_F_Faktor.Value
            Date_F_Faktor.Value = xCls_Object.Date_F_Faktor.Value
            SN_F_Faktor.Value = xCls_Object.SN_F_Faktor.Value
            Matn_F_Faktor.Value = xCls_Object.Matn_F_Faktor.Value
            Name_F_Faktor.Value = xCls_Object.Name_F_Faktor.Value
            Tavasot.Value = xCls_Object.Tavasot.Value
            Tel_F_Faktor.Value = xCls_Object.Tel_F_Faktor.Value
            Code_Contacts.Value = xCls_Object.Code_Contacts.Value
            Code_SL_Tasvie.Value = xCls_Object.Code_SL_Tasvie.Value

            ' Nullable fields are read through Value_NotNull. Each box is checked only when a
            ' value exists, and its handler then enables the linked controls. Checking a box does
            ' not clear the value, so the value set just before it is kept.
            Code_Campaign.Value = xCls_Object.Code_Campaign.Value_NotNull
            If Code_Campaign.Value > 0 Then CHB_Camp.Checked = True

            Code_Contacts_Moaref.Value = xCls_Object.Code_Contacts_Moaref.Value_NotNull
            If Code_Contacts_Moaref.Value > 0 Then CHB_Moaref.Checked = True

            Porsant_Darsad.Value = xCls_Object.Porsant_Darsad.Value_NotNull
            Porsant_Price.Value = xCls_Object.Porsant_Price.Value_NotNull

            ' A stored follow-up date turns the box on. A missing one leaves it off and puts the
            ' default date in the picker.
            If xCls_Object.Date_F_Peygiri.Value_NotNull <> Nothing Then CHB_Peygiri.Checked = True
            Z_Date_Peygiri.Value = xCls_Object.Date_F_Peygiri.Value_NotNull
            Code_F_Faktor_B = xCls_Object.Code_F_Faktor_B.Value_NotNull

            ' The box is checked before the percent is assigned, because unchecking CHB_Afzayesh
            ' clears Afzayesh_Darsad.
            If xCls_Object.Afzayesh_Darsad.Value_NotNull > 0 Then CHB_Afzayesh.Checked = True
            Afzayesh_Darsad.Value = xCls_Object.Afzayesh_Darsad.Value_NotNull
            Afzayesh_Price.Value = xCls_Object.Afzayesh_Price.Value_NotNull

            ' From here on, detail forms opened from this form use the stored type, not the one
            ' given to the constructor.
            Noe_F_Faktor = xCls_Object.Noe_F_Faktor.Value
            IS_Mal.Checked = xCls_Object.IS_Mal.Value
            Price_Kol.Value = xCls_Object.Price_Kol.Value
            Takhfif_F_Faktor.Value = xCls_Object.Takhfif_F_Faktor.Value
            Price_Bon.Value = xCls_Object.Price_Bon.Value
            Price_Mal.Value = xCls_Object.Price_Mal.Value
            Z_Dore1.L_Data(xCls_Object.Code_F_Dore.Value)
            ' The period of an existing invoice cannot be changed.
            Z_Dore1.Enabled = False

            cmd_Daryaft.Enabled = True
            ' Stored BGM 10 maps to index 3, and any other value maps to value minus 1. For
            ' example, BGM 2 gives index 1. S_Data reverses this, turning index 1 back into 2 and
            ' index 3 into 10.
            CB_BGM.SelectedIndex = IIf(xCls_Object.BGM.Value = 10, 3, xCls_Object.BGM.Value - 1)
            RENMENO_Tasvie(MSH_Naghd, TableCode)
            ' For BGM above 9, an information message is shown and both save buttons are hidden,
            ' so this form can no longer save the record.
            If xCls_Object.BGM.Value > 9 Then
                E_Error.MDL_MsgBox("این فاکتور به حسابداری ارسال شده و قابل حذف نمی باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OK)
                CmdSave.Visible = False
                cmdNaghd.Visible = False
            End If
        Catch ex As Exception
            ' Any failure while filling the controls is reported with "L_Data_" plus the form
            ' caption, and the fields filled so far keep their values.
            E_Error.Error_Box(ex, Me, , "L_Data_" & Me.Text)
        End Try
    End Sub
    Private Function S_Data() As Boolean
        ' The SQL is chosen from TableCode before anything else changes. For a new record, the
        ' code is then fetched again so it reflects rows saved since the form opened.
        Dim SQL As String = xCls_Object.Data_Save_SQL(TableCode)

        If TableCode = 0 Then
            Code_F_Faktor.Text = E_Data_Max(Me, xCls_Object)
        End If
        Dim xpar As New RALVELIN_ParametrCollection
        ' @STID carries the pre-save TableCode, which is 0 for a new invoice.
        xpar.Add("@STID", SqlDbType.Int, TableCode)

        xCls_Object.Code_F_Faktor.Set_Param(xpar, Code_F_Faktor.Value)
        xCls_Object.Date_F_Faktor.Set_Param(xpar, Date_F_Faktor.Value)
        xCls_Object.SN_F_Faktor.Set_Param(xpar, SN_F_Faktor.Value)
        xCls_Object.Matn_F_Faktor.Set_Param(xpar, Matn_F_Faktor.Value)
        xCls_Object.Name_F_Faktor.Set_Param(xpar, Name_F_Faktor.Value)
        xCls_Object.Tavasot.Set_Param(xpar, Tavasot.Value)
        xCls_Object.Tel_F_Faktor.Set_Param(xpar, Tel_F_Faktor.Value)
        xCls_Object.Code_Contacts.Set_Param(xpar, Code_Contacts.Value)
        xCls_Object.Code_SL_Tasvie.Set_Param(xpar, Code_SL_Tasvie.Value)
        ' This is the reverse of the BGM mapping in L_Data: index 3 becomes 10, and indexes 0 to 2
        ' become 1 to 3.
        xCls_Object.BGM.Set_Param(xpar, IIf(CB_BGM.SelectedIndex = 3, 10, CB_BGM.SelectedIndex + 1))
        xCls_Object.Code_F_Faktor_B.Set_Param(xpar, Code_F_Faktor_B, True)
        xCls_Object.Noe_F_Faktor.Set_Param(xpar, Noe_F_Faktor)
        ' The CheckState value is passed here, not a Boolean.
        xCls_Object.IS_Mal.Set_Param(xpar, IS_Mal.CheckState)

        xCls_Object.Price_Kol.Set_Param(xpar, Price_Kol.Value)
        xCls_Object.Takhfif_F_Faktor.Set_Param(xpar, Takhfif_F_Faktor.Value)
        xCls_Object.Price_Bon.Set_Param(xpar, Price_Bon.Value)
        xCls_Object.Price_Mal.Set_Param(xpar, Price_Mal.Value)
        xCls_Object.Code_F_Dore.Set_Param(xpar, Z_Dore1.Value)
        xCls_Object.Code_Contacts_Moaref.Set_Param(xpar, Code_Contacts_Moaref.Value, True)
        xCls_Object.Code_Campaign.Set_Param(xpar, Code_Campaign.Value, True)
        xCls_Object.Porsant_Darsad.Set_Param(xpar, Porsant_Darsad.Value, True)
        xCls_Object.Porsant_Price.Set_Param(xpar, Porsant_Price.Value, True)
        If CHB_Peygiri.Checked = True Then
            xCls_Object.Date_F_Peygiri.Set_Param(xpar, Z_Date_Peygiri.Value)
        Else
            ' An unchecked follow-up box stores a null date.
            xCls_Object.Date_F_Peygiri.Set_Param(xpar, Nothing, True)
        End If

        If CHB_Afzayesh.Checked = True Then
            ' The percent is taken from Z_Val_Ashar, the same reading Price_Kala_Z_Change uses.
            ' When the box is unchecked, both values are stored as 0.
            xCls_Object.Afzayesh_Darsad.Set_Param(xpar, Afzayesh_Darsad.Z_Val_Ashar)
            xCls_Object.Afzayesh_Price.Set_Param(xpar, Afzayesh_Price.Value)
        Else
            xCls_Object.Afzayesh_Darsad.Set_Param(xpar, 0)
            xCls_Object.Afzayesh_Price.Set_Param(xpar, 0)
        End If

        xCls_Object.Status.Set_Param(xpar, 1)
        ' Z_User_Combo1 adds its own parameters to the same collection.
        Z_User_Combo1.S_Data(xpar)

        ' The lines are merged only after the header statement succeeds. The merge reuses xpar, so
        ' it gets the header's parameters, including the invoice code. If either statement fails,
        ' the function returns False and TableCode stays unchanged.
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, xpar.Params) Then
            SQL = xCls_F_Faktor_DTL.Merg_SQL(TMP_DTL)
            If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, xpar.Params) Then
                ' TableCode still holds its pre-save value here, so the SMS call sees 0 for a new
                ' invoice.
                Event_User_Save(ZS_User_Log.Save, Code_F_Faktor.Value, "ذخیره فاکتور به مبلغ " & Price_Kol.Value)
                MDL_SMS_Send_Save(Me, TableCode, xCls_Object.Z_Type, Code_F_Faktor.Value, Tel_F_Faktor.Text, True)
                ' From here on the form holds the saved invoice, so a receipt links to its code.
                TableCode = Code_F_Faktor.Value
                Return True
            End If
        End If
        Return False
    End Function

    Private Sub TMI_New_Click(sender As Object, e As EventArgs) Handles TMI_Delet.Click, TMI_Edit.Click, TMI_New.Click
        ' The menu items call the button handlers with the buttons as sender, so the Visible
        ' checks in those handlers also block the menu.
        Select Case sender.name
            Case TMI_New.Name
                CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name
                CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name
                CmdSDelete_Click(cmdSDelete, e)
        End Select
    End Sub

    Sub CmdSNew_Click(sender As Object, e As EventArgs) Handles CmdSNew.Click
        If sender.visible = False Then Return
        ' The detail form gets this form, the temp table name, the invoice code, date, period and
        ' contact. Code 0 asks it for a new line.
        Dim Obj As New frm_F_Faktor_DTL(Me, Noe_F_Faktor, xCls_Contacts, 0, TMP_DTL, TableCode, Date_F_Faktor.Text, Z_Dore1.Code_F_Dore, Code_Contacts.Value)
        Obj.ShowDialog(Me)
        Obj.Dispose()
    End Sub
    Sub CmdSEdit_Click(sender As Object, e As EventArgs) Handles CmdSEdit.Click
        If sender.visible = False Then Return
        ' Column 0 holds the line key and is hidden in RENMENO. Rows whose key is 0 or less are
        ' skipped.
        If MSH_Dtl.RowCount < 1 Then Exit Sub
        If MSH_Dtl.CurrentValue(0) > 0 Then
            Dim Obj As New frm_F_Faktor_DTL(Me, Noe_F_Faktor, xCls_Contacts, MSH_Dtl.CurrentValue(0), TMP_DTL, TableCode, Date_F_Faktor.Text, Z_Dore1.Code_F_Dore, Code_Contacts.Value)
            Obj.ShowDialog(Me)
            Obj.Dispose()
        End If

    End Sub
    Sub CmdSDelete_Click(sender As Object, e As EventArgs) Handles cmdSDelete.Click
        If sender.visible = False Then Return
        If MSH_Dtl.RowCount < 1 Then Exit Sub
        If MSH_Dtl.CurrentValue(0) > 0 Then
            ' The row is deleted from the temp table after confirmation, matched on the key
            ' column's database name. The grid and totals are rebuilt only when the delete is
            ' confirmed.
            If E_Data.MsgBox_Delete(Me, TMP_DTL, xCls_F_Faktor_DTL.Code_F_Faktor_DTL.DB_Name, Val(MSH_Dtl.CurrentDataRow(0))) Then
                RENMENO()
            End If
        End If
    End Sub


    ''' <summary>
    ''' The grid is rebuilt from the temp table. The Num_Kala column is made editable through
    ''' txtNUM, and Price_Kala gets the sum of the line Price_Kol column. Returns False, without
    ''' touching the grid or the totals, when the query fails.
    ''' </summary>
    Function RENMENO() As Boolean
        Dim dt As New DataTable

        Dim Far As New RALVELIN_ParametrCollection
        xCls_F_Faktor_DTL.Code_F_Faktor.Set_Param(Far, TableCode)

        ' The replacement needs the table name to follow a space in the SQL text. Only those
        ' occurrences are pointed at TMP_DTL.
        Dim SQL As String = xCls_F_Faktor_DTL.RENMENO_SQL(, , , ).Replace(" " & xCls_F_Faktor_DTL.Z_Name_Table, " " & TMP_DTL)
        If E_Data.Open_Data(Me, dt, SQL, Far.Params) = False Then Return False

        MSH_Dtl.Initialize_DB(dt)

        E_RENMENO_BED(xCls_F_Faktor_DTL, MSH_Dtl)
        MSH_Dtl.Columns(0).Visible = False
        MSH_Dtl.Format_Number(xCls_F_Faktor_DTL.Num_Kala.Caption, "Titr", Janus.Windows.GridEX.AggregateFunction.Sum)
        MSH_Dtl.Grid.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.AllCellsAndHeader
        MSH_Dtl.Grid.ColumnAutoResize = True
        MSH_Dtl.Grid.AutoSizeColumns()
        ' Only the quantity column is editable. Its custom editor is txtNUM, wired through
        ' InitCustomEdit and EndCustomEdit.
        MSH_Dtl.ReadOnly(xCls_F_Faktor_DTL.Num_Kala.Caption) = False
        MSH_Dtl.Grid.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        MSH_Dtl.Columns(xCls_F_Faktor_DTL.Num_Kala.Caption).EditType = Janus.Windows.GridEX.EditType.Custom
        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        MSH_Dtl.Grid.RecordNavigator = True

        MSH_Dtl.Grid.FocusCellFormatStyle.BackColor = Color.LightGray
        MSH_Dtl.Grid.SelectedFormatStyle.BackColor = Color.White
        MSH_Dtl.Grid.SelectedFormatStyle.ForeColor = Color.Black
        MSH_Dtl.Grid.ColumnSetNavigation = Janus.Windows.GridEX.ColumnSetNavigation.Column
        Dim col As Janus.Windows.GridEX.GridEXColumn = MSH_Dtl.Columns(xCls_F_Faktor_DTL.Price_Kol.Caption)
        ' This sum is the goods total that every later calculation starts from.
        Price_Kala.Value = MSH_Dtl.Grid.GetTotal(col, Janus.Windows.GridEX.AggregateFunction.Sum)

        ' The recalculation sets the discount, voucher and commission Tags to -1. So they are cleared only on
        ' the first fill, and later line refreshes keep what staff typed.
        If Takhfif_F_Faktor.Tag <> -1 Then Takhfif_F_Faktor.Clear()
        If Price_Bon.Tag <> -1 Then Price_Bon.Clear()
        If Porsant_Price.Tag <> -1 Then Porsant_Price.Clear()
        ' Passing Price_Kala as the sender makes the recalculation colour it as the goods total.
        Price_Kol.Clear()
        Price_Kala_Z_Change(Price_Kala, Nothing)

        Return True
    End Function

    Private Sub MSH_Dtl_DoubleClick(sender As Object, e As EventArgs) Handles MSH_Dtl.DoubleClick
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub

    Private Sub MSH_EndCustomEdit(sender As Object, e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles MSH_Dtl.EndCustomEdit
        ' Enter goes back to its idle behaviour once the custom edit ends, and txtNUM's value is
        ' written into the cell.
        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        e.Value = txtNUM.Value
    End Sub
    Private Sub MSH_InitCustomEdit(sender As Object, e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles MSH_Dtl.InitCustomEdit
        ' When the cell is empty, txtNUM keeps the value it last held.
        If E_Public.Null_Load(e.Value) <> Nothing Then
            txtNUM.Value = Val(e.Value)
        End If
        ' While the editor is open, Enter edits the cell.
        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.EditCell
        e.EditControl = txtNUM
    End Sub

    Private Sub IS_Mal_CheckedChanged(sender As Object, e As EventArgs) Handles IS_Mal.CheckedChanged
        ' Showing or hiding the Price_Mal box changes the total, so it is recomputed.
        Price_Mal.Visible = sender.Checked
        Price_Kala_Z_Change(Price_Kala, e)
    End Sub

    ''' <summary>
    ''' With Price_Kala 1000, Darsad_Mal 9 and IS_Mal checked, price_ham is 90. With Afzayesh
    ''' checked and Z_Val_Ashar 10, Afzayesh_Price is (1000 + 90) * 10 / 100 = 109. With Takhfif 50
    ''' and Bon 20, Price_Kol is 1000 - 70 + 90 + 109 = 1129. In percent mode with Porsant_Darsad 5,
    ''' Porsant_Price becomes 56.45.
    ''' </summary>
    Private Sub Price_Kala_Z_Change(Sender As Object, e As EventArgs) Handles Price_Kala.Z_Change, Takhfif_F_Faktor.Z_Change, Porsant_Price.Z_Change, Porsant_Darsad.TextChanged, Price_Bon.Z_Change, Afzayesh_Darsad.TextChanged

        ' This local Price_Kol hides the control of the same name, so the control is reached
        ' through Me.Price_Kol.
        Dim Price_Kol As Double = 0, DarsadMal As Double
        Dim price_ham As Double

        Price_Mal.Value = 0
        DarsadMal = F_Setting.Darsad_Mal
        ' price_ham stays 0 unless the box is checked and the setting's percent is above zero.
        If IS_Mal.Checked = True Then
            If F_Setting.Darsad_Mal > 0 Then
                price_ham = (Price_Kala.Value * DarsadMal / 100)
            End If
        End If
        Price_Mal.Value = price_ham

        ' The guard tests Afzayesh_Darsad.Value, but the amount is computed from Z_Val_Ashar.
        If CHB_Afzayesh.Checked = True And Afzayesh_Darsad.Value > 0 Then
            Afzayesh_Price.Value = (Price_Kala.Value + price_ham) * Afzayesh_Darsad.Z_Val_Ashar / 100
        Else
            Afzayesh_Price.Clear()
        End If

        Price_Kol = Price_Kala.Value - (Takhfif_F_Faktor.Value + Price_Bon.Value) + Price_Mal.Value + Afzayesh_Price.Value

        Me.Price_Kol.Value = Price_Kol
        ' The total's Tag keeps the last computed value. The other Tags mark these fields as
        ' already set up, which RENMENO checks.
        Me.Price_Kol.Tag = Price_Kol
        Price_Kala.Tag = 1
        Takhfif_F_Faktor.Tag = -1
        Price_Bon.Tag = -1
        Porsant_Price.Tag = -1

        ' Only percent mode recomputes the commission. In fixed-amount mode (index 2), the typed
        ' value is left alone.
        If CB_Porsant.SelectedIndex = 1 Then
            Porsant_Price.Value = Me.Price_Kol.Value * Porsant_Darsad.Value / 100
        End If

        ' The text colour comes from the sender's Tag. The goods total (Tag 1) turns blue,
        ' discount, voucher and commission (Tag -1) turn red, and any sender with an empty Tag turns black.
        Select Case Val(Sender.tag)
            Case 0
                Sender.ForeColor = Color.Black
            Case Is > 0
                Sender.ForeColor = Color.Blue
            Case Is < 0
                Sender.ForeColor = Color.Red
        End Select

    End Sub

    Private Sub cmdProfile_Click(sender As Object, e As EventArgs) Handles cmdProfile.Click
        ' The contact must pass validation before its profile opens.
        If Code_Contacts.Check_Validate = False Then Exit Sub
        Contact_Profile(Me, Code_Contacts.Value)
    End Sub

    Private Sub cmdProfile_Moaref_Click(sender As Object, e As EventArgs) Handles cmdProfile_Moaref.Click
        ' The Moaref profile opens only while CHB_Moaref is checked, since that box is what
        ' enables the field.
        If Code_Contacts_Moaref.Enabled = False Then Exit Sub
        If Code_Contacts_Moaref.Check_Validate = False Then Exit Sub
        Contact_Profile(Me, Code_Contacts_Moaref.Value)
    End Sub

    Private Sub cmdProfile_MouseEnter(sender As Object, e As EventArgs) Handles cmdProfile.MouseEnter, cmdProfile_Moaref.MouseEnter
        ' On hover, the button grows by one pixel on each side and stays centred. MouseLeave
        ' undoes exactly this, so the two handlers must stay matched.
        sender.Left -= 1
        sender.Top -= 1
        sender.Width += 2
        sender.Height += 2
    End Sub
    Private Sub cmdProfile_MouseLeave(sender As Object, e As EventArgs) Handles cmdProfile.MouseLeave, cmdProfile_Moaref.MouseLeave
        sender.Left += 1
        sender.Top += 1
        sender.Width -= 2
        sender.Height -= 2
    End Sub

    Private Sub Code_Contacts_Z_KeyLost(sender As Object, e As KeyPressEventArgs) Handles Code_Contacts.Z_KeyLost
        ' Once a contact is entered, focus moves to adding a detail line.
        CmdSNew.Focus()
    End Sub

    Private Sub Code_Contacts_Z_Change(sender As Object) Handles Code_Contacts.Z_Change
        ' Zero means no contact is chosen, so nothing is loaded.
        If Code_Contacts.Value = 0 Then Return

        If E_Data_Select(Me, xCls_Contacts, Code_Contacts.Value) = False Then Exit Sub

        ' The stars and balance fields are refreshed for any contact, including on an existing
        ' invoice.
        Z_Star1.Stars = xCls_Contacts.Stars.Value_NotNull
        Price_Mande.Value = xCls_Contacts.Price_Bedehi.Value_NotNull
        Price_Etebar.Value = xCls_Contacts.Price_Etebar.Value_NotNull
        Mande_Emtiaz.Value = xCls_Contacts.Emtiaz_Mande.Value_NotNull
        ' On an existing invoice, the stored name, phone and Moaref are kept rather than being
        ' replaced from the contact.
        If TableCode > 0 Then Return

        ' A contact with no company name gets first name plus last name as the invoice name.
        ' Otherwise the company name is used.
        If xCls_Contacts.Name_Company.Value = Nothing Then
            Name_F_Faktor.Value = xCls_Contacts.Name_Contacts.Value + " " + xCls_Contacts.Fame_Contacts.Value
        Else
            Name_F_Faktor.Value = xCls_Contacts.Name_Company.Value
        End If

        Tavasot.Value = xCls_Contacts.Name_Contacts.Value + " " + xCls_Contacts.Fame_Contacts.Value
        Tel_F_Faktor.Value = xCls_Contacts.Mobile.Value_NotNull

        ' The contact's own Moaref is copied in and named in a label. A contact without one clears
        ' any Moaref shown before.
        If xCls_Contacts.Code_Contacts_Moaref.Value_NotNull > 0 Then
            lbl_Moaref_Alarm.Visible = True
            CHB_Moaref.Checked = True
            Code_Contacts_Moaref.Value = xCls_Contacts.Code_Contacts_Moaref.Value
            lbl_Moaref_Alarm.Text = "معرف: " & Code_Contacts_Moaref.Text
        Else
            lbl_Moaref_Alarm.Visible = False
            CHB_Moaref.Checked = False
            Code_Contacts_Moaref.Clear()
        End If
    End Sub

    Private Sub CB_Porsant_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Porsant.SelectedIndexChanged
        ' Index 0 disables both inputs, index 1 allows only the percent, and index 2 allows only
        ' the fixed amount.
        Select Case CB_Porsant.SelectedIndex
            Case 0
                Porsant_Darsad.Enabled = False
                Porsant_Price.Enabled = False
            Case 1
                Porsant_Darsad.Enabled = True
                Porsant_Price.Enabled = False
            Case 2
                Porsant_Darsad.Enabled = False
                Porsant_Price.Enabled = True
        End Select
    End Sub

    Private Sub txtNUM_Z_KeyLost(sender As Object, e As KeyPressEventArgs) Handles txtNUM.Z_Keylost
        ' Leaving txtNUM by key returns Enter to its idle grid behaviour, as EndCustomEdit does.
        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
    End Sub

    Private Sub CHB_Afzayesh_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Afzayesh.CheckedChanged
        ' The increase group is usable only while the box is checked. Unchecking it clears the
        ' percent, so S_Data stores zeros.
        GRP_Afzayesh.Enabled = CHB_Afzayesh.Checked
        If CHB_Afzayesh.Checked = False Then Afzayesh_Darsad.Clear()
    End Sub

    ''' <summary>
    ''' A grid quantity edit is written to the temp table, then RENMENO reloads the grid and totals.
    ''' </summary>
    Private Sub MSH_Dtl_RecordUpdated(sender As Object, e As EventArgs) Handles MSH_Dtl.RecordUpdated
        Dim xFar As New Databank.RALVELIN_ParametrCollection
        ' The line key and the new quantity are read from the current row by column caption. Only
        ' the temp table is updated, and the stored lines change at the next save's merge.
        xCls_F_Faktor_DTL.Code_F_Faktor_DTL.Set_Param(xFar, MSH_Dtl.CurrentValue(xCls_F_Faktor_DTL.Code_F_Faktor_DTL.Caption))
        xCls_F_Faktor_DTL.Num_Kala.Set_Param(xFar, MSH_Dtl.CurrentValue(xCls_F_Faktor_DTL.Num_Kala.Caption))
        Dim Sql = xCls_F_Faktor_DTL.SQL_Update_NUM(TMP_DTL)
        If E_Data.ExecuteNonquery(Me, Sql, CommandType.Text, xFar.Params) Then
            RENMENO()
        End If
    End Sub

    Private Sub RENMENO_Tasvie(MSH_ As RALVELIN.Tools.RALVELINDataGridView, ByVal Code_F_Faktor As Long)
        Dim Far As New RALVELIN_ParametrCollection
        Dim dt As New DataTable

        Dim xCls As New Cls_F_Naghd
        xCls.Code_F_Faktor.Set_Param(Far, Code_F_Faktor)
        Far.Add("@STType", SqlDbType.TinyInt, Table_Type.F_Faktor)

        Dim SQL As String = xCls.RENMENO_SQL + xCls.Code_F_Faktor.DB_Name_Param("AND")
        If E_Data.Open_Data(Me, dt, SQL, Far.Params) = False Then Return

        MSH_.Initialize_DB(dt)
        E_RENMENO_BED(xCls, MSH_)
    End Sub

End Class
