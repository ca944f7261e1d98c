''' <summary>
''' Shows a searchable, filterable grid of records for one record kind, chosen at construction
''' through Z_SH.Noe_RENMENO, and runs the new, edit, delete, print, archive and voucher actions on
''' the selected row. RENMENO dispatches to a RENMENO_ method. That method sets MainTableName and
''' MainCodeName, registers columns on xFind, builds a Select from Count_STR, Filter_SQL and an
''' ORDER BY, and passes it to MSH.Initialize. The row actions depend on those two fields and on the
''' record code sitting in column 0. Actions that change data call RENMENO after they succeed, so
''' the grid shows the result. In select mode the form instead stores the chosen code in MSH_Code
''' and closes with DialogResult OK.
''' </summary>
Public Class frm_MSH
    Private MainName As String
    ''' <summary>
    ''' Each RENMENO_ method sets this before it builds its query. Filter_SQL, CmdBGN_Click,
    ''' cmdDelete_Click and cmd_Sanad_Click use it to name the table they filter or update, so it
    ''' always refers to the list on screen.
    ''' </summary>
    Private MainTableName As String
    ''' <summary>
    ''' Key column paired with MainTableName. The archive, delete and voucher updates match it
    ''' against the code read from grid column 0.
    ''' </summary>
    Private MainCodeName As String
    ''' <summary>
    ''' Record kind fixed at construction. RENMENO, SMN, cmdPrint_Click, cmdDelete_Click,
    ''' CmdBGN_Click and the voucher handlers all branch on it.
    ''' </summary>
    Private Noe_form As Z_SH.Noe_RENMENO
    ''' <summary>
    ''' Condition supplied by the constructor's caller. Filter_SQL appends it directly after each
    ''' query's "Where code &gt; 0" test, so it has to be empty or begin with its own AND.
    ''' </summary>
    Private SQL_Filter As String
    ''' <summary>
    ''' Column registry for the list. Each RENMENO_ method registers columns with New_List. The same
    ''' object then supplies the text after "Select" through Select_SQL, the search condition
    ''' appended to the Where clause through Find_SQL, and the search combo's contents through
    ''' Fill_Find.
    ''' </summary>
    Dim xFind As New RALVELIN.Tools.Find_Object
    ''' <summary>
    ''' Every list query puts this marker straight after "Select", ahead of the xFind columns. Keep
    ''' it there when editing the RENMENO_ queries.
    ''' </summary>
    Public Function Count_STR() As String
        Return "XXTTOOPP"
    End Function
    Private Sub MSH_Active_Find_Changhe(ByVal SelectedIndex As Integer) Handles MSH.Active_Find_Changhe
        ' Keeps xFind.Activ_Item in step with the index picked in the grid's search combo. The
        ' next Find_SQL call in Filter_SQL then works from that item.
        If xFind.Activ_Item <> SelectedIndex Then
            xFind.Activ_Item = SelectedIndex
        End If

    End Sub
    Private Sub MSH_RENMENO() Handles MSH.RENMENO
        ' The grid raises RENMENO when it needs its list rebuilt, and the rebuild goes through the
        ' same dispatcher that the buttons use.
        RENMENO()
    End Sub
    ''' <summary>
    ''' ساخت فیلتر اضافی برای نمایش
    ''' </summary>
    ''' <param name="IS_Sub_Data">آیا دیتای اطلاعات جزئی است</param>
    ''' <param name="BGN_Filter">فیلتر مربوط به بایگانی جدای واریز و برداشت بانک باشد</param>
    Private Function Filter_SQL(ByVal IS_Sub_Data As Boolean, Optional ByVal BGN_Filter As String = Nothing) As String
        Dim Filter3 As String = Nothing
        Dim Filter4 As String = Nothing

        ' Built from the grid's current search text on every reload, so whatever is typed in the
        ' search box narrows each rebuilt list.
        Dim Filter5 As String = xFind.Find_SQL(MSH.Find_text)
        Dim BGN_Value = BGN_Filter
        ' "-1" drops the archive condition and hides the archive selector. RENMENO_A_Tamir,
        ' RENMENO_A_Afzayesh, RENMENO_A_Forosh and RENMENO_A_Zayeat pass it.
        If BGN_Value = "-1" Then
            MSH.BGN.Visible = False
            ' The pieces are always joined in the same order: the caller's SQL_Filter, then the
            ' search condition, then any archive condition. With "-1", RENMENO_A_Tamir gets only
            ' SQL_Filter and Filter5 after "Where Code_Tamir > 0".
            Return SQL_Filter & Filter5 & Filter3 & Filter4
        ElseIf BGN_Value = Nothing Then
            ' Builds the archive condition on the main table's BGN column, so MainTableName must
            ' be set before Filter_SQL runs. Every RENMENO_ method assigns it first.
            BGN_Filter = " AND " & MainTableName & ".BGN "
            Return SQL_Filter & Filter5 & Filter3 & Filter4 & MSH.BGN_STR(BGN_Filter)
        Else
            ' RENMENO_T_Amval, RENMENO_A_Tahvil and RENMENO_A_Enteghal reach this branch. They
            ' call MSH.BGN_STR themselves with BGN qualified by their own table, because their
            ' queries join other tables, and the result is appended unchanged.
            Return SQL_Filter & Filter5 & Filter3 & Filter4 & BGN_Filter
        End If
    End Function
    ''' <summary>
    ''' Returns an empty string whatever table name it receives. Each RENMENO_ method passes the
    ''' result to xFind.New_List_Custome right after its own columns.
    ''' </summary>
    Public Function Custome_RENMENO(ByVal MainTableName) As String
        Custome_RENMENO = ""
    End Function

    Private Sub frm_MSH_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' On every activation, keyboard focus returns to the grid, so Enter, the arrow keys and
        ' the grid shortcuts work at once.
        MSH.Grid.Focus()
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' MainIsSelect turns the form into a picker. It shows cmdSelect, which also changes what
    ''' double-click and Enter do and raises the minimum width in frm_MSH_Resize.
    ''' </summary>
    Public Sub New(ByVal Main_Noe As Z_SH.Noe_RENMENO, ByVal MainIsSelect As Boolean, ByVal SQL_Filter As String)
        InitializeComponent()
        MSH.TOPCOUNT_List.Visible = True
        Noe_form = Main_Noe
        ' The grid runs its queries on the shared RALVELIN_Data.Con connection.
        MSH.xCon = RALVELIN_Data.Con
        cmdSelect.Visible = MainIsSelect
        ' Print stays hidden unless the RENMENO_ method for the current type shows it. RENMENO_A_Tamir
        ' never shows it, and its print case does nothing.
        cmdPrint.Visible = False
        Me.SQL_Filter = SQL_Filter
        ' Starts the archive selector at index 1. Index 2 is the view that
        ' MSH_BGN_SelectedIndexChanged ties to the reactivate caption.
        MSH.BGN.SelectedIndex = 1
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The first list is built only on Load, after the constructor has set Noe_form, SQL_Filter
        ' and the selector index, all of which the RENMENO_ paths read.
        RENMENO()
        MSH.Grid.Focus()
    End Sub
    Private Sub frm_MSH_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimum width is 650 with the select button and 550 without. Each RENMENO_ method sets a
        ' larger starting width.
        If cmdSelect.Visible = True And Me.Width < 650 Then
            ' A picker form dragged to 600 is pushed back to 650. A plain list at 600 is left
            ' alone, because its floor is 550.
            Me.Width = 650
        ElseIf cmdSelect.Visible = False And Me.Width < 550 Then
            Me.Width = 550
        End If
    End Sub
    ''' <summary>
    ''' کدی که جهت تغییر وضعیت فعال و غیر فعال مشتریان باشد نوشته شده است.
    ''' </summary>
    ''' <param name="sender">کنترل فراخواند شده</param>
    Private Sub MSH_BGN_SelectedIndexChanged(ByVal sender As Object, ByVal BGN As Integer) Handles MSH.BGN_SelectedIndexChanged
        ' The CmdBGN caption is set after the reload. For A_Faktor the first branch is empty, so
        ' the caption set by RENMENO_A_Faktor survives selector changes.
        RENMENO()
        ' RENMENO runs first so the list matches the new selection. Index 2 is the view in which
        ' CmdBGN reactivates.
        If Noe_form = Z_SH.Noe_RENMENO.A_Faktor Then
        ElseIf BGN = 2 Then
            ' CmdBGN_Click reads this caption to decide whether it stores BGN = 1 instead of 2.
            CmdBGN.Text = "فعال سازی"
        Else
            CmdBGN.Text = "بایگانی"
        End If
    End Sub
    ''' <param name="sender">کنترل فراخوانند شده</param>
    ''' <param name="e">رمز</param>
    ''' <remarks>برای ثبت جواب فاکتور</remarks>
    Private Sub CmdBGN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBGN.Click
        If MSH.RowCount < 1 Then Exit Sub
        ' Column 0 holds the record code in every list. Val turns the cell into a number and gives
        ' 0 for a blank cell.
        Dim Active_ID As Long = Val(MSH.CurrentDataRow(0))
        ' For A_Faktor this button is relabelled in RENMENO_A_Faktor and opens frm_A_FTCon instead of
        ' archiving. The list reloads only when that form returns Yes.
        If Noe_form = Z_SH.Noe_RENMENO.A_Faktor Then
            If MDL_Form_Load(Me, New Amval.frm_A_FTCon(Active_ID), False, True) = DialogResult.Yes Then RENMENO()

        Else
            Dim Noe_Bgn As String = "بایگانی"
            Dim Noe_Bgn_ADO As Integer = 2
            ' The caption decides the direction. The reactivate caption stores BGN = 1, and any
            ' other caption stores 2.
            If CmdBGN.Text = "فعال سازی" Then
                Noe_Bgn = "فعال سازی"
                Noe_Bgn_ADO = 1
            End If
            ' The confirmation text is the chosen action word followed by a question, so the
            ' prompt matches the caption the user clicked.
            If RALVELIN_Error.MDL_MsgBox(Noe_Bgn & " شود؟") = MsgBoxResult.Yes Then
                ' To archive AT_Amval row 15 this runs "Update AT_Amval Set BGN = 2 Where
                ' Code_Amval = 15". The list reloads only when Sql_Command returns True.
                If RALVELIN_Data.Sql_Command(Me, "Update " & MainTableName & " Set BGN = " & Noe_Bgn_ADO & " Where " & MainCodeName & " = " & Active_ID) = True Then
                    RENMENO()

                End If
            End If
        End If
    End Sub
    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        ' In a picker, double-click returns the row. Otherwise it opens the row for editing
        ' through the same handlers as the buttons.
        If cmdSelect.Visible = True Then
            cmdSelect_Click(cmdSelect, Nothing)
        Else
            CmdEdit_Click(CmdEdit, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' کدی که جهت انتخاب محصول پس از فشردن کلید اینتر می باشد.
    ''' </summary>
    ''' <param name="sender">کنترل فراخواند شده</param>
    ''' <param name="e">رمز</param>
    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter always goes to cmdSelect_Click, which exits at once when cmdSelect is
            ' hidden, so Ctrl+Enter does nothing on a plain list.
            If e.Control = True Then
                cmdSelect_Click(cmdSelect, Nothing)
            Else
                If cmdSelect.Visible = True Then
                    cmdSelect_Click(cmdSelect, Nothing)
                Else
                    CmdEdit_Click(CmdEdit, Nothing)

                End If
            End If
        End If
    End Sub

    Public Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' These guards make the call a no-op when the form is not a picker, the grid is empty, or
        ' column 0 of the current row is Nothing. The keyboard and double-click paths therefore
        ' call it without checks of their own.
        If cmdSelect.Visible = False Then Exit Sub
        If MSH.RowCount < 1 Then Exit Sub
        If MSH.CurrentValue(0) Is Nothing Then Exit Sub
        MSH_Code = MSH.CurrentValue(0)


        ' When the form is shown modally, setting DialogResult closes it and returns OK to the
        ' caller, which can then read MSH_Code.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MSH.RowCount < 1 Then Exit Sub
        ' Rows whose code is not above 0 are skipped by this path, which matches the "code > 0"
        ' test in every list query.
        If MSH.CurrentValue(0) > 0 Then
            ' Order matters: delete permission first, then the kind-specific check, then
            ' confirmation and deletion. A False at any step stops before anything is removed.
            If RALVELIN_User.Mdl_User_Delete() = False Then Exit Sub
            ' Only A_Faktor, A_Tahvil and A_Enteghal get a dependency check, and a False result
            ' ends the delete. Other kinds go straight to the confirmation.
            Select Case Noe_form
                Case Z_SH.Noe_RENMENO.A_Faktor
                    If Check_Faktor(Me, Val(MSH.CurrentDataRow(0).ToString)) = False Then Exit Sub
                Case Z_SH.Noe_RENMENO.A_Tahvil
                    If Check_Tahvil(Me, Val(MSH.CurrentDataRow(0).ToString)) = False Then Exit Sub
                Case Z_SH.Noe_RENMENO.A_Enteghal
                    If Check_Enteghal(Me, Val(MSH.CurrentDataRow(0).ToString)) = False Then Exit Sub
            End Select
            ' MsgBox_Delete receives the table and key column set by the current RENMENO_ method.
            ' On True the delete is logged with the code and the window title, and the list
            ' reloads.
            If RALVELIN_Data.MsgBox_Delete(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0).ToString)) = True Then
                RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Delete, Val(MSH.CurrentDataRow(0).ToString), Me.Text)
                RENMENO()
            End If

        End If
    End Sub
    Private Sub TMI_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click, TMI_Print.Click
        ' Dispatches on the clicked item's Name, read late-bound from sender, so each context-menu
        ' item runs the same handler as its button.
        Dim name As Object = sender.name
        If name = TMI_Delet.Name Then
            cmdDelete_Click(cmdDelete, Nothing)
        ElseIf name = TMI_Edit.Name Then
            CmdEdit_Click(CmdEdit, Nothing)
        ElseIf name = TMI_New.Name Then
            CmdNew_Click(CmdEdit, Nothing)
        ElseIf name = TMI_Print.Name Then
            cmdPrint_Click(CmdEdit, Nothing)
        End If
    End Sub
    Private Sub CMS_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS.Opening
        ' Each menu item follows its button. A hidden or disabled button disables the matching
        ' item when the menu opens.
        If CmdEdit.Enabled = False Or CmdEdit.Visible = False Then
            TMI_Edit.Enabled = False
        End If
        If CmdNew.Enabled = False Or CmdNew.Visible = False Then
            TMI_New.Enabled = False
        End If
        If cmdDelete.Enabled = False Or cmdDelete.Visible = False Then
            TMI_Delet.Enabled = False
        End If
        If cmdPrint.Enabled = False Or cmdPrint.Visible = False Then
            TMI_Print.Enabled = False
        End If
    End Sub
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        ' Needs the general create permission and the permission for this record kind, named by
        ' Noe_form.ToString. SMN with no argument passes code 0 to the edit form.
        If RALVELIN_User.Mdl_User_New() = False Then Exit Sub
        If RALVELIN_User.Mdl_User_FormS(Noe_form.ToString, True) = False Then Exit Sub

        SMN()
    End Sub
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If MSH.RowCount < 1 Then Exit Sub
        ' Rows with a code of 0 or less cannot be edited. The edit form receives the code from
        ' column 0 after both permission checks pass.
        If MSH.CurrentValue(0) > 0 Then
            If RALVELIN_User.Mdl_User_Edit() = False Then Exit Sub
            If RALVELIN_User.Mdl_User_FormS(Noe_form.ToString, True) = False Then Exit Sub
            SMN(Val(MSH.CurrentDataRow(0).ToString))
        End If
    End Sub
    ''' <summary>
    ''' Picks the edit form for Noe_form and passes it Edit_Code, which is 0 from CmdNew and the
    ''' row's code from CmdEdit. The A_ transaction forms other than frm_K_Faktor also receive
    ''' Nothing as their second argument.
    ''' </summary>
    Public Sub SMN(Optional ByVal Edit_Code As Long = 0)
        Dim ObjectForm = Nothing
        Select Case Noe_form
            Case Z_SH.Noe_RENMENO.User_Setting
                ObjectForm = New frm_ST_User(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Ravesh
                ObjectForm = New frm_T_Ravesh(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Personel
                ObjectForm = New frm_T_Personel(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Kala
                ObjectForm = New frm_T_Kala(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Hesab
                ObjectForm = New frm_T_Hesab(Edit_Code)

            Case Z_SH.Noe_RENMENO.T_Anbar
                ObjectForm = New frm_T_Anbar(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Shobe
                ObjectForm = New frm_T_Shobe(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Forosh
                ObjectForm = New frm_T_Forosh(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Amval
                ObjectForm = New frm_T_Amval(Edit_Code)
                '---------------------------------------------------
            Case Z_SH.Noe_RENMENO.A_Tahvil
                ObjectForm = New frm_A_Tahvil(Edit_Code, Nothing)
            Case Z_SH.Noe_RENMENO.A_Enteghal
                ObjectForm = New frm_A_Enteghal(Edit_Code, Nothing)
            Case Z_SH.Noe_RENMENO.A_Faktor
                ObjectForm = New frm_K_Faktor(Edit_Code)
            Case Z_SH.Noe_RENMENO.T_Dore
                ObjectForm = New frm_T_Dore(Edit_Code)
            Case Z_SH.Noe_RENMENO.A_Tamir
                ObjectForm = New frm_A_Tamir(Edit_Code, Nothing)
            Case Z_SH.Noe_RENMENO.A_Afzayesh
                ObjectForm = New frm_A_Afzayesh(Edit_Code, Nothing)
            Case Z_SH.Noe_RENMENO.A_Forosh
                ObjectForm = New frm_A_Forosh(Edit_Code, Nothing)
            Case Z_SH.Noe_RENMENO.A_Zayeat
                ObjectForm = New frm_A_Zayeat(Edit_Code, Nothing)
        End Select
        ' The child form is disposed and the list rebuilt only when the child returns Yes.
        If MDL_Form_Load(Me, ObjectForm, False, True) = Windows.Forms.DialogResult.Yes Then
            ObjectForm.Dispose()
            RENMENO()
        End If
    End Sub
    Public Sub RENMENO()
        Dim RowsSelected As Integer
        ' Any failure while building or loading a list goes to Error_Box with "RENMENO_" plus the
        ' window title. The row positioning below is then skipped.
        On Error GoTo eRR
        ' Adding a record kind needs a case here for the list and one in SMN for the edit form.
        ' Where print, delete checks or vouchers apply, it also needs cases in cmdPrint_Click,
        ' cmdDelete_Click and cmd_Sanad_Click.
        Select Case Noe_form
            Case Z_SH.Noe_RENMENO.ST_Taghvim
                RENMENO_ST_Monasebat()
            Case Z_SH.Noe_RENMENO.User_Setting
                RENMENO_S_User()
            Case Z_SH.Noe_RENMENO.T_Ravesh
                RENMENO_T_Ravesh()
            Case Z_SH.Noe_RENMENO.T_Amval
                RENMENO_T_Amval()
            Case Z_SH.Noe_RENMENO.T_Hesab
                RENMENO_T_Hesab()

            Case Z_SH.Noe_RENMENO.T_Kala
                RENMENO_T_Kala()
            Case Z_SH.Noe_RENMENO.T_Personel
                RENMENO_T_Personel()
            Case Z_SH.Noe_RENMENO.A_Tahvil
                RENMENO_A_Tahvil()
            Case Z_SH.Noe_RENMENO.A_Enteghal
                RENMENO_A_Enteghal()
            Case Z_SH.Noe_RENMENO.T_Anbar
                RENMENO_T_Anbar()
            Case Z_SH.Noe_RENMENO.T_Shobe
                RENMENO_T_Shobe()
            Case Z_SH.Noe_RENMENO.T_Forosh
                RENMENO_T_Forosh()
                '----------------------------------------------------
            Case Z_SH.Noe_RENMENO.A_Faktor
                RENMENO_A_Faktor()
            Case Z_SH.Noe_RENMENO.T_Dore
                RENMENO_T_Dore()
            Case Z_SH.Noe_RENMENO.A_Tamir
                RENMENO_A_Tamir()
            Case Z_SH.Noe_RENMENO.A_Afzayesh
                RENMENO_A_Afzayesh()
            Case Z_SH.Noe_RENMENO.A_Forosh
                RENMENO_A_Forosh()
            Case Z_SH.Noe_RENMENO.A_Zayeat
                RENMENO_A_Zayeat()
        End Select
        ' Rebuilds the search column combo from the columns the RENMENO_ method just registered.
        xFind.Fill_Find(MSH.CMB_Find)
        If MSH.RowCount <= 0 Then Exit Sub
        ' Every list query sorts by code ascending. With RowsSelected at 0, a list of 5 rows puts
        ' the cursor on Row 4, the row with the highest code.
        If RowsSelected > 0 Then
            MSH.Grid.Row = RowsSelected
        Else
            MSH.Grid.Row = MSH.RowCount - 1
        End If
        MSH.Focus()
        ' Focus goes to the MSH control and then to its inner grid, so key presses reach the grid
        ' after a reload.
        MSH.Grid.Select()
        Exit Sub
eRR:
        RALVELIN_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text)

    End Sub
    ''' <summary>
    ''' Calendar list. Its title is a fixed string, and it sets no MainName. The date column shows
    ''' only the rightmost five characters of Date_STG.
    ''' </summary>
    Public Sub RENMENO_ST_Monasebat()
        MainTableName = "ST_Taghvim"
        MainCodeName = "ID_STG"
        xFind.New_List("ID_STG", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("right(Date_STG,5)", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("Name_Noe_STG", "نوع مناسبت")
        xFind.New_List("Name_Noe_Tatil", "نوع تعطیلی")
        xFind.New_List("Matn", "توضیحات")

        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        ' The first New_List entry of every RENMENO_ method is the record code. Delete, edit, print,
        ' archive and voucher actions all read the ID from column 0.
        Dim SQL As String = "Select " & Count_STR() & xFind.Select_SQL()

        SQL = SQL & " From ST_Taghvim Where ID_STG > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY  ID_STG "
        Me.Text = "تعريف مناسبتها"
        Me.Width = 600
        MSH.Initialize(SQL)

    End Sub
    ''' <summary>
    ''' User list. Its title and MainName come from the matching main-menu item, so the window title
    ''' follows the menu text.
    ''' </summary>
    Public Sub RENMENO_S_User()
        MainTableName = "User_Setting"
        MainCodeName = "Code_User"
        xFind.New_List("Code_User", "كد كاربر", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_User", "نام كاربر")
        xFind.New_List("Mobile_User", "همراه")
        xFind.New_List("Email_User", "آدرس ايميل")

        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select " & Count_STR() & xFind.Select_SQL()

        SQL = SQL & "  From User_Setting Where Code_User > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY  Code_User "
        MainName = MdiMainForm.Mt_ST_U_Tarif.Name
        Me.Text = MdiMainForm.Mt_ST_U_Tarif.Text
        Me.Width = 800
        MSH.Initialize(SQL)
    End Sub

    ''' <summary>
    ''' Resize_Grid widths follow New_List order: 50 for the code, 350 for the title, then 50, 50
    ''' and 100 for the remaining three columns.
    ''' </summary>
    Public Sub RENMENO_T_Ravesh()
        MainTableName = "AT_Ravesh"
        MainCodeName = "Code_Ravesh"
        xFind.New_List("Code_Ravesh", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Ravesh", "عنوان")
        xFind.New_List("Noe_Ravesh", "روش")
        xFind.New_List("Vahed_Ravesh", "واحد")
        xFind.New_List("dbo.MiladiTOShamsi(Date_Update)", "آخرین تغییر", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Ravesh Where Code_Ravesh > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Ravesh  "
        MainName = MdiMainForm.Mt_T_Ravesh.Name
        Me.Text = MdiMainForm.Mt_T_Ravesh.Text
        Me.Width = 700
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,350,50,50,100")
    End Sub
    ''' <summary>
    ''' Account list. The three widths 50, 250 and 150 match its code, title and last-change
    ''' columns.
    ''' </summary>
    Public Sub RENMENO_T_Hesab()
        MainTableName = "AT_Hesab"
        MainCodeName = "Code_Hesab"
        xFind.New_List("Code_Hesab", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Hesab", "عنوان")
        xFind.New_List("dbo.MiladiTOShamsi(Date_Update)", "آخرین تغییر", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Hesab Where Code_Hesab > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Hesab  "
        MainName = MdiMainForm.Mt_T_Hesab.Name
        Me.Text = MdiMainForm.Mt_T_Hesab.Text
        Me.Width = 600
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,250,150")
    End Sub
    ''' <summary>
    ''' The index strings "1" and "2" given to Initialize point at the two Number_Real percentage
    ''' columns, counting New_List entries from 0.
    ''' </summary>
    Public Sub RENMENO_T_Dore()
        MainTableName = "AT_Dore"
        MainCodeName = "Code_Dore"
        xFind.New_List("Code_Dore", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Darsad_Mal", "درصد مالیات", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("Darsad_Avarez", "درصد عوارض", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("dbo.MiladiTOShamsi(Date_Update)", "آخرین تغییر", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Dore Where Code_Dore > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Dore  "
        MainName = MdiMainForm.Mt_T_Dore.Name
        Me.Text = MdiMainForm.Mt_T_Dore.Text
        Me.Width = 600
        MSH.Initialize(SQL, , "1", "2")
        MSH.Resize_Grid("50,150,150,150")
    End Sub
    ''' <summary>
    ''' Warehouse list, built on the same three-column pattern as the branch, seller and account
    ''' lists.
    ''' </summary>
    Public Sub RENMENO_T_Anbar()
        MainTableName = "AT_Anbar"
        MainCodeName = "Code_Anbar"
        xFind.New_List("Code_Anbar", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Anbar", "عنوان")
        xFind.New_List("dbo.MiladiTOShamsi(Date_Update)", "آخرین تغییر", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Anbar Where Code_Anbar > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Anbar  "
        MainName = MdiMainForm.Mt_T_Anbar.Name
        Me.Text = MdiMainForm.Mt_T_Anbar.Text
        Me.Width = 600
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,250,150")
    End Sub
    ''' <summary>
    ''' Branch list. RENMENO_T_Personel shows these names through dbo.Get_Name_SHobe.
    ''' </summary>
    Public Sub RENMENO_T_Shobe()
        MainTableName = "AT_Shobe"
        MainCodeName = "Code_Shobe"
        xFind.New_List("Code_Shobe", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Shobe", "عنوان")
        xFind.New_List("dbo.MiladiTOShamsi(Date_Update)", "آخرین تغییر", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Shobe Where Code_Shobe > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Shobe  "
        MainName = MdiMainForm.Mt_T_Shobe.Name
        Me.Text = MdiMainForm.Mt_T_Shobe.Text
        Me.Width = 600
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,250,150")
    End Sub
    ''' <summary>
    ''' Seller list. Its MainCodeName matches RENMENO_A_Forosh's, but MainTableName differs, so the
    ''' updates still reach the right table.
    ''' </summary>
    Public Sub RENMENO_T_Forosh()
        MainTableName = "AT_Forosh"
        MainCodeName = "Code_Forosh"
        xFind.New_List("Code_Forosh", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Forosh", "نام")
        xFind.New_List("dbo.MiladiTOShamsi(Date_Update)", "آخرین تغییر", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Forosh Where Code_Forosh > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Forosh  "
        MainName = MdiMainForm.Mt_T_Forosh.Name
        Me.Text = MdiMainForm.Mt_T_Forosh.Text
        Me.Width = 600
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,250,150")
    End Sub

    ''' <summary>
    ''' Code_Shobe appears twice: once as the raw number and once resolved to a name through
    ''' dbo.Get_Name_SHobe.
    ''' </summary>
    Public Sub RENMENO_T_Personel()
        MainTableName = "AT_Personel"
        MainCodeName = "Code_Personel"
        xFind.New_List("Code_Personel", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Personel", "نام")
        xFind.New_List("Code_Shobe", "کد شعبه", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("dbo.Get_Name_SHobe(Code_Shobe)", "شعبه")
        xFind.New_List("Code_Personeli", "کد پرسنلی", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Personel Where Code_Personel > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Personel  "
        MainName = MdiMainForm.Mt_T_Personel.Name
        Me.Text = MdiMainForm.Mt_T_Personel.Text
        Me.Width = 700
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,250,100,250,50")
    End Sub
    ''' <summary>
    ''' Code_AT_Vahed is registered with the Combo search type, unlike the text columns around it.
    ''' </summary>
    Public Sub RENMENO_T_Kala()
        MainTableName = "AT_Kala"
        MainCodeName = "Code_Kala"
        xFind.New_List("Code_Kala", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Kala", "عنوان")
        xFind.New_List("Name_Latin", "نام لاتین")
        xFind.New_List("Code_AT_Vahed", "واحد شمارش", RALVELIN.Tools.Find_Object.Noe_Object.Combo)
        xFind.New_List("dbo.Get_AT_Groh(Code_AT_Groh)", "گروه دارایی")
        xFind.New_List("Matn_Kala", "توضیحات")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From AT_Kala Where Code_Kala > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_Kala  "
        MainName = MdiMainForm.Mt_T_Kala.Name
        Me.Text = MdiMainForm.Mt_T_Kala.Text
        Me.Width = 1000
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,200,200,100,200,200")
    End Sub


    Public Sub RENMENO_T_Amval()
        ' T_Amval is the one list that uses cmd_Sanad for asset movement instead of vouchers. The
        ' caption set here stays fixed because MSH_SelectionChanged skips T_Amval.
        cmdPrint.Visible = True
        CmdBGN.Visible = True
        cmd_Sanad.Visible = True
        cmd_Sanad.Text = "گردش اموال"
        MainTableName = "AT_Amval"
        MainCodeName = "Code_Amval"
        xFind.New_List("Code_Amval", "کد اموال", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Name_Kala", "نام کالا")
        xFind.New_List("Name_Amval", "نام اموال")
        xFind.New_List("Pelak", "پلاک")
        xFind.New_List("dbo.Get_Last_Pelak(Code_Amval,'')", "آخرین پلاک")
        xFind.New_List("Matn_Amval", "توضیحات")
        xFind.New_List("Price_Amval", "ارزش دفتری", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        ' The caption for this column comes from Mdls_Amval.AT_Filde_3 rather than a literal.
        xFind.New_List("cast(filde3 as bigint)", Mdls_Amval.AT_Filde_3, RALVELIN.Tools.Find_Object.Noe_Object.Money)
        xFind.New_List("Price_ES", "ارزش اسقاط", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        xFind.New_List(" ltrim(Omr_Amval) + ':'+ ltrim(Omr_Mah) ", "عمر مفید")
        xFind.New_List("Date_B", "تاریخ بهره برداری", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("Name_Hesab", "ارتباط با حسابداری")
        xFind.New_List("Pelak + dbo.Get_Last_Pelak(Code_Amval,'')", "تلفیق پلاک", , False)
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        ' Joins AT_Kala and AT_Hesab for the kala and account names, so the archive condition is
        ' qualified as AT_Amval.BGN and passed to Filter_SQL ready-made.
        SQL = SQL & " from AT_Amval Inner Join AT_Kala on AT_Amval.Code_Kala = AT_Kala.Code_Kala  inner Join AT_Hesab On AT_Amval.Code_Hesab = AT_Hesab.Code_Hesab Where Code_Amval > 0 " & Filter_SQL(False, MSH.BGN_STR(" AND AT_Amval.BGN "))
        SQL = SQL + " ORDER BY Code_Amval  "
        MainName = MdiMainForm.Mt_T_Amval.Name
        Me.Text = MdiMainForm.Mt_T_Amval.Text
        Me.Width = 1100
        ' Counting New_List entries from 0, "6,7" are Price_Amval and filde3 and "8" is Price_ES.
        MSH.Initialize(SQL, True, "6,7", "8")
        MSH.Resize_Grid("70,150,200,70,70,200,100")

    End Sub
    '-------------------------------------FORMAL
    Public Sub RENMENO_A_Tahvil()
        ' Hand-over documents. The joins supply the personnel name and physical place, and the
        ' archive condition is qualified as A_Tahvil.BGN.
        MainTableName = "A_Tahvil"
        MainCodeName = "Code_Tahvil"
        xFind.New_List("Code_Tahvil", "کد سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Date_Tahvil", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("SN_Tahvil", "سریال")
        xFind.New_List("Code_AT_Hazine", "مرکز هزینه", RALVELIN.Tools.Find_Object.Noe_Object.Combo)
        xFind.New_List("dbo.Get_Name_AN(Code_Anbar)", "انبار")
        xFind.New_List("Name_Personel", "جمعدار")
        xFind.New_List("Name_AT_Makan", "محل فیزیکی")
        xFind.New_List("Price_Kol", "جمع کل", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        ' A null or -1 Code_S shows as blank in the "سند" column, and any other value shows the
        ' voucher number. cmd_Sanad_Click and MSH_SelectionChanged read this column.
        xFind.New_List("case isnull(Code_S,-1) when -1 then '' else Code_S end", "سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        ' Status label by Code_S: null or 0 gives the first label, -1 the second, and any other
        ' value the third.
        xFind.New_List("case isnull(Code_S,0) when 0 then 'موقت' when -1 then 'بدون سند' else 'قطعی' end", "وضعیت")
        xFind.New_List("Matn_Tahvil", "توضیحات")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()

        SQL = SQL & " From A_Tahvil  Inner Join AT_Personel On A_Tahvil.Code_Personel = AT_Personel.Code_Personel Inner Join AT_Makan On A_Tahvil.Code_AT_Makan = AT_Makan.Code_AT_Makan  Where Code_Tahvil > 0 " & Filter_SQL(False, MSH.BGN_STR(" AND A_Tahvil.BGN "))
        SQL = SQL + " ORDER BY Code_Tahvil  "
        MainName = MdiMainForm.Mt_A_Tahvil.Name
        Me.Text = MdiMainForm.Mt_A_Tahvil.Text
        cmdPrint.Visible = True
        Me.Width = 1100
        ' "7" is Price_Kol, counting New_List entries from 0.
        MSH.Initialize(SQL, True, "7")
        MSH.Resize_Grid("50,70,50,100,100,100,100,80,50")
        ' Filter-row cells 3 to 6 and 9 are cost centre, warehouse, personnel, place and status.
        ' Reordering New_List shifts these indexes.
        MSH.Grid.FilterRow.Cells(3).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(4).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(5).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(6).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(9).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        cmd_Sanad.Visible = True
    End Sub
    ''' <summary>
    ''' Transfers between holders. There is one join, for the place name, and the archive condition
    ''' is qualified as A_Enteghal.BGN.
    ''' </summary>
    Public Sub RENMENO_A_Enteghal()
        MainTableName = "A_Enteghal"
        MainCodeName = "Code_Enteghal"
        xFind.New_List("Code_Enteghal", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Date_Enteghal", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("SN_Enteghal", "سریال")
        xFind.New_List("Code_AT_Hazine", "مرکز هزینه", RALVELIN.Tools.Find_Object.Noe_Object.Combo)
        ' Giver and receiver each concatenate a personnel name and a warehouse name, so either
        ' holder kind shows in the same column.
        xFind.New_List("dbo.Get_Name_Personel(Code_Personel_V) + dbo.Get_Name_AN(Code_Anbar_V)", "تحویل دهنده")
        xFind.New_List("dbo.Get_Name_Personel(Code_Personel) + dbo.Get_Name_AN(Code_Anbar_S)", "تحویل گیرنده")
        xFind.New_List("Name_AT_Makan", "محل فیزیکی")
        xFind.New_List("Matn_Enteghal", "توضیحات")
        xFind.New_List("case isnull(Code_S,-1) when -1 then '' else Code_S end", "سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("case isnull(Code_S,0) when 0 then 'موقت' when -1 then 'بدون سند' else 'قطعی' end", "وضعیت")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select " & Count_STR() & xFind.Select_SQL()

        SQL = SQL & " From A_Enteghal Inner Join AT_Makan On A_Enteghal.Code_AT_Makan = AT_Makan.Code_AT_Makan Where Code_Enteghal > 0 " & Filter_SQL(False, MSH.BGN_STR(" AND A_Enteghal.BGN "))
        SQL = SQL + " ORDER BY Code_Enteghal  "
        MainName = MdiMainForm.Mt_A_Enteghal.Name
        Me.Text = MdiMainForm.Mt_A_Enteghal.Text
        cmdPrint.Visible = True
        Me.Width = 1100
        MSH.Initialize(SQL)
        MSH.Resize_Grid("50,70,50,100,100,100,100,100,50")
        ' Cells 3 to 6 are cost centre, giver, receiver and place, following the New_List order
        ' above.
        MSH.Grid.FilterRow.Cells(3).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(4).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(5).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(6).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        cmd_Sanad.Visible = True
    End Sub
    Public Sub RENMENO_A_Faktor()
        MainTableName = "AT_Faktor"
        MainCodeName = "Code_F"
        xFind.New_List("Code_F", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Date_F", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("SN_F", "سریال")
        xFind.New_List("dbo.Get_Name_Forosh(Code_Forosh)", "فروشنده")
        xFind.New_List("dbo.Get_Name_AN(Code_Anbar)", "انبار")
        xFind.New_List("Sharh_F", "توضیحات")
        xFind.New_List("Price_Kol", "جمع کل", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        xFind.New_List("Ghabz_F", "قبض", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("case isnull(Code_S,-1) when -1 then '' else Code_S end", "سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("case isnull(Code_S,0) when 0 then 'موقت' when -1 then 'بدون سند' else 'قطعی' end", "وضعیت")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        ' Filter_SQL gets no archive argument here, so it builds the condition itself from
        ' MainTableName, giving AT_Faktor.BGN.
        SQL = SQL & " From AT_Faktor Where Code_F > 0 " & Filter_SQL(False)
        SQL = SQL + " ORDER BY Code_F  "
        MainName = MdiMainForm.Mt_A_Kharid.Name
        Me.Text = MdiMainForm.Mt_A_Kharid.Text
        cmdPrint.Visible = True
        ' CmdBGN appears only for users holding the A_Tahvil form permission. It then opens item
        ' hand-over through CmdBGN_Click instead of archiving.
        If RALVELIN_User.Mdl_User_FormS(Z_SH.Noe_RENMENO.A_Tahvil.ToString, False) = True Then
            CmdBGN.Visible = True
            CmdBGN.Text = "تحویل اقلام"
        End If
        Me.Width = 1100
        ' "6" is Price_Kol. Filter cells 3, 4 and 9 below are seller, warehouse and status.
        MSH.Initialize(SQL, True, "6")
        MSH.Resize_Grid("50,70,50,100,100,150,100,50")
        MSH.Grid.FilterRow.Cells(3).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(4).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(9).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        cmd_Sanad.Visible = True
    End Sub
    Public Sub RENMENO_A_Tamir()
        MainTableName = "A_Tamir"
        MainCodeName = "Code_Tamir"
        xFind.New_List("Code_Tamir", "کد", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Date_Tamir", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        ' The T alias is needed because both joined tables have Code_Amval. Pelak and Name_Amval
        ' come from AT_Amval.
        xFind.New_List("T.Code_Amval", "کد اموال", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Pelak", "شماره پلاک")
        xFind.New_List("Name_Amval", "عنوان اموال")
        xFind.New_List("Price_Tamir", "هزینه", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        xFind.New_List("case isnull(Code_S,-1) when -1 then '' else Code_S end", "سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("case isnull(Code_S,0) when 0 then 'موقت' when -1 then 'بدون سند' else 'قطعی' end", "وضعیت")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        ' "-1" leaves out the archive condition and hides the selector, as described in
        ' Filter_SQL.
        SQL = SQL & " From A_Tamir  T Inner Join AT_Amval A On A.Code_Amval = T.Code_Amval Where Code_Tamir > 0 " & Filter_SQL(False, "-1")
        SQL = SQL + " ORDER BY Code_Tamir "
        MainName = MdiMainForm.Mt_A_Tamir.Name
        Me.Text = MdiMainForm.Mt_A_Tamir.Text
        Me.Width = 1000
        ' "5" is Price_Tamir, counting New_List entries from 0. The same index points at the price
        ' column in the three lists below.
        MSH.Initialize(SQL, , "5")
        cmd_Sanad.Visible = True
    End Sub
    ''' <summary>
    ''' Built on the same pattern as RENMENO_A_Tamir, over A_Afzayesh, but this list also shows the
    ''' print button.
    ''' </summary>
    Public Sub RENMENO_A_Afzayesh()
        MainTableName = "A_Afzayesh"
        MainCodeName = "Code_Afzayesh"
        xFind.New_List("Code_Afzayesh", "شماره", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Date_Afzayesh", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("T.Code_Amval", "کد اموال", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Pelak", "شماره پلاک")
        xFind.New_List("Name_Amval", "عنوان اموال")
        xFind.New_List("Price_Afzayesh", "مبلغ", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        xFind.New_List("case isnull(Code_S,-1) when -1 then '' else Code_S end", "سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("case isnull(Code_S,0) when 0 then 'موقت' when -1 then 'بدون سند' else 'قطعی' end", "وضعیت")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From A_Afzayesh  T Inner Join AT_Amval A On A.Code_Amval = T.Code_Amval  Where Code_Afzayesh > 0 " & Filter_SQL(False, "-1")
        SQL = SQL + " ORDER BY Code_Afzayesh  "
        MainName = MdiMainForm.Mt_A_Afzayesh.Name
        Me.Text = MdiMainForm.Mt_A_Afzayesh.Text
        Me.Width = 1000
        MSH.Initialize(SQL, , "5")
        cmd_Sanad.Visible = True
        cmdPrint.Visible = True
    End Sub
    ''' <summary>
    ''' Built on the same pattern as RENMENO_A_Tamir, over A_Forosh, with print shown. Code_Forosh
    ''' here is A_Forosh's key, not the seller code.
    ''' </summary>
    Public Sub RENMENO_A_Forosh()
        MainTableName = "A_Forosh"
        MainCodeName = "Code_Forosh"
        xFind.New_List("Code_Forosh", "شماره", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Date_Forosh", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("T.Code_Amval", "کد اموال", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Pelak", "شماره پلاک")
        xFind.New_List("Name_Amval", "عنوان اموال")
        xFind.New_List("Price_Forosh", "مبلغ", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        xFind.New_List("case isnull(Code_S,-1) when -1 then '' else Code_S end", "سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("case isnull(Code_S,0) when 0 then 'موقت' when -1 then 'بدون سند' else 'قطعی' end", "وضعیت")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From A_Forosh T Inner Join AT_Amval A On A.Code_Amval = T.Code_Amval  Where Code_Forosh > 0 " & Filter_SQL(False, "-1")
        SQL = SQL + " ORDER BY Code_Forosh  "
        MainName = MdiMainForm.Mt_A_Forosh.Name
        Me.Text = MdiMainForm.Mt_A_Forosh.Text
        Me.Width = 1000
        MSH.Initialize(SQL, , "5")
        cmd_Sanad.Visible = True
        cmdPrint.Visible = True
    End Sub
    ''' <summary>
    ''' Built on the same pattern as RENMENO_A_Tamir, over A_Zayeat, with print shown.
    ''' </summary>
    Public Sub RENMENO_A_Zayeat()
        MainTableName = "A_Zayeat"
        MainCodeName = "Code_Zayeat"
        xFind.New_List("Code_Zayeat", "شماره", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Date_Zayeat", "تاریخ", RALVELIN.Tools.Find_Object.Noe_Object.Date_S)
        xFind.New_List("T.Code_Amval", "کد اموال", RALVELIN.Tools.Find_Object.Noe_Object.Number_Int)
        xFind.New_List("Pelak", "شماره پلاک")
        xFind.New_List("Name_Amval", "عنوان اموال")
        xFind.New_List("Price_Zayeat", "مبلغ", RALVELIN.Tools.Find_Object.Noe_Object.Money)
        xFind.New_List("case isnull(Code_S,-1) when -1 then '' else Code_S end", "سند", RALVELIN.Tools.Find_Object.Noe_Object.Number_Real)
        xFind.New_List("case isnull(Code_S,0) when 0 then 'موقت' when -1 then 'بدون سند' else 'قطعی' end", "وضعیت")
        xFind.New_List_Custome(Custome_RENMENO(MainTableName))
        Dim SQL As String = "Select  " & Count_STR() & xFind.Select_SQL()
        SQL = SQL & " From A_Zayeat T Inner Join AT_Amval A On A.Code_Amval = T.Code_Amval Where Code_Zayeat > 0 " & Filter_SQL(False, "-1")
        SQL = SQL + " ORDER BY Code_Zayeat  "
        MainName = MdiMainForm.Mt_A_Zayeat.Name
        Me.Text = MdiMainForm.Mt_A_Zayeat.Text
        Me.Width = 1000
        MSH.Initialize(SQL, , "5")
        cmd_Sanad.Visible = True
        cmdPrint.Visible = True
    End Sub

    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Prints the record whose code is in column 0. Each kind goes to its own print routine,
        ' and kinds without a case print nothing.
        If MSH.RowCount < 1 Then Exit Sub
        Dim Active_ID As Long = Val(MSH.CurrentDataRow(0))
        Dim DS As New DataSet
        Dim Filde_Report As String = ""
        Dim Vorodi_Report As String = ""
        Dim Sql_report As New SqlClient.SqlDataAdapter

        Dim Noe_hesab As String = ""
        Dim Code_Hesab As String = ""

        Select Case Noe_form
            Case Z_SH.Noe_RENMENO.A_Tahvil
                MDL_Print_Tahvil(Me, Active_ID)
            Case Z_SH.Noe_RENMENO.A_Enteghal
                MDL_Print_Enteghal(Me, Active_ID, "A_Enteghal")
            Case Z_SH.Noe_RENMENO.A_Faktor
                MDL_Print_Faktor(Me, Active_ID)
            Case Z_SH.Noe_RENMENO.T_Amval
                Filde_Report = "AT_Amval"
                Vorodi_Report = "گزارش اموال"
                ' T_Amval goes through the generic report loader with "Where Code_Amval =" and the
                ' row's code, e.g. "Where Code_Amval =15".
                Mdl_Reprot_Load(Me, DS, Filde_Report, Vorodi_Report, " Where Code_Amval =" & Active_ID, , True, "AT_Amval", "-1")
            Case Z_SH.Noe_RENMENO.A_Afzayesh
                MDL_Print_Afzayesh(Me, Active_ID)
            Case Z_SH.Noe_RENMENO.A_Forosh
                MDL_Print_Forosh(Me, Active_ID, "A_Forosh")
            Case Z_SH.Noe_RENMENO.A_Zayeat
                MDL_Print_Zayeat(Me, Active_ID, "A_Zayeat")
            ' A_Tamir prints nothing.
            Case Z_SH.Noe_RENMENO.A_Tamir

        End Select
    End Sub
    ''' <summary>
    ''' For T_Amval this opens asset movement, and for the other kinds it creates or renumbers the
    ''' accounting voucher of the selected row.
    ''' </summary>
    Private Sub cmd_Sanad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Sanad.Click
        If MSH.RowCount < 1 Then Exit Sub
        If cmd_Sanad.Visible = False Then Exit Sub
        Dim Active_ID As Long = Val(MSH.CurrentDataRow(0))
        ' For T_Amval the button carries the caption set in RENMENO_T_Amval and opens Gardesh_Amval.
        ' It never touches vouchers here.
        If Noe_form = Z_SH.Noe_RENMENO.T_Amval Then
            Gardesh_Amval(Me, Active_ID)
        Else
            ' The voucher number is read by the column caption "سند", so that caption must stay
            ' the same in every RENMENO_ list that shows cmd_Sanad. Val gives 0 for a null, blank or
            ' zero cell, and all of these take the send-voucher branch.
            Dim Code_Sanad As Long = Val(RALVELIN_Public.Null_Load(Me.MSH.CurrentDataRow("سند")))
            ' Code_S of -1 displays as blank, so Val gives 0 and the row takes this send branch,
            ' the same as a row with no voucher.
            If Code_Sanad = 0 Then
                Dim Sharh_Sanad As String = ""
                ' Builds the voucher description from the record's own columns for each kind.
                ' A_Enteghal has no query, so frm_Sanad receives an empty description for it.
                Select Case Noe_form
                    Case Z_SH.Noe_RENMENO.A_Faktor
                        Sharh_Sanad = RALVELIN_Data.Find_Data(Me, "Select 'ورود اموال به انبار طي سند شماره' + ' ' + LTRIM(Code_F) + ' قبض ' + ltrim(SN_F) + ' مورخه ' + Date_F +' ' + Sharh_F from AT_Faktor Where Code_F = " & Active_ID)
                    Case Z_SH.Noe_RENMENO.A_Tahvil
                        Sharh_Sanad = RALVELIN_Data.Find_Data(Me, "Select ' تحويل اموال به ' + Name_Shobe + ' طي حواله شماره ' + LTRIM(Code_Tahvil) + ' مورخه '+ Date_Tahvil +' '+ Sharh_Tahvil from A_Tahvil T Inner Join AT_Personel F On T.Code_Personel = F.Code_Personel Inner Join AT_Shobe S On F.Code_Shobe = S.Code_Shobe  Where Code_Tahvil = " & Active_ID)
                    Case Z_SH.Noe_RENMENO.A_Enteghal
                    Case Z_SH.Noe_RENMENO.A_Tamir
                        Sharh_Sanad = RALVELIN_Data.Find_Data(Me, "Select 'تعمیرات اساسی طي سند شماره' + ' ' + LTRIM(Code_Tamir) + ' قبض ' + ltrim(SN_Tamir) + ' مورخه ' + Date_Tamir +' ' + Matn_Tamir from A_Tamir Where Code_Tamir = " & Active_ID)
                    Case Z_SH.Noe_RENMENO.A_Afzayesh
                        Sharh_Sanad = RALVELIN_Data.Find_Data(Me, "Select 'افزایش و کاهش قیمت طي سند شماره' + ' ' + LTRIM(Code_Afzayesh) + ' قبض ' + ltrim(SN_Afzayesh) + ' مورخه ' + Date_Afzayesh +' ' + Matn_Afzayesh from A_Afzayesh Where Code_Afzayesh = " & Active_ID)
                    Case Z_SH.Noe_RENMENO.A_Forosh
                        Sharh_Sanad = RALVELIN_Data.Find_Data(Me, "Select 'فروش کالا طي سند شماره' + ' ' + LTRIM(Code_Forosh ) + ' قبض ' + ltrim(SN_Forosh ) + ' مورخه ' + Date_Forosh  +' ' + Matn_Forosh  from A_Forosh  Where Code_Forosh  =" & Active_ID)
                    Case Z_SH.Noe_RENMENO.A_Zayeat
                        Sharh_Sanad = RALVELIN_Data.Find_Data(Me, "Select 'اسقاط اموال طي سند شماره' + ' ' + LTRIM(Code_Zayeat) + ' قبض ' + ltrim(SN_Zayeat) + ' مورخه ' + Date_Zayeat +' ' + Matn_Zayeat from A_Zayeat Where Code_Zayeat = " & Active_ID)
                End Select
                ' The list reloads once frm_Sanad closes, whatever it returns, so a new voucher
                ' number appears and MSH_SelectionChanged relabels the button.
                MDL_Form_Load(Me, New frm_Sanad(Active_ID, Noe_form, Me.Text, "", Sharh_Sanad), True, True)
                RENMENO()

            Else
                ' Val turns the typed text into a number, and empty or non-numeric input gives 0.
                Dim Sanad_Jadid As Long = Val(InputBox("لطفا شماره سند جدید را وارد کنید", Me.Text))
                If RALVELIN_Error.MDL_MsgBox("شماره سند حسابداری به " & Sanad_Jadid & " تبدیل شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Question, "ارتباط با حسابداری") = MsgBoxResult.Yes Then
                    ' 0 stores Null, which returns the row to the send branch. Typing 125 for row
                    ' 40 of A_Tamir runs "Update A_Tamir Set Code_S = 125 Where Code_Tamir =40".
                    Dim Command_SQL As String = "Update " & MainTableName & " Set Code_S = " & IIf(Sanad_Jadid = 0, "Null", Sanad_Jadid) & " Where " & MainCodeName & " =" & Active_ID
                    If RALVELIN_Data.Sql_Command(Me, Command_SQL) = True Then
                        RENMENO()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub MSH_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSH.SelectionChanged
        ' Keeps the cmd_Sanad caption in line with the branch that cmd_Sanad_Click will take,
        ' using the same 0 test on the "سند" column.
        If cmd_Sanad.Visible = False Then Exit Sub
        If MSH.RowCount = 0 Then Exit Sub
        If MSH.CurrentDataRow Is Nothing Then Exit Sub
        ' T_Amval keeps the fixed caption set in RENMENO_T_Amval.
        If Noe_form = Z_SH.Noe_RENMENO.T_Amval Then Exit Sub
        Dim Code_Sanad As Long = Val(RALVELIN_Public.Null_Load(Me.MSH.CurrentDataRow("سند")))
        If Code_Sanad = 0 Then
            cmd_Sanad.Text = "ارسال سند حسابداری"
        Else
            cmd_Sanad.Text = "اصلاح شماره سند"
        End If
    End Sub

End Class
