Partial Public Class frm_K_Faktor
    ''' <summary>
    ''' Record code of the invoice in AT_Faktor (Code_F). 0 means a new invoice; a positive value
    ''' loads that record and is the key for its update and its detail rows.
    ''' </summary>
    Dim TableCode As Int64
    ''' <summary>
    ''' Name of the per-form working table that holds the invoice lines while editing. RENMENO
    ''' creates it on its first call. Closing or exiting issues Del_Filde on it and clears the name.
    ''' </summary>
    Private Name_TMP_Data As String
    ''' <summary>
    ''' Result handed back to the caller on close. Load sets it to No, and only a successful S_Data
    ''' sets it to Yes.
    ''' </summary>
    Private Back_RENMENO As DialogResult
    ''' <summary>
    ''' Set by Check_Faktor in L_Data. When False, the line-editing controls are hidden and S_Data
    ''' rewrites only the header, leaving AT_Faktor_DTL and AT_Amval untouched.
    ''' </summary>
    Private A_Is_Editble As Boolean = True
    ''' <summary>
    ''' Rates loaded from AT_Dore for the selected Dore. Price_Kala_Z_Change and S_Data apply them
    ''' to the goods amount as percentages.
    ''' </summary>
    Private Darsad_Mal As Double
    Private Darsad_Avarez As Double
    Dim BGN_User As RALVELIN.Public.User.ZS_User_Levle
    ''' <summary>
    ''' True while a print is in progress. cmdPrint_Click sets it before calling CmdSave_Click,
    ''' which then saves without closing the form. Any failed check resets it so the print is
    ''' skipped.
    ''' </summary>
    Dim xSave_Print As Boolean

#Region "Form_Event"
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The working table is dropped only if RENMENO has created one. CmdExit_Click clears the
        ' name first, so the close it triggers does not issue a second drop.
        If Name_TMP_Data <> Nothing Then RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
        Name_TMP_Data = Nothing
        Me.DialogResult = Back_RENMENO
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
        Name_TMP_Data = Nothing
        Me.DialogResult = Back_RENMENO
    End Sub
    Public Sub New(Optional ByVal TableCode As Int64 = 0)
        Me.TableCode = TableCode
        ' This call is required by the designer.
        InitializeComponent()
        '-----------------------------------------------------------------------------------------------------
        RALVELIN_Data.FillComboBox(Me, Z_C_Dore, "Select Code_Dore,Code_Dore from AT_Dore", False, -1)
        ' When the period list is filled, the last entry is selected. Setting SelectedIndex raises
        ' Z_C_Dore_SelectedIndexChanged, which loads the rates. An empty list leaves the combo
        ' disabled and the rates at 0.
        If Z_C_Dore.Items.Count > 0 Then
            Z_C_Dore.Enabled = True
            If Z_C_Dore.SelectedIndex = -1 Then
                Z_C_Dore.SelectedIndex = Z_C_Dore.Items.Count - 1
            End If
        Else
            Z_C_Dore.Enabled = False
        End If
        '-----------------------------------------------------------------------------------------------------
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starts as No, so closing without a successful save reports No to the caller.
        Back_RENMENO = DialogResult.No
        Z_Date1.Text = MeDate
        '-----------------------------------------------
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        ' Index 0 stands for the current user's own level. S_Data stores Level_User +
        ' SelectedIndex as Level_U.
        cmbUser.SelectedIndex = 0
        '-----------------------------------------------
        If TableCode > 0 Then
            RENMENO()
            L_Data()
        Else
            RENMENO()
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Faktor", "Code_F", 1)
        End If
        '-----------------------------------------------
    End Sub
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub
    Private Sub DGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGW.KeyPress
        ' Enter opens the current line for editing, or starts a new line when the grid is empty.
        If e.KeyChar <> Chr(13) Then Exit Sub
        If DGW.RowCount > 0 Then
            CmdSEdit_Click(CmdSEdit, Nothing)
        Else
            CmdSNew_Click(CmdSNew, Nothing)
        End If
    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        ' Buttons hidden by the permission checks in L_Data refuse to act. This also blocks the
        ' context-menu items, because TMI_New_Click passes the button itself as sender.
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Delete = False Then Exit Sub
        ' The last grid cell is ID_FF, and cell 2 is the goods name shown in the prompt. The row
        ' is removed only from the working table; AT_Faktor_DTL changes only when S_Data runs.
        If RALVELIN_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_FF", DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, "", _
            " آيا مايل به حذف " & vbCrLf & "'" & DGW.CurrentRow.Cells(2).Value & "'" & vbCrLf & " هستيد؟", True, False) = False Then Exit Sub
        '-----------------------------------------------------------------------------------------------------
        RALVELIN_Public.User_Log(3, DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, Me.Text)
        '-----------------------------------------------------------------------------------------------------
        RENMENO()
    End Sub
    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Edit = False Then Exit Sub
        ' The detail form receives this form, the ID_FF of the current row, the working table name
        ' and the invoice code, so it edits the same working table.
        Dim DClass As New frm_K_Faktor_Dtl(Me, DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, Name_TMP_Data, TableCode)
        DClass.ShowDialog(Me)
    End Sub
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If sender.visible = False Then Exit Sub
        If RALVELIN_User.Mdl_User_New = False Then Exit Sub
        '---------------
        CmdSNew.Focus()
        Dim DClass As New frm_K_Faktor_Dtl(Me, 0, Name_TMP_Data, TableCode)
        DClass.ShowDialog(Me)
        '---------------
    End Sub
    Private Sub cmdNew_GR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew_GR.Click
        If sender.visible = False Then Exit Sub
        If RALVELIN_User.Mdl_User_New = False Then Exit Sub
        '---------------
        CmdSNew.Focus()
        Dim DClass As New frm_K_Faktor_Dtl_G(Name_TMP_Data, TableCode)
        ' The grid and totals are rebuilt only when the group form reports Yes.
        If DClass.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then RENMENO()
        '---------------
    End Sub
    ''' <summary>
    ''' Each failed check clears xSave_Print so a pending print stops. On success the form closes
    ''' with Yes, unless a print is running; in that case cmdPrint_Click closes it after printing.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If sender.Visible = False Then
            xSave_Print = False
            Exit Sub
        End If
        ' An invoice with no lines cannot be saved.
        If DGW.RowCount = 0 Then
            xSave_Print = False
            Exit Sub
        End If
        If txtCode.Check_Validate(Nothing) = False Then
            xSave_Print = False
            Exit Sub
        End If
        If Z_S_Hesab.Check_Validate = False Then
            xSave_Print = False
            Exit Sub
        End If
        If Z_Anbar.Check_Validate = False Then
            xSave_Print = False
            Exit Sub
        End If
        If S_Data() = True Then
            If xSave_Print = False Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            End If
        Else
            xSave_Print = False
        End If
    End Sub
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' The flag is raised before saving so CmdSave_Click leaves the form open. The print then
        ' uses the Code_F just written, taken from txtCode.
        xSave_Print = True
        If sender.Visible = False Then Exit Sub
        Call CmdSave_Click(sender, e)
        If xSave_Print = False Then Exit Sub
        Dim xCode As Int64 = Val(txtCode.Text)
        MDL_Print_Faktor(Me, xCode)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click
        ' Menu items are matched by control name and routed to the matching button handler, with
        ' the button passed as sender.
        Select Case sender.name
            Case TMI_New.Name
                Call CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name
                Call CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name
                Call CmdSDelete_Click(CmdSDelete, e)
        End Select
    End Sub
    ''' <summary>
    ''' Recomputes the payable amount. Example: goods 1000, discount 100, Darsad_Mal 9,
    ''' Darsad_Avarez 3, box checked. Avarez_Mal = 1000 × 12 / 100 = 120, so Mandeh = 1000 − 100 +
    ''' 120 = 1020. When the box is unchecked or Darsad_Mal is 0, Avarez_Mal keeps its default 0 and
    ''' Mandeh = 900.
    ''' </summary>
    Private Sub Price_Kala_Z_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Price_Kala.Z_Change, Price_Takhfif.Z_Change
        Dim Mandeh As Double = 0
        Dim Kala, Takhfif, Avarez_Mal As Double
        Kala = Price_Kala.z_Price
        Takhfif = Price_Takhfif.z_Price
        Price_Mal.z_Price = 0
        Dim Darsad As Double = Darsad_Mal + Darsad_Avarez
        If CHB_Mal.Checked = True Then
            If Darsad_Mal > 0 Then
                Avarez_Mal = (Price_Kala.z_Price * (Darsad) / 100)
            End If
        End If
        ' The preview applies the combined rate in one step. S_Data instead rounds the two parts
        ' separately, so the stored sum can differ by rounding.
        Price_Mal.z_Price = Avarez_Mal
        Mandeh = Kala - Takhfif + Price_Mal.z_Price
        Price_Mandeh.z_Price = Mandeh
        Me.Price_Mandeh.Tag = Mandeh
        ' These tags choose the text colour below: blue for the goods amount, red for the
        ' discount. The -1 on Price_Takhfif also stops RENMENO from clearing the discount once a
        ' recalculation has run.
        Me.Price_Kala.Tag = 1
        Me.Price_Takhfif.Tag = -1
        '---------------------------------------------------------------------------
        Select Case Val(Sender.tag)
            Case 0
                Sender.ForeColor = Color.Black
            Case Is > 0
                Sender.ForeColor = Color.Blue
            Case Is < 0
                Sender.ForeColor = Color.Red
        End Select
        '---------------------------------------------------------------------------
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Mal.CheckedChanged
        ' Shows the tax field only while the box is checked, then recomputes the totals.
        Price_Mal.Visible = sender.Checked
        Call Price_Kala_Z_Change(Price_Kala, e)
    End Sub
    Private Sub Z_C_Dore_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Z_C_Dore.SelectedIndexChanged
        ' The first selected column becomes Darsad_Mal, and Darsad_Avarez is passed to the call
        ' for the second column. The checkbox can be used only when Darsad_Mal is positive.
        Darsad_Mal = RALVELIN_Data.Find_Dual_Data(Me, "Select Darsad_Mal,Darsad_Avarez From AT_Dore Where Code_Dore =" & Z_C_Dore.Text, Darsad_Avarez)
        If Darsad_Mal > 0 Then
            CHB_Mal.Enabled = True
        Else
            CHB_Mal.Enabled = False
        End If
        ' Recalculates with the discount control as sender, so its red colour is reapplied.
        Call Price_Kala_Z_Change(Price_Takhfif, e)
    End Sub
