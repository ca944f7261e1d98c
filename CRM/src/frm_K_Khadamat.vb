' Edits one Khadamat record: its header fields live in the form's controls, and its detail lines
' live in a SQL Server temp table whose name is held in TMP_DTL. Each constructor creates that
' temp table, either for an existing record or from a Nobat record. Frm_Load then fills the grid
' through RENMENO. Adding, editing and deleting lines, and grid quantity edits, all change only
' the temp table and then reload it through RENMENO, which recomputes the totals via
' Price_Kala_Z_Change. S_Data writes the header, merges the temp lines into the real table with
' the same parameters, and then sets TableCode to the saved code.
Imports System.Data.SqlClient
Imports CRM.Z_MVC
Imports CRM.Z_MVC.MVC_Classes
Imports RALVELIN.Data
Imports Janus.Windows
Public Class frm_K_Khadamat
    ''' <summary>
    ''' A value of 0 marks a new record, and a positive value marks one loaded through L_Data. After
    ''' a successful save it holds the saved code. It is also the Code_K_Khadamat parameter for
    ''' creating the temp table and for RENMENO.
    ''' </summary>
    Private TableCode As Long
    Private xCls_Object As New Cls_K_Khadamat
    Private xCls_Contacts As New Cls_Contacts
    ''' <summary>
    ''' The leading "#" makes this a SQL Server local temporary table. All line SQL in this form
    ''' targets it rather than the real detail table until Merg_SQL runs in S_Data.
    ''' </summary>
    Private TMP_DTL As String = "#" & E_Public.Get_TMP_Name("DTL", True)
    Private xCls_DTL As New Cls_K_Khadamat_DTL
    Private xCls_Nobat As New Cls_K_Nobat
    ''' <summary>
    ''' Disposes the form without setting a DialogResult, so a caller sees no Yes result from this
    ''' path.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The default of 0 opens an empty new record. The temp table is created with TableCode passed
    ''' as the Code_K_Khadamat parameter.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0)
        Me.TableCode = TableCode
        InitializeComponent()

        Me.Text = xCls_Object.Z_Caption
        Me.Date_K_Khadamat.Reset()
        ' The follow-up date defaults to one month after the reset record date.
        Me.Z_Date_Peygiri.Value = E_Date.Mdl_Date_Add_Mah(Me.Date_K_Khadamat.Value, 1)
        Me.CB_Porsant.SelectedIndex = 0

        ' Both constructors default this account code. For an existing record, L_Data overwrites
        ' it with the stored value.
        Me.Code_SL_Tasvie.Value = 1521

        Dim StrParam As New Databank.RALVELIN_ParametrCollection
        Me.xCls_DTL.Code_K_Khadamat.Set_Param(StrParam, TableCode, False)
        If Not E_Data.ExecuteNonquery(Me, xCls_DTL.SQL_Create_TMP(TMP_DTL), CommandType.Text, StrParam.Params, True, 0) Then Exit Sub
    End Sub

    ''' <summary>
    ''' TableCode is never set here, so it stays 0 and Frm_Load treats the form as a new record,
    ''' fetching the next code from E_Data_Max.
    ''' </summary>
    Public Sub New(ByVal Code_Contact As Long, ByVal xCode_K_Nobat As Long)
        InitializeComponent()

        Me.Text = xCls_Object.Z_Caption
        Me.Date_K_Khadamat.Reset()
        Me.Z_Date_Peygiri.Value = E_Date.Mdl_Date_Add_Mah(Me.Date_K_Khadamat.Value, 1)
        Me.CB_Porsant.SelectedIndex = 0
        Me.Code_SL_Tasvie.Value = 1521

        Dim StrParam As Databank.RALVELIN_ParametrCollection
        ' Only when the Nobat record loads are the contact, text, Nobat code and temp table filled
        ' in.
        If Not MDL_MVC.E_Data_Select(Me, xCls_Nobat, xCode_K_Nobat, Nothing, False, Nothing) Then

        Else

            Me.Code_Contacts.Value = xCls_Nobat.Code_Contacts.Value
            ' The text is a fixed caption followed by the Nobat code, so code 42 gives the caption
            ' then "42".
            Me.Matn_K_Khadamat.Value = "نوبت شماره " & xCode_K_Nobat
            ' Disabling the box stops the user from unchecking it, which would clear Code_K_Nobat
            ' through CHB_Nobat_CheckedChanged.
            Me.CHB_Nobat.Enabled = False


            Me.Code_K_Nobat.Value = xCode_K_Nobat
            StrParam = New Databank.RALVELIN_ParametrCollection
            ' The temp table is created with -1 as the Code_K_Khadamat parameter. The Nobat code
            ' is added to the same collection.
            Me.xCls_DTL.Code_K_Khadamat.Set_Param(StrParam, -1, False)
            xCls_Nobat.Code_K_Nobat.Set_Param(StrParam, xCode_K_Nobat, False)
            If Not E_Data.ExecuteNonquery(Me, xCls_DTL.SQL_Create_TMP(TMP_DTL), CommandType.Text, StrParam.Params, True, 0) Then
            Else
                ' Runs only after the temp table exists, using the same parameter collection, so
                ' it sees both the -1 and the Nobat code.
                If Not E_Data.ExecuteNonquery(Me, xCls_DTL.SQL_From_Nobat(TMP_DTL), CommandType.Text, StrParam.Params, True, 0) Then

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' RENMENO runs before L_Data, so the values L_Data loads are applied after RENMENO has cleared
    ''' and recomputed the totals.
    ''' </summary>
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Z_User_Combo1.z_Load()
        Z_Dore1.Z_Load()
        RENMENO()
        If TableCode > 0 Then
            L_Data()
        Else
            ' The code shown here is only a preview. S_Data fetches the maximum again just before
            ' saving a new record.
            Code_K_Khadamat.Text = MDL_MVC.E_Data_Max(Me, xCls_Object)
        End If
    End Sub

    ''' <summary>
    ''' Clearing on uncheck means S_Data sends no leftover campaign code. L_Data ticks the box again
    ''' when a stored code is above zero.
    ''' </summary>
    Private Sub CHB_Camp_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Camp.CheckedChanged
        Code_Campaign.Enabled = sender.Checked
        If sender.Checked = False Then
            Code_Campaign.Clear()
        End If
    End Sub

    Private Sub CHB_Nobat_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Nobat.CheckedChanged
        Code_K_Nobat.Enabled = sender.Checked
        If sender.Checked = False Then
            Code_K_Nobat.Clear()
        End If
    End Sub
    ''' <summary>
    ''' The date is not cleared here. Instead, S_Data sends Nothing for the follow-up date whenever
    ''' this box is unchecked.
    ''' </summary>
    Private Sub CHB_Peygiri_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Peygiri.CheckedChanged
        Z_Date_Peygiri.Enabled = sender.Checked
    End Sub
    ''' <summary>
    ''' Unchecking also disables the commission group and the referrer profile button, so commission
    ''' is entered only alongside a referrer.
    ''' </summary>
    Private Sub CHB_Moaref_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Moaref.CheckedChanged
        Code_Contacts_Moaref.Enabled = sender.Checked
        GRP_Porsant.Enabled = sender.Checked
        cmdProfile_Moaref.Enabled = sender.Checked
        If sender.Checked = False Then
            Code_Contacts_Moaref.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Save and Save-and-settle share this handler, and both require a valid contact and settlement
    ''' account. A plain save returns Yes to the caller. The settle path switches to TP_2 and
    ''' enables cmd_Daryaft, and when NAMES_HIDDEN is defined it also opens the receipt form for the
    ''' now saved TableCode.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click, cmdNaghd.Click
        If Not Code_Contacts.Check_Validate Then Exit Sub
        If Not Code_SL_Tasvie.Check_Validate Then Exit Sub
        If S_Data() Then
            ' The sender is compared by Name because it is typed as Object and both buttons route
            ' here.
            If sender.name = cmdNaghd.Name Then
                TabControl1.SelectedTab = TP_2
                cmd_Daryaft.Enabled = True
