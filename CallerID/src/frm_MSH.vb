' Shows one of three tables in the MSH grid, picked by the Noe_RENMENO value given to the
' constructor, and sends grid actions to create, edit, delete, archive or print a row, or to pick
' one. RENMENO calls the routine for that type. The routine sets MainTableName and MainCodeName,
' registers searchable columns in xFind, builds the SELECT through Filter_SQL and passes it to
' MSH.Initialize. Those two fields hold values only after the first RENMENO call, which the
' constructor makes. Each successful change calls RENMENO again to rebuild the query and reload.
' In selection mode the picked row's first column goes to MdlsPoblic.MSH_Code.
Imports RALVELIN.Error
Imports RALVELIN.Public
Imports RALVELIN.Data
Imports RALVELIN.Chat
Imports RALVELIN.Tools
Imports CallerID.Z_SH

Imports CallerID.MdlsPoblic

Public Class frm_MSH

    ''' <summary>
    ''' RENMENO_S_User and RENMENO_T_Lines set this to a menu item's name. RENMENO_ST_Monasebat
    ''' leaves it as it was.
    ''' </summary>
    Dim MainName As String
    ''' <summary>
    ''' These are the table and key column of the listed rows, set by each RENMENO_ routine. The BGN
    ''' update, the delete call and the BGN filter clause use them, and they stay empty until
    ''' RENMENO first runs.
    ''' </summary>
    Dim MainTableName As String
    Dim MainCodeName As String
    ''' <summary>
    ''' This chooses the query routine in RENMENO, the edit dialog in SMN, the report in
    ''' cmdPrint_Click and the per-form permission key.
    ''' </summary>
    Dim Noe_form As Noe_RENMENO
    ''' <summary>
    ''' This is the caller's filter text. Filter_SQL joins it straight after each routine's "key
    ''' &gt; 0 " condition, with no connector added.
    ''' </summary>
    Dim SQL_Filter As String
    ''' <summary>
    ''' It collects the columns each RENMENO_ routine registers and turns them into the select list,
    ''' the search clause and the Find combo entries.
    ''' </summary>
    Private xFind As New Find_Object
    '-----------------------------------------------------------------------------------
    Public Function Count_STR() As String
        ' This text is placed right after "Select " and before xFind.Select_SQL in all three
        ' queries.
        Return "XXTTOOPP"
    End Function
    '-----------------------------------------------------------------------------------
    Private Function Filter_SQL(ByVal IS_Sub_Data As Boolean, Optional ByVal BGN_Filter As String = Nothing) As String
        ' Builds the WHERE tail in this order: the caller filter, the search clause from the Find
        ' text, then a BGN clause. Str_Kol and str_Kol_N are never assigned, and VB string
        ' concatenation treats Nothing as empty, so they add nothing.
        Dim Str_Kol As String = Nothing
        Dim str_Kol_N As String = Nothing
        Dim str_search As String = Nothing
        str_search = xFind.Find_SQL(MSH.Find_text)

        ' "-1" hides the BGN selector and adds no BGN clause. Nothing, which all three routines
        ' pass, builds for Lines the prefix " AND Lines.BGN " and lets MSH.BGN_STR complete it.
        ' Any other text is appended as given. An empty string also takes the Nothing branch,
        ' because VB compares it equal to Nothing.
        Select Case BGN_Filter
            Case "-1"   'BGN
                Me.MSH.BGN.Visible = False
                Return SQL_Filter + str_search + Str_Kol + str_Kol_N

            Case Nothing    'MainForm
                BGN_Filter = " AND " & MainTableName & ".BGN "
                Return SQL_Filter + str_search + Str_Kol + str_Kol_N & MSH.BGN_STR(BGN_Filter)

            Case Else
                Return SQL_Filter + str_search + Str_Kol + str_Kol_N + BGN_Filter
        End Select
    End Function
    '-----------------------------------------------------------------------------------
    Public Function Custome_RENMENO(ByVal MainTableName) As String
        ' Returns an empty string for every table, so each New_List_Custome call gets empty text.
        Return ""
    End Function
    '-----------------------------------------------------------------------------------
    Private Sub frm_MSH_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        MSH.Grid.Focus()
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    '-----------------------------------------------------------------------------------
    Sub New(ByVal Main_Noe As Noe_RENMENO, ByVal MainIsSelect As Boolean, ByVal SQL_Filter As String)
        ' This must run first, because the lines below reach into MSH, cmdSelect and cmdPrint.
        Call InitializeComponent()
        Call Mdl_GraphicLoad(Me, Me.Name, FormBorderStyle.None)

        Noe_form = Main_Noe
        MSH.xCon = RALVELIN_Data.Con
        ' cmdSelect's visibility acts as the selection-mode flag. Resize, DoubleClick, KeyDown and
        ' cmdSelect_Click all read it.
        Me.cmdSelect.Visible = MainIsSelect
        ' With print hidden, CMS_Opening disables the Print menu item.
        Me.cmdPrint.Visible = False
        ' SQL_Filter, the connection and cmdSelect.Visible must all be set before RENMENO, which
        ' builds the query and sizes the form.
        Me.SQL_Filter = SQL_Filter

        Call RENMENO()
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MSH.Grid.Focus()
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub frm_MSH_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The select button needs more room: RENMENO_ST_Monasebat sets Width 600, and with selection
        ' on, this raises it to 650.
        If Me.cmdSelect.Visible = True And Me.Width < 650 Then
            Me.Width = 650
        ElseIf Me.cmdSelect.Visible = False And Me.Width < 550 Then
            ' The 550 minimum is below the 600 and 800 widths the routines set, so only manual
            ' shrinking reaches it.
            Me.Width = 550
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub MSH_BGN_SelectedIndexChanged(ByVal sender As System.Object, ByVal BGN As Integer) Handles MSH.BGN_SelectedIndexChanged
        ' The list reloads first so Filter_SQL picks up the new selector value through
        ' MSH.BGN_STR. Viewing BGN 2 then gives the label that CmdBGN_Click maps to value 1; any
        ' other view gives the label for value 2.
        Call RENMENO()
        If BGN = 2 Then
            Me.CmdBGN.Text = "فعال سازی"
        Else
            Me.CmdBGN.Text = "بایگانی"
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub CmdBGN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBGN.Click
        Dim MSG As String = "بایگانی"
        ' The button label chooses the target. The default is 2, and the other label switches it
        ' to 1. For example, while viewing BGN 2 rows, confirming sets the current row back to 1.
        Dim BGN_Vala As Integer = 2
        If Me.CmdBGN.Text = "فعال سازی" Then
            MSG = "فعال سازی"
            BGN_Vala = 1
        End If

        If RALVELIN_Error.MDL_MsgBox(MSG & " شود؟", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            ' Val turns a non-numeric key into 0, a key the listings already hide with "> 0". The
            ' list reloads only when Sql_Command reports success.
            If RALVELIN_Data.Sql_Command(Me, "Update " & MainTableName & " Set BGN = " & BGN_Vala & " Where " & MainCodeName & " = " & Val(Me.MSH.CurrentDataRow(0)), True, "", Nothing) = True Then
                '----
                Call RENMENO()
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        ' In selection mode a double-click picks the row; otherwise it opens the row for editing.
        If Me.cmdSelect.Visible = True Then
            Call cmdSelect_Click(Me.cmdSelect, Nothing)
        Else
            Call CmdEdit_Click(Me.CmdEdit, Nothing)
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub DGW_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter always goes to cmdSelect_Click, which returns at once outside selection
            ' mode. So outside selection mode Ctrl+Enter does nothing and plain Enter edits.
            If e.Control = True Then
                Call cmdSelect_Click(Me.cmdSelect, Nothing)
            ElseIf Me.cmdSelect.Visible = True Then
                Call cmdSelect_Click(Me.cmdSelect, Nothing)
            Else
                Call CmdEdit_Click(Me.CmdEdit, Nothing)
            End If
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' Nothing is picked unless selection mode is on, the grid has rows and the current first
        ' cell holds a value.
        If Me.cmdSelect.Visible = False Then : Exit Sub : End If
        If MSH.RowCount < 1 Then : Exit Sub : End If
        If MSH.CurrentValue(0) Is Nothing Then : Exit Sub : End If '------- MSH.Code

        ' The picked code is published through the shared MdlsPoblic.MSH_Code field, and the OK
        ' DialogResult signals the pick.
        MdlsPoblic.MSH_Code = CInt(MSH.CurrentValue(0))
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MSH.RowCount < 1 Then : Exit Sub : End If
        ' Rows whose first value is not above zero are skipped, the same rule the edit path uses.
        If MSH.CurrentValue(0) > 0 Then
            If RALVELIN_User.Mdl_User_Delete = False Then : Exit Sub : End If

            ' Every Noe_form value takes the Case Else path here.
            Select Case Noe_form
                Case Else
                    If RALVELIN_Data.MsgBox_Delete(Me, MainTableName, MainCodeName, Val(MSH.CurrentDataRow(0)), "", "", True, False) = True Then
                        ' The log entry records the deleted key and the form title, and is written
                        ' only after MsgBox_Delete returns True.
                        Call RALVELIN_Public.User_Log(RALVELIN_Public.User.ZS_User_Log.Deleted, Val(MSH.CurrentDataRow(0)), Me.Text)
                        Call RENMENO()
                    End If
            End Select

        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub TMI_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_New.Click, TMI_Print.Click, TMI_Delet.Click, TMI_Edit.Click
        ' The clicked menu item is matched by name, so each handled item must keep the same Name
        ' it is compared against below.
        Dim TMI As Object = sender.name
        Select Case TMI
            Case TMI_Delet.Name : Call cmdDelete_Click(Me.cmdDelete, Nothing)
            Case TMI_Edit.Name : Call CmdEdit_Click(Me.CmdEdit, Nothing)
            Case TMI_New.Name : Call CmdNew_Click(Me.CmdEdit, Nothing)
            Case TMI_Print.Name : Call cmdPrint_Click(Me.CmdEdit, Nothing)
        End Select
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub CMS_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS.Opening
        ' Items are only ever disabled here, never re-enabled. An item mirrors its button's state
        ' at the moment the menu opens.
        If Me.CmdEdit.Enabled = False Or Me.CmdEdit.Visible = False Then
            Me.TMI_Edit.Enabled = False
        End If
        If Me.CmdNew.Enabled = False Or Me.CmdNew.Visible = False Then
            Me.TMI_New.Enabled = False
        End If
        If Me.cmdDelete.Enabled = False Or Me.cmdDelete.Visible = False Then
            Me.TMI_Delet.Enabled = False
        End If
        If Me.cmdPrint.Enabled = False Or Me.cmdPrint.Visible = False Then
            Me.TMI_Print.Enabled = False
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If MSH.RowCount < 1 Then : Exit Sub : End If
        ' Val turns the first column of the current row into the key used in the report filter.
        Dim Code As Long = Val(MSH.CurrentDataRow.Item(0))

        Dim Da As SqlClient.SqlDataAdapter
        Dim Ds As New DataSet
        Dim TableNameREP As String = ""
        Dim TableFarsiNameREP As String = ""

        Da = New SqlClient.SqlDataAdapter
        Dim SQL As String = ""
        Dim Subset As String = ""

        ' Only CI_Line produces a report: C_Cart filtered by customer code. With key 12 the filter
        ' is " Where Code_CU =12". Other form types print nothing.
        Select Case Noe_form
            Case Noe_RENMENO.CI_Line
                TableNameREP = "C_Cart"
                TableFarsiNameREP = "کارتکس مشتریین"
                Call Mdl_Reprot_Load(Me, Ds, TableNameREP, TableFarsiNameREP, " Where Code_CU =" & Code, True)
        End Select
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If RALVELIN_User.Mdl_User_New = False Then : Exit Sub : End If
        ' Two checks apply: the general new permission, then the per-form permission keyed by the
        ' Noe_RENMENO name.
        If RALVELIN_User.Mdl_User_FormS(Noe_form.ToString, True) = False Then : Exit Sub : End If

        SMN()
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If MSH.RowCount < 1 Then : Exit Sub : End If
        ' A row is edited only when its first value is above zero, and then only after both the
        ' edit permission and the per-form permission pass.
        If MSH.CurrentValue(0) > 0 Then
            If RALVELIN_User.Mdl_User_Edit = False Then : Exit Sub : End If
            If RALVELIN_User.Mdl_User_FormS(Noe_form.ToString, True) = False Then : Exit Sub : End If

            SMN(Val(MSH.CurrentDataRow(0)))
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub SMN(Optional ByVal Edit_Code As Long = 0)
        ' An Edit_Code of 0, the default from CmdNew_Click, goes to the dialog constructor for a
        ' new record; a key above zero comes from CmdEdit_Click.
        Dim frm_New As Object = Nothing

        Select Case Noe_form
            Case Noe_RENMENO.User_Setting
                frm_New = New frm_ST_User(Edit_Code)
            Case Noe_RENMENO.CI_Line
                frm_New = New frm_T_Lines(Edit_Code)
            Case Noe_RENMENO.ST_Taghvim
                frm_New = New frm_ST_Taghvim(Edit_Code)
        End Select

        ' Only a Yes result from MDL_Form_Load disposes the dialog and reloads the list.
        If MDL_Form_Load(Me, frm_New, False, True) = Windows.Forms.DialogResult.Yes Then
            frm_New.Dispose()
            Call RENMENO()
        End If
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub RENMENO()
        ' Any error raised by the chosen RENMENO_ routine is reported here with the form title, and
        ' the Find list refill below is then skipped.
        On Error GoTo Err_RENMENO
        ' Each branch rebuilds MainTableName, MainCodeName and the query before MSH reloads.
        Select Case Noe_form
            Case Noe_RENMENO.ST_Taghvim
                Call RENMENO_ST_Monasebat()
            Case Noe_RENMENO.User_Setting
                Call RENMENO_S_User()
            Case Noe_RENMENO.CI_Line
                Call RENMENO_T_Lines()
        End Select
        ' The Find combo is refilled after the query is built, so it lists the columns just
        ' registered in xFind.
        xFind.Fill_Find(MSH.CMB_Find)
        Exit Sub

Err_RENMENO:
        Call RALVELIN_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text, True, "")
        Exit Sub
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub RENMENO_ST_Monasebat()
        ' Unlike the other two routines, this one does not set Me.Text or MainName.
        MainTableName = "ST_Taghvim"
        MainCodeName = "ID_STG"
        xFind.New_List("ID_STG", "کد", True, True)
        ' A SQL expression stands in for a column here, so the grid and search both use the last
        ' five characters of Date_STG.
        xFind.New_List("right(Date_STG,5)", "تاریخ", False, True)
        xFind.New_List("Name_Noe_STG", "نوع مناسبت", False, True)
        xFind.New_List("Name_Noe_Tatil", "نوع تعطیلی", False, True)
        xFind.New_List("Matn", "توضیحات", False, True)

        xFind.New_List_Custome(Custome_RENMENO(MainTableName))

        ' For example, the query reads "Select " + Count_STR() + select list + " From ST_Taghvim
        ' Where ID_STG > 0 " + filter + " ORDER BY ID_STG ".
        Dim SQL As String = "Select " & Count_STR() & xFind.Select_SQL
        SQL = SQL & " From ST_Taghvim Where ID_STG > 0 " & Filter_SQL(False, Nothing)
        SQL = SQL & " ORDER BY  ID_STG "

        Me.Width = 600

        MSH.Initialize(SQL, False, "", "", "", 0)
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub RENMENO_S_User()
        MainTableName = "User_Setting"
        MainCodeName = "Code_User"
        xFind.New_List("Code_User", "كد كاربر", True, True)
        xFind.New_List("Name_User", "نام كاربر", False, True)
        xFind.New_List("Mobile_User", "همراه", False, True)
        xFind.New_List("Email_User", "آدرس ايميل", False, True)

        xFind.New_List_Custome(Custome_RENMENO(MainTableName))

        Dim SQL As String = "Select " & Count_STR() & xFind.Select_SQL
        SQL = SQL & "  From User_Setting Where Code_User > 0 " & Filter_SQL(False, Nothing)
        SQL = SQL & " ORDER BY  Code_User "

        ' The title and MainName come from the main form's menu item for this list.
        MainName = MdiMainForm.Mt_ST_U_Tarif.Name
        Me.Text = MdiMainForm.Mt_ST_U_Tarif.Text
        ' At 800 the width is above both Resize minimums, so no adjustment follows.
        Me.Width = 800
        MSH.Initialize(SQL, False, "", "", "", 0)
    End Sub
    '-----------------------------------------------------------------------------------
    Public Sub RENMENO_T_Lines()
        MainTableName = "Lines"
        MainCodeName = "Code_Line"
        ' In each routine only the key column is registered with True as the third argument.
        xFind.New_List("Code_Line", "کد", True, True)
        xFind.New_List("Name_Line", "نام", False, True)

        xFind.New_List_Custome(Custome_RENMENO(MainTableName))

        Dim SQL As String = "Select " & Count_STR() & xFind.Select_SQL
        SQL = SQL & " From Lines Where Code_Line > 0 " & Filter_SQL(False, Nothing)
        SQL = SQL & " ORDER BY  Code_Line "

        MainName = MdiMainForm.Mt_T_Lines.Name
        Me.Text = MdiMainForm.Mt_T_Lines.Text
        Me.Width = 600
        MSH.Initialize(SQL, False, "", "", "", 0)
    End Sub

End Class