#End Region
#Region "FILD_DATA"
    ''' <summary>
    ''' Rebuilds the line grid and goods total from the working table. The working table is created
    ''' and, when editing, filled from AT_Faktor_DTL only on the first call. Later calls just
    ''' requery it after lines are added, edited or deleted.
    ''' </summary>
    Sub RENMENO()
        Dim SqlStr As String = ""
        Dim DR As Int64 = 0
        If Name_TMP_Data = Nothing Then
            Name_TMP_Data = RALVELIN_Public.Get_TMP_Name(Me.Name, True)
            SqlStr = "CREATE TABLE  " & Name_TMP_Data & " (ID_FF int IDENTITY(1,1) NOT NULL,[Code_Amval] [int] NOT NULL,[Price] [bigint] NOT NULL,[Takhfif] [money] NOT NULL) ON [PRIMARY]"
            If RALVELIN_Data.Sql_Command(Me, SqlStr, True, "", Nothing) = False Then Exit Sub
            ' distinct drops identical copies of a stored line when they are copied into the
            ' working table.
            If TableCode > 0 Then
                '-----------------------------------------------------------
                If RALVELIN_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Code_Amval ,Price ,Takhfif) Select distinct Code_Amval ,Price ,Takhfif From AT_Faktor_DTL Where Code_F =" & Val(TableCode), True, "", Nothing) = False Then Exit Sub
            End If
        End If
        ' Remembers the selected row so the selection can be restored after the grid is reloaded.
        If DGW.RowCount > 0 Then DR = DGW.CurrentRow.Index
        ' Column 0 is a placeholder renumbered below. Column 8 (Jame) is price minus line
        ' discount. Column 9 (ID_FF) comes last because edit and delete read the last cell. Inner
        ' joins leave out working rows with no matching AT_Amval or AT_Kala record.
        SqlStr = "Select 0 as 'radif' ,FK.Code_Amval,Name_Kala,Name_Amval,Pelak," & _
                    "dbo.Get_Child(K.Code_AT_Vahed),FK.Price,cast(Takhfif as Bigint) ,FK.Price-Takhfif as Jame,FK.ID_FF " & _
                    "from " & Name_TMP_Data & " AS FK inner Join AT_Amval A On A.Code_Amval = FK.Code_Amval " & _
                    "inner Join AT_Kala K On A.Code_Kala  = K.Code_Kala Order By ID_FF"
        If RALVELIN_Data.RENMENO(Me, DGW, SqlStr, 6, 8) = False Then Exit Sub
        '--------------------------------------------------------------------------------------------------------------
        With DGW
            ' The visible columns share 90% of the grid width, and column 9 stays hidden.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.05
            .Columns(2).Width = .Width * 0.15
            .Columns(3).Width = .Width * 0.15
            .Columns(4).Width = .Width * 0.1
            .Columns(5).Width = .Width * 0.1
            .Columns(6).Width = .Width * 0.1
            .Columns(7).Width = .Width * 0.1
            .Columns(8).Width = .Width * 0.1
            .Columns(9).Visible = False

            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد اموال"
            .Columns(2).HeaderText = "نام کالا"
            .Columns(3).HeaderText = "نام اموال"
            .Columns(4).HeaderText = "پلاک"
            .Columns(5).HeaderText = "واحد شمارش"
            .Columns(6).HeaderText = "مبلغ"
            .Columns(7).HeaderText = "تخفیف"
            .Columns(8).HeaderText = "جمع"
            .Columns(9).HeaderText = "ID_FF"
        End With
        '-------------------------------------------------------------------------------------------------------
        DGW.Focus()
        Call Price_Kala.Clear()
        ' Once Price_Kala_Z_Change has run, the discount's Tag is -1. From then on the discount
        ' entered or loaded by L_Data is kept.
        If Price_Takhfif.Tag <> -1 Then Call Price_Takhfif.Clear()
        '-------------------------------------------------------------------------------------------------------
        Call Price_Mandeh.Clear()
        Dim xPrice As Double
        If DGW.Rows.Count > 0 Then
            DGW.Rows(0).Selected = True
            For I As Int32 = 0 To DGW.RowCount - 1
                DGW.Rows(I).Cells(0).Value = I + 1
                xPrice += Val(DGW.Rows(I).Cells(8).Value)
            Next
        End If
        Price_Kala.z_Price = xPrice
        Call Price_Kala_Z_Change(Price_Kala, Nothing)
        ' Row 0 is already selected. The saved index is reapplied only if it was past row 0 and
        ' still exists.
        If DGW.RowCount > DR And DR > 0 Then DGW.Rows(DR).Selected = True
    End Sub
    ''' <summary>
    ''' Fills the header controls from the stored invoice and applies the permission and editability
    ''' rules. Any runtime error jumps to Err_Section and is shown through Error_Box. If no record
    ''' matches, the defaults from load stay.
    ''' </summary>
    Sub L_Data()
        On Error GoTo Err_Section
        Dim DS As New DataSet, DT As DataTable
        If RALVELIN_Data.Open_Data(Me, DS, "Select * from AT_Faktor Where Code_F =" & TableCode, , "DB") = False Then Exit Sub
        DT = DS.Tables("DB")
        If DT.Rows.Count = 0 Then Exit Sub
        '------------------------------------------------------------------
        txtCode.Text = DT.Rows(0).Item("Code_F").ToString
        Z_Date1.Text = DT.Rows(0).Item("Date_F").ToString
        txtSharh.Text = DT.Rows(0).Item("Sharh_F").ToString
        txtSN.Text = DT.Rows(0).Item("SN_F").ToString
        Z_S_Hesab.ID = DT.Rows(0).Item("Code_Forosh").ToString
        Z_Anbar.ID = DT.Rows(0).Item("Code_Anbar")
        Price_Takhfif.z_Price = Val(DT.Rows(0).Item("Takhfif_F"))
        txtGhabz.Text = DT.Rows(0).Item("Ghabz_F").ToString
        ' Setting Checked raises CheckedChanged, which shows or hides the tax field and recomputes
        ' the totals.
        CHB_Mal.Checked = DT.Rows(0).Item("IS_MAL").ToString
        '------------------------------------------------------------------
        If DT.Rows(0).Item("Level_U") < RALVELIN_User.z_User.Level_User Then
            cmbUser.SelectedIndex = 0
        Else
            cmbUser.SelectedIndex = DT.Rows(0).Item("Level_U") - RALVELIN_User.z_User.Level_User
        End If
        '------------------------------------------------------------------
        User_Info1.Z_Load(DT.Rows(0).Item("Code_User"))
        ' When Mdl_Level_Enable returns False for the stored level, save, print, add and delete
        ' are hidden.
        If Mdl_Level_Enable(Me, , DT.Rows(0).Item("Level_U"), False) = False Then
            Me.CmdSave.Visible = False
            Me.cmdPrint.Visible = False
            CmdSNew.Visible = False
            CmdSDelete.Visible = False
        End If
        DT = Nothing
        '------------------------------------------------------------------------------------
        A_Is_Editble = Check_Faktor(Me, txtCode.Z_Val)
        CmdSNew.Visible = A_Is_Editble
        CmdSEdit.Visible = A_Is_Editble
        CmdSDelete.Visible = A_Is_Editble
        Z_S_Hesab.Enabled = A_Is_Editble
        Z_Anbar.Enabled = A_Is_Editble
        CMS.Enabled = A_Is_Editble
        Z_C_Dore.Enabled = A_Is_Editble
        cmdNew_GR.Visible = A_Is_Editble
        Exit Sub