#If NAMES_HIDDEN Then
                If MDL_Form_Load(Me, New frm_F_Naghd_Daryaft(0, TableCode, Tavasot.Value, Code_Contacts.Value, Price_Kol.Value, False), False, True, Nothing) = Windows.Forms.DialogResult.Yes Then

                    Me.DialogResult = System.Windows.Forms.DialogResult.Yes
                End If
#End If
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
            End If
        End If
    End Sub

    ''' <summary>
    ''' This button is enabled only after a save or when an existing record is loaded, so TableCode
    ''' is a saved code when the receipt form opens. A Yes result refreshes the receipts grid.
    ''' </summary>
    Private Sub cmd_Daryaft_Click(sender As Object, e As EventArgs) Handles cmd_Daryaft.Click
#If NAMES_HIDDEN Then
        If MDL_Form_Load(Me, New frm_F_Naghd_Daryaft(0, TableCode, Tavasot.Value, Code_Contacts.Value, Price_Kol.Value, False), False, True, Nothing) = Windows.Forms.DialogResult.Yes Then
            RENMENO_Tasvie(Me.MSH_Naghd, Me.TableCode)
        End If
#End If
    End Sub
    ''' <summary>
    ''' Loads the stored record into the controls. Any exception while copying the fields is
    ''' reported through Error_Box rather than raised.
    ''' </summary>
    Public Sub L_Data()
        If Not MDL_MVC.E_Data_Select(Me, xCls_Object, TableCode, Nothing, False, Nothing) Then

        Else
            Try
                ' Save and Save-and-settle are hidden when Z_User_Combo1.L_Data returns False for the
                ' stored Code_Shobe and Level_U.
                CmdSave.Visible = Z_User_Combo1.L_Data(xCls_Object.Code_Shobe.Value, xCls_Object.Level_U.Value)
                cmdNaghd.Visible = CmdSave.Visible

                Code_K_Khadamat.Value = xCls_Object.Code_K_Khadamat.Value
                Date_K_Khadamat.Value = xCls_Object.Date_K_Khadamat.Value

                Me.SN_K_Khadamat.Value = xCls_Object.SN_K_Khadamat.Value
                Me.Matn_K_Khadamat.Value = xCls_Object.Matn_K_Khadamat.Value
                Me.Name_K_Khadamat.Value = xCls_Object.Name_K_Khadamat.Value
                Me.Tavasot.Value = xCls_Object.Tavasot.Value
                Me.Tel_K_Khadamat.Value = xCls_Object.Tel_K_Khadamat.Value
                Me.Code_Contacts.Value = xCls_Object.Code_Contacts.Value
                Me.Code_SL_Tasvie.Value = xCls_Object.Code_SL_Tasvie.Value
                ' Nullable columns go through Value_NotNull. A value above zero ticks the matching
                ' box, which in turn enables its control.
                Me.Code_Campaign.Value = xCls_Object.Code_Campaign.Value_NotNull
                If Me.Code_Campaign.Value > 0 Then
                    Me.CHB_Camp.Checked = True
                End If

                Me.Code_Contacts_Moaref.Value = xCls_Object.Code_Contacts_Moaref.Value_NotNull
                If Me.Code_Contacts_Moaref.Value > 0 Then Me.CHB_Moaref.Checked = True

                Me.Code_K_Nobat.Value = xCls_Object.Code_K_Nobat.Value_NotNull
                If Me.Code_K_Nobat.Value > 0 Then Me.CHB_Nobat.Checked = True


                Me.Porsant_Darsad.Value = xCls_Object.Porsant_Darsad.Value_NotNull
                Me.Porsant_Price.Value = xCls_Object.Porsant_Price.Value_NotNull
                ' The follow-up box is ticked only when a date is stored, but the date control is
                ' assigned either way.
                If xCls_Object.Date_F_Peygiri.Value_NotNull <> Nothing Then
                    Me.CHB_Peygiri.Checked = True

                End If
                Me.Z_Date_Peygiri.Value = xCls_Object.Date_F_Peygiri.Value_NotNull

                Me.IS_Mal.Checked = xCls_Object.IS_Mal.Value
                Me.Price_Kol.Value = xCls_Object.Price_Kol.Value
                Me.Takhfif_K_Khadamat.Value = xCls_Object.Takhfif_K_Khadamat.Value
                Me.Price_Bon.Value = xCls_Object.Price_Bon.Value
                Me.Price_Mal.Value = xCls_Object.Price_Mal.Value

                ' The Dore selector is filled from the stored code and then locked, so a saved
                ' record keeps its period.
                Me.Z_Dore1.L_Data(E_Public.Null_Load(xCls_Object.Code_F_Dore.Value))
                Me.Z_Dore1.Enabled = False
                cmd_Daryaft.Enabled = True
                ' Lists the receipts already linked to this record.
                RENMENO_Tasvie(Me.MSH_Naghd, Me.TableCode)
            Catch ex As Exception
                E_Error.Error_Box(ex, Me, True, "L_Data_" & Me.Text)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both the header statement and the detail merge succeed. Each failure
    ''' returns False and leaves TableCode unchanged.
    ''' </summary>
    Private Function S_Data() As Boolean
        ' The statement text is built from TableCode before the code is refreshed, so a TableCode
        ' of 0 and one above 0 may give different statements.
        Dim xSQL As String = xCls_Object.Data_Save_SQL(TableCode, Nothing)

        If TableCode = 0 Then
            ' For a new record, the code is read again at save time, replacing the value shown at
            ' load with the current maximum.
            Code_K_Khadamat.Text = MDL_MVC.E_Data_Max(Me, xCls_Object)
        End If

        Dim StrParam As New Databank.RALVELIN_ParametrCollection
        ' @STID carries TableCode, which is 0 for a new record.
        StrParam.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        xCls_Object.Code_K_Khadamat.Set_Param(StrParam, Me.Code_K_Khadamat.Value, False)
        xCls_Object.Date_K_Khadamat.Set_Param(StrParam, Me.Date_K_Khadamat.Value, False)
        xCls_Object.SN_K_Khadamat.Set_Param(StrParam, Me.SN_K_Khadamat.Value, False)
        xCls_Object.Matn_K_Khadamat.Set_Param(StrParam, Me.Matn_K_Khadamat.Value, False)
        xCls_Object.Name_K_Khadamat.Set_Param(StrParam, Me.Name_K_Khadamat.Value, False)
        xCls_Object.Tavasot.Set_Param(StrParam, Me.Tavasot.Value, False)
        xCls_Object.Tel_K_Khadamat.Set_Param(StrParam, Me.Tel_K_Khadamat.Value, False)
        xCls_Object.Code_Contacts.Set_Param(StrParam, Me.Code_Contacts.Value, False)
        xCls_Object.Code_SL_Tasvie.Set_Param(StrParam, Me.Code_SL_Tasvie.Value, False)


        ' BGM is always sent as 1, and Status as 1 further down, regardless of the form's state.
        xCls_Object.BGM.Set_Param(StrParam, 1, False)

        ' CheckState is passed instead of Checked, so the parameter receives 0, 1 or 2 rather than
        ' a Boolean.
        xCls_Object.IS_Mal.Set_Param(StrParam, Me.IS_Mal.CheckState, False)
        xCls_Object.Price_Kol.Set_Param(StrParam, Me.Price_Kol.Value, False)
        xCls_Object.Takhfif_K_Khadamat.Set_Param(StrParam, Me.Takhfif_K_Khadamat.Value, False)
        xCls_Object.Price_Bon.Set_Param(StrParam, Me.Price_Bon.Value, False)
        xCls_Object.Price_Mal.Set_Param(StrParam, Me.Price_Mal.Value, False)
        ' Optional links and amounts are passed with True as the last argument, while required
        ' fields pass False.
        xCls_Object.Code_F_Dore.Set_Param(StrParam, Me.Z_Dore1.Value, True)

        xCls_Object.Code_Contacts_Moaref.Set_Param(StrParam, Me.Code_Contacts_Moaref.Value, True)
        xCls_Object.Code_K_Nobat.Set_Param(StrParam, Me.Code_K_Nobat.Value, True)
        xCls_Object.Code_Campaign.Set_Param(StrParam, Me.Code_Campaign.Value, True)

        xCls_Object.Porsant_Darsad.Set_Param(StrParam, Me.Porsant_Darsad.Value, True)
        xCls_Object.Porsant_Price.Set_Param(StrParam, Me.Porsant_Price.Value, True)
        If Me.CHB_Peygiri.Checked Then
            xCls_Object.Date_F_Peygiri.Set_Param(StrParam, Me.Z_Date_Peygiri.Value, False)
        Else
            xCls_Object.Date_F_Peygiri.Set_Param(StrParam, Nothing, True)
        End If

        xCls_Object.Status.Set_Param(StrParam, 1, False)

        ' Adds the selected user as @Code_User to the same parameter collection.
        Me.Z_User_Combo1.S_Data(StrParam, "@Code_User", False)

        '================================ save Dtl
        If E_Data.ExecuteNonquery(Me, xSQL, CommandType.Text, StrParam.Params, True, 0) Then

            ' The merge reuses StrParam, so it runs with the same code and user parameters as the
            ' header it belongs to.
            xSQL = xCls_DTL.Merg_SQL(TMP_DTL)
            If E_Data.ExecuteNonquery(Me, xSQL, CommandType.Text, StrParam.Params, True, 0) Then
                ' The SMS is sent only after both statements succeed, using the phone text
                ' currently shown.
                Mdls_SMS.MDL_SMS_Send_Save(Me, Me.TableCode, xCls_Object.Z_Type, Me.Code_K_Khadamat.Value, Me.Tel_K_Khadamat.Text, True, False)
                ' From here on the form holds the saved invoice, so a receipt links to its code.
                Me.TableCode = Me.Code_K_Khadamat.Value
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Menu items call the button handlers with the button as sender, so each button's visibility
    ''' check also governs its menu item.
    ''' </summary>
    Private Sub TMI_New_Click(sender As Object, e As EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click
        Select Case sender.name
            Case Me.TMI_New.Name
                Me.CmdSNew_Click(Me.CmdSNew, e)
            Case Me.TMI_Edit.Name
                Me.CmdSEdit_Click(Me.CmdSEdit, e)
            Case Me.TMI_Delet.Name
                Me.CmdSDelete_Click(Me.cmdSDelete, e)
        End Select
    End Sub
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        ' A hidden button blocks this path whether it comes from a click or a menu item.
        If sender.visible = False Then Exit Sub
        ' A line key of 0 opens the child form for a new line. It receives the temp table name,
        ' TableCode, record date, period and contact. This handler does not reload the grid after
        ' the dialog closes.
        Dim Frm_Child As New frm_K_Khadamat_DTL(Me, Me.xCls_Contacts, 0, Me.TMP_DTL, Me.TableCode, Me.Date_K_Khadamat.Text, Me.Z_Dore1.Code_F_Dore, Code_Contacts.Value)
        Frm_Child.ShowDialog(Me)
    End Sub
    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If sender.visible = False Then Exit Sub

        If Me.MSH_Dtl.RowCount < 1 Then Exit Sub


        ' Column 0 holds the line key that RENMENO hides, and rows with a key of 0 or less are
        ' skipped.
        If MSH_Dtl.CurrentValue(0) > 0 Then
            Dim Frm_Child As New frm_K_Khadamat_DTL(Me, Me.xCls_Contacts, Me.MSH_Dtl.CurrentValue(0), Me.TMP_DTL, Me.TableCode, Me.Date_K_Khadamat.Text, Me.Z_Dore1.Code_F_Dore, Code_Contacts.Value)
            Frm_Child.ShowDialog(Me)
        End If

    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSDelete.Click
        If sender.visible = False Then Exit Sub
        If Me.MSH_Dtl.RowCount < 1 Then Exit Sub
        If MSH_Dtl.CurrentValue(0) > 0 Then
            ' Deletes the line by key from the temp table, not the real one, and reloads the grid
            ' only when MsgBox_Delete returns True.
            If E_Data.MsgBox_Delete(Me, Me.TMP_DTL, xCls_DTL.Code_K_Khadamat_DTL.DB_Name, Val(Me.MSH_Dtl.CurrentDataRow.Item(0)), "", "", True, False) Then RENMENO()
        End If

    End Sub
    ''' <summary>
    ''' Reloads the lines from the temp table, shows Num_Kala as the only editable column, sums the
    ''' line prices into Price_Kala and recomputes the totals. It returns False only when the query
    ''' fails, leaving the grid untouched.
    ''' </summary>
    Public Function RENMENO() As Boolean
        Dim dt As New DataTable
        Dim StrParam As New Databank.RALVELIN_ParametrCollection
        ' Filters by TableCode, which is 0 for a new record.
        Me.xCls_DTL.Code_K_Khadamat.Set_Param(StrParam, Me.TableCode, False)

        ' RENMENO_SQL names the real detail table. The leading space in both patterns limits the swap
        ' to where the name follows a space, so names that merely contain it after another
        ' character stay unchanged.
        Dim xSQL As String = xCls_DTL.RENMENO_SQL(Nothing, False, Nothing, Nothing).Replace(" " & xCls_DTL.Z_Name_Table, " " & Me.TMP_DTL)
        If Not E_Data.Open_Data(Me, dt, xSQL, StrParam.Params, True) Then Return False
        MSH_Dtl.Initialize_DB(dt, True, "", "", "")

        Call MDL_MVC.E_RENMENO_BED(Me.xCls_DTL, MSH_Dtl)
        ' The hidden first column still holds the line key that the edit and delete handlers read.
        MSH_Dtl.Columns(0).Visible = False
        ' Shows a summed footer under the quantity column.
        MSH_Dtl.Format_Number(Me.xCls_DTL.Num_Kala.Caption, "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, Nothing)
        MSH_Dtl.Grid.ColumnAutoSizeMode = Janus.Windows.GridEX.ColumnAutoSizeMode.AllCells
        MSH_Dtl.Grid.ColumnAutoResize = True
        MSH_Dtl.Grid.AutoSizeColumns()
        ' Only the quantity column is writable, and its custom editor is txtNUM, wired through
        ' InitCustomEdit and EndCustomEdit.
        MSH_Dtl.ReadOnly(Me.xCls_DTL.Num_Kala.Caption) = False
        MSH_Dtl.Grid.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        MSH_Dtl.Columns(Me.xCls_DTL.Num_Kala.Caption).EditType = GridEX.EditType.CustomEdit
        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.MoveToNextCell
        MSH_Dtl.Grid.RecordNavigator = True

        MSH_Dtl.Grid.FocusCellFormatStyle.BackColor = Color.LightGray
        MSH_Dtl.Grid.SelectedFormatStyle.BackColor = Color.White
        MSH_Dtl.Grid.SelectedFormatStyle.ForeColor = Color.Black
        MSH_Dtl.Grid.ColumnSetNavigation = Janus.Windows.GridEX.ColumnSetNavigation.Next

        Dim x As Janus.Windows.GridEX.GridEXColumn
        x = Me.MSH_Dtl.Columns(Me.xCls_DTL.Price_Kol.Caption)

        ' Price_Kala becomes the sum of the line price column, so lines of 1000 and 2500 give
        ' 3500.
        Me.Price_Kala.Value = Me.MSH_Dtl.Grid.GetTotal(x, Janus.Windows.GridEX.AggregateFunction.Sum)
        ' An amount whose Tag is not -1 has never been through Price_Kala_Z_Change and is cleared.
        ' After the first recalculation the Tag is -1 and the amount is kept.
        If Me.Takhfif_K_Khadamat.Tag <> -1 Then Me.Takhfif_K_Khadamat.Clear()
        If Me.Price_Bon.Tag <> -1 Then Me.Price_Bon.Clear()
        If Me.Porsant_Price.Tag <> -1 Then Me.Porsant_Price.Clear()
        ' The total is always cleared and then rebuilt by the recalculation on the next line.
        Me.Price_Kol.Clear()
        Price_Kala_Z_Change(Price_Kala, Nothing)
        Return True
    End Function

    Private Sub MSH_Dtl_DoubleClick(sender As Object, e As EventArgs) Handles MSH_Dtl.DoubleClick
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub

    ''' <summary>
    ''' Hands the txtNUM value back to the grid and turns off Enter handling, which InitCustomEdit
    ''' had set to NewRow.
    ''' </summary>
    Private Sub MSH_EndCustomEdit(sender As Object, e As GridEX.EndCustomEditEventArgs) Handles MSH_Dtl.EndCustomEdit
        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        e.Value = txtNUM.Value
    End Sub

    Private Sub MSH_InitCustomEdit(sender As Object, e As GridEX.InitCustomEditEventArgs) Handles MSH_Dtl.InitCustomEdit
        ' An empty cell leaves txtNUM holding its previous value.
        If E_Public.Null_Load(e.Value) <> Nothing Then txtNUM.Value = Val(e.Value)

        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NewRow
        e.EditControl = txtNUM
    End Sub

    ''' <summary>
    ''' Hides the Mal amount when unchecked and recomputes, so the total drops the Mal share.
    ''' </summary>
    Private Sub IS_Mal_CheckedChanged(sender As Object, e As EventArgs) Handles IS_Mal.CheckedChanged
        Price_Mal.Visible = sender.checked
        Price_Kala_Z_Change(Price_Kala, e)
    End Sub

    ''' <summary>
    ''' Computes the total as Price_Kala minus discount and voucher plus Mal. For example, 10000
    ''' with a Darsad_Mal of 9 gives a Mal of 900, and a discount of 500 with a voucher of 200 gives
    ''' 10000 - 700 + 900 = 10200. In percent commission mode, a rate of 5 on that total gives 510.
    ''' </summary>
    Private Sub Price_Kala_Z_Change(ByVal Sender As Object, ByVal e As EventArgs) Handles Price_Kala.Z_Change, Porsant_Price.Z_Change, Takhfif_K_Khadamat.Z_Change, Price_Bon.Z_Change, Porsant_Darsad.TextChanged
        Dim PMjmoe As Double = 0
        ' Pmale stays 0 when IS_Mal is unchecked or the setting is 0 or less.
        Dim Pmale As Double
        Me.Price_Mal.Value = 0

        If Me.IS_Mal.Checked Then
            If MDL_MVC.F_Setting.Darsad_Mal > 0 Then
                Pmale = ((Me.Price_Kala.Value) * MDL_MVC.F_Setting.Darsad_Mal) / 100
            End If
        End If
        Me.Price_Mal.Value = Pmale
        PMjmoe = Me.Price_Kala.Value - (Me.Takhfif_K_Khadamat.Value + Me.Price_Bon.Value) + Me.Price_Mal.Value

        Me.Price_Kol.Value = PMjmoe
        ' The Tag keeps a copy of the computed total.
        Me.Price_Kol.Tag = PMjmoe

        Me.Price_Kala.Tag = 1
        ' A Tag of -1 tells RENMENO to keep the discount, voucher and commission amount when lines
        ' are reloaded, so they survive quantity edits once set.
        Me.Takhfif_K_Khadamat.Tag = -1
        Me.Price_Bon.Tag = -1
        Me.Porsant_Price.Tag = -1
        ' Only percent mode (index 1) derives the commission amount. In index 2 the amount is
        ' entered by hand, and in index 0 it is left as it is.
        If Me.CB_Porsant.SelectedIndex = 1 Then
            Me.Porsant_Price.Value = Me.Price_Kol.Value * Me.Porsant_Darsad.Value / 100

        End If
        ' The Tags are set above, before this check, so a Price_Kala sender turns blue and a
        ' discount, voucher or commission sender turns red.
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
        If Not Code_Contacts.Check_Validate Then Exit Sub
        Mdls_Amval.Contact_Profile(Me, Me.Code_Contacts.Value, False)
    End Sub
    ''' <summary>
    ''' The referrer profile opens only while the referrer field is enabled and valid.
    ''' </summary>
    Private Sub cmdProfile_Moaref_Click(sender As Object, e As EventArgs) Handles cmdProfile_Moaref.Click
        If Me.Code_Contacts_Moaref.Enabled = False Then Exit Sub
        If Not Code_Contacts_Moaref.Check_Validate Then Exit Sub
        Mdls_Amval.Contact_Profile(Me, Me.Code_Contacts_Moaref.Value, False)
    End Sub
    ''' <summary>
    ''' Hovering grows the button by one pixel on each side, and MouseLeave undoes exactly this, so
    ''' the two handlers must stay paired.
    ''' </summary>
    Private Sub cmdProfile_MouseEnter(sender As Object, e As EventArgs) Handles cmdProfile_Moaref.MouseEnter, cmdProfile.MouseEnter
        sender.Left = sender.Left - 1
        sender.Top = sender.Top - 1
        sender.Width = sender.Width + 2
        sender.Height = sender.Height + 2
    End Sub
    Private Sub cmdProfile_MouseLeave(sender As Object, e As EventArgs) Handles cmdProfile_Moaref.MouseLeave, cmdProfile.MouseLeave
        sender.Left = sender.Left + 1
        sender.Top = sender.Top + 1
        sender.Width = sender.Width - 2
        sender.Height = sender.Height - 2
    End Sub

    ''' <summary>
    ''' After the contact is entered, focus jumps to the add-line button.
    ''' </summary>
    Private Sub Code_Contacts_Z_KeyLost(sender As Object, e As KeyPressEventArgs) Handles Code_Contacts.Z_KeyLost
        Me.CmdSNew.Focus()
    End Sub

    ''' <summary>
    ''' A code of 0 is ignored. Otherwise the contact's stars, balance, credit and points are shown.
    ''' For an existing record the handler stops there, so stored name and phone values are not
    ''' overwritten. A new record also takes its name, Tavasot, mobile and referrer from the
    ''' contact.
    ''' </summary>
    Private Sub Code_Contacts_Z_Change(sender As Object) Handles Code_Contacts.Z_Change
        If Code_Contacts.Value = 0 Then Exit Sub

        If Not MDL_MVC.E_Data_Select(Me, xCls_Contacts, Code_Contacts.Value, Nothing, False, Nothing) Then

        Else

            Me.Z_Star1.Stars = xCls_Contacts.Stars.Value_NotNull
            Me.Price_Mande.Value = xCls_Contacts.Price_Bedehi.Value_NotNull

            Me.Price_Etebar.Value = xCls_Contacts.Price_Etebar.Value_NotNull

            Me.Mande_Emtiaz.Value = xCls_Contacts.Emtiaz_Mande.Value_NotNull
            If TableCode > 0 Then Exit Sub

            ' When no company name is set, the person's name and family name are used instead.
            ' Tavasot always uses the person's name.
            If xCls_Contacts.Name_Company.Value_NotNull = Nothing Then

                Me.Name_K_Khadamat.Value = xCls_Contacts.Name_Contacts.Value + " " + xCls_Contacts.Fame_Contacts.Value_NotNull

            Else
                Me.Name_K_Khadamat.Value = xCls_Contacts.Name_Company.Value
            End If
            Me.Tavasot.Value = xCls_Contacts.Name_Contacts.Value + " " + xCls_Contacts.Fame_Contacts.Value_NotNull
            Me.Tel_K_Khadamat.Value = xCls_Contacts.Mobile.Value_NotNull


            ' A referrer on the contact ticks the referrer box, fills the code and shows it in the
            ' alarm label. Without one, the box is cleared and the label hidden.
            If xCls_Contacts.Code_Contacts_Moaref.Value_NotNull > 0 Then
                lbl_Moaref_Alarm.Visible = True
                Me.CHB_Moaref.Checked = True
                Me.Code_Contacts_Moaref.Value = xCls_Contacts.Code_Contacts_Moaref.Value
                Me.lbl_Moaref_Alarm.Text = "معرف: " & Me.Code_Contacts_Moaref.Text
            Else
                lbl_Moaref_Alarm.Visible = False
                Me.CHB_Moaref.Checked = False
                Me.Code_Contacts_Moaref.Clear()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Index 0 disables both commission fields, index 1 allows only the percentage, and index 2
    ''' allows only the amount.
    ''' </summary>
    Private Sub CB_Porsant_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Porsant.SelectedIndexChanged
        Select Case Me.CB_Porsant.SelectedIndex
            Case 0
                Me.Porsant_Darsad.Enabled = False
                Me.Porsant_Price.Enabled = False
            Case 1
                Me.Porsant_Darsad.Enabled = True
                Me.Porsant_Price.Enabled = False
            Case 2
                Me.Porsant_Darsad.Enabled = False
                Me.Porsant_Price.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Leaving txtNUM by key resets Enter handling, as EndCustomEdit does.
    ''' </summary>
    Private Sub txtNUM_Z_KeyLost(sender As Object, e As KeyPressEventArgs) Handles txtNUM.Z_KeyLost
        MSH_Dtl.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
    End Sub

    ''' <summary>
    ''' A committed quantity is written to the temp table first. RENMENO then reloads it so the totals
    ''' include the change.
    ''' </summary>
    Private Sub MSH_Dtl_RecordUpdated(sender As Object, e As EventArgs) Handles MSH_Dtl.RecordUpdated
        Dim StrParam As New Databank.RALVELIN_ParametrCollection
        Dim xSQL As String
        ' The line key and the new quantity are read by column caption from the current row and
        ' passed to SQL_Update_NUM.
        Me.xCls_DTL.Code_K_Khadamat_DTL.Set_Param(StrParam, Me.MSH_Dtl.CurrentValue(Me.xCls_DTL.Code_K_Khadamat_DTL.Caption), False)
        Me.xCls_DTL.Num_Kala.Set_Param(StrParam, Me.MSH_Dtl.CurrentValue(Me.xCls_DTL.Num_Kala.Caption), False)
        xSQL = xCls_DTL.SQL_Update_NUM(TMP_DTL)
        If Not E_Data.ExecuteNonquery(Me, xSQL, CommandType.Text, StrParam.Params, True, 0) Then

        Else
            RENMENO()
        End If
    End Sub

    ''' <summary>
    ''' Fills the given grid with receipts of type F_Naghd linked to the given Khadamat code. The
    ''' body is compiled only when NAMES_HIDDEN is defined.
    ''' </summary>
    Private Sub RENMENO_Tasvie(ByVal MSH_ As RALVELIN.Tools.RALVELINDataGridView, ByVal Code_K_Khadamat As Long)
#If NAMES_HIDDEN Then
        Dim dt As New DataTable
        Dim xCls_F_Naghd As New Cls_F_Naghd
        Dim StrParam As New Databank.RALVELIN_ParametrCollection
        xCls_F_Naghd.Code_K_Khadamat.Set_Param(StrParam, Code_K_Khadamat, False)
        ' @STType restricts the rows to the F_Naghd table type.
        StrParam.Add("@STType", SqlDbType.TinyInt, Table_Type.F_Naghd, False, 0)
        ' The AND condition is appended to RENMENO_SQL's text, so that text has to end where a further
        ' condition can follow.
        Dim xSQL As String = xCls_F_Naghd.RENMENO_SQL(Nothing, False, Nothing, Nothing) & xCls_F_Naghd.Code_K_Khadamat.DB_Name_Param("AND", " = ")

        If Not E_Data.Open_Data(Me, dt, xSQL, StrParam.Params, True) Then Exit Sub
        MSH_.Initialize_DB(dt, True, "", "", "")
        Call MDL_MVC.E_RENMENO_BED(xCls_F_Naghd, MSH_)
#End If
    End Sub
End Class