Err_Section:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    ''' <summary>
    ''' Writes the header, and when editable the lines, in one transaction. Returns True only if the
    ''' commit succeeds. Get_Code_Tekrar first checks the entered code against AT_Faktor, with
    ''' TableCode passed so the record itself is excluded.
    ''' </summary>
    Function S_Data() As Boolean
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "AT_Faktor", "Code_F", TableCode) Then Return False
        Dim SqlStr As String = ""
        Dim Avarez_Mal, Avarez_Av As Double
        Avarez_Mal = 0
        Avarez_Av = 0
        '*********************
        If CHB_Mal.CheckState = CheckState.Checked Then
            Avarez_Mal = Math.Round(Price_Kala.z_Price * Darsad_Mal / 100)
            Avarez_Av = Math.Round(Price_Kala.z_Price * Darsad_Avarez / 100)
        End If
        '*********************
        If TableCode = 0 Then
            SqlStr = "INSERT INTO AT_Faktor (Code_F ,Date_F ,SN_F,Ghabz_F ,Code_Forosh ,Code_Anbar ,Sharh_F ,Takhfif_F ,Price_Kol ,IS_Mal ,Price_Mal ,Price_Avarez ,Code_User ,Level_U ,ID_SYS ,BGN ,Date_Update ,Dore) "
            SqlStr &= " VALUES( "
            SqlStr &= "  " & Val(txtCode.Text) & " "
            SqlStr &= ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
            SqlStr &= ",'" & Replace(txtSN.Text, "'", "''") & "' "
            SqlStr &= ",'" & Replace(txtGhabz.Text, "'", "''") & "' "
            SqlStr &= "," & Z_S_Hesab.ID
            SqlStr &= ", " & Z_Anbar.ID & " "
            SqlStr &= ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            SqlStr &= ", " & Val(Price_Takhfif.z_Price) & " "
            ' Price_Kol takes the payable amount computed by Price_Kala_Z_Change.
            SqlStr &= ", " & Price_Mandeh.z_Price & " "
            ' CheckState is written as its integer value: Checked is 1, Unchecked is 0.
            SqlStr &= ", " & CHB_Mal.CheckState
            SqlStr &= ", " & Avarez_Mal & " "
            SqlStr &= ", " & Avarez_Av & " "
            SqlStr &= ", " & RALVELIN_User.z_User.Code_User & " "
            ' BGN is written as 1, and Date_Update takes the server time.
            SqlStr &= ", " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            SqlStr &= ", " & ID_SYS_TMP & " "
            SqlStr &= ",1, Getdate() "
            SqlStr &= ", " & Val(Z_C_Dore.Text) & " "
            SqlStr &= ")"
        Else
            SqlStr = "Update AT_Faktor Set "
            SqlStr &= " Code_F  = " & Val(txtCode.Text) & " "
            SqlStr &= ", Date_F  ='" & Replace(Z_Date1.Text, "'", "''") & "' "
            SqlStr &= ", SN_F  ='" & Replace(txtSN.Text, "'", "''") & "' "
            SqlStr &= ", Ghabz_F  ='" & Replace(txtGhabz.Text, "'", "''") & "' "
            SqlStr &= ", Code_Forosh  ='" & Z_S_Hesab.ID & "' "
            SqlStr &= ", Code_Anbar = " & RALVELIN_Public.Null_Save(Z_Anbar.ID) & " "
            SqlStr &= ", Takhfif_F = " & Val(Price_Takhfif.z_Price) & " "
            SqlStr &= ", Sharh_F   ='" & Replace(txtSharh.Text, "'", "''") & "' "
            SqlStr &= ", Code_User= " & RALVELIN_User.z_User.Code_User & " "
            SqlStr &= ", Level_U= " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            SqlStr &= ", ID_SYS= " & ID_SYS_TMP & " "
            SqlStr &= ", Price_Kol= " & Price_Mandeh.z_Price & " "
            SqlStr &= ", IS_MAL = " & CHB_Mal.CheckState
            SqlStr &= ", Price_MAL= " & Avarez_Mal & " "
            SqlStr &= ", Price_Avarez= " & Avarez_Av & " "
            SqlStr &= ", Date_Update= Getdate() "
            SqlStr &= ", Dore =" & Val(Z_C_Dore.Text) & " "
            ' The update is keyed by the original TableCode, so a changed txtCode renames the same
            ' record.
            SqlStr &= " Where Code_F = " & TableCode
        End If
        '---------------------------------------------------------------------------------------------------------
        If RALVELIN_Data.Begin_Transaction("FK" & ID_SYS_TMP) = True Then
            ' Old lines are deleted by the original code, and new lines are inserted under the
            ' code in txtCode, so renaming moves the lines too. Price_First of each asset on the
            ' invoice is overwritten with its invoice price.
            If A_Is_Editble = True Then
                '-----------------------------------------------------------------------------------------------------------
                If RALVELIN_Data.Sql_Command(Me, "Delete From AT_Faktor_DTL Where Code_F=" & TableCode, True, "", Nothing) = False Then GoTo Err_Section
                If RALVELIN_Data.Sql_Command(Me, SqlStr, True, "", Nothing) = False Then GoTo Err_Section
                If RALVELIN_Data.Sql_Command(Me, "INSERT INTO AT_Faktor_DTL (Code_F, Code_Amval ,Price ,Takhfif) Select distinct " & Val(txtCode.Text) & ",Code_Amval ,Price ,Takhfif From " & Name_TMP_Data, True, "", Nothing) = False Then GoTo Err_Section
                If RALVELIN_Data.Sql_Command(Me, "Update AT_Amval Set Price_First = Price From " & Name_TMP_Data & " T Where AT_Amval.Code_Amval = T.Code_Amval", True, "", Nothing) = False Then GoTo Err_Section
                '-----------------------------------------------------------------------------------------------------------
            Else
                ' A locked invoice only has its header rewritten.
                If RALVELIN_Data.Sql_Command(Me, SqlStr, True, "", Nothing) = False Then GoTo Err_Section
            End If
            '-----------------------------------------------------------------------------------------------------------
            If RALVELIN_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data, True, "", Nothing) Then
                '------------------------------------------------------------------------------------------------
                Back_RENMENO = Windows.Forms.DialogResult.Yes
                ' Back_RENMENO is set to Yes here, so closing the form reports Yes. The working
                ' table has already been emptied.
                Return RALVELIN_Data.Commit_Transaction("FK" & ID_SYS_TMP)
            End If
            '-----------------------------------------------------------------------------------------------------------
Err_Section:
            ' Reached by GoTo after any failed command, or by falling through when emptying the
            ' working table fails. All statements since Begin_Transaction are rolled back.
            RALVELIN_Data.RollBack_Transaction(Me, "FK" & ID_SYS_TMP)
            Return False
        End If
    End Function
#End Region
End Class
