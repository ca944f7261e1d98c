' Edits one dynamic-form table definition: a JSON setting row in FM_Table, plus a grid (MSH)
' listing that table's field rows from FM_Object. Without a name, Load inserts a placeholder
' FM_Table row under a temporary name and sets IS_NEW, so that row is deleted again on closing
' unless S_Data has saved it first. With a name, Load fills the text boxes from the stored JSON
' and fills the grid. Fields are added or edited through frm_FM_Filde, after which the grid is
' reloaded. Name_Table is the shared key that every query here filters on.
Imports RALVELIN.Data.Databank
Imports RALVELIN.[Error]
Imports RALVELIN.Public

Public Class frm_FM_Table
    ''' <summary>
    ''' Holds the FM_Table row key and the FM_Object filter, set either in New (prefixed) or in Load
    ''' (temporary name).
    ''' </summary>
    Private Name_Table As String
    ''' <summary>
    ''' True only from the placeholder insert in Load until S_Data succeeds; while it holds,
    ''' FormClosing deletes the row.
    ''' </summary>
    Dim IS_NEW As Boolean
    Dim FM_View_List1 As New FM_View_List(Me, Nothing, Nothing, Nothing)
    Public Sub New(ByVal Name_Table As String)
        InitializeComponent()
        ' The parameter shadows the field, so the "Table_" prefix is added before the name is
        ' stored; "Orders" is kept as "Table_Orders". No name (a new table) stays Nothing.
        If Name_Table <> Nothing Then Name_Table = "Table_" + Name_Table
        Me.Name_Table = Name_Table
        Me.BackColor = zForm_BackColor
        CmdSave.BackColor = zcmd_BackColor
        CmdExit.BackColor = zcmd_BackColor

        MSH.TOPCOUNT_List.Visible = False 'کادر جستجو
        MSH.BGN.Visible = False

    End Sub

    Private Sub frm_Accounting_Voucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Me.Name_Table = Nothing Then
            IS_NEW = True
            ' The placeholder row is inserted at once so the table exists under Name_Table; if the
            ' insert fails, Load exits before the name box is filled.
            Me.Name_Table = E_Public.Get_TMP_Name("TMP_FM_Table", False)
            Dim SQL As String = "INSERT INTO FM_Table([Name])VALUES(@Name)"
            Dim xParams As New RALVELIN_ParametrCollection
            xParams.Add("@Name", SqlDbType.VarChar, Me.Name_Table, False, 0)
            If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, xParams.Params, True) = False Then Exit Sub

        Else
            L_Data()
            Load_MSH()
        End If
        ' Runs after L_Data too, so it overwrites the name read from the JSON; every "FM_" is
        ' removed, e.g. "Table_FM_Orders" shows as "Table_Orders".
        TXT_Name.Text = Me.Name_Table.Replace("FM_", "")

    End Sub
    Public Sub L_Data()
        Dim OBJ As New FM_Table
        ' When the JSON cannot be loaded the boxes stay empty, but Load still goes on to Load_MSH,
        ' since this Sub returns no result.
        If OBJ.LoadJSon(Me, Me.Name_Table) = False Then Exit Sub
        TXT_Name.Text = OBJ.Name
        TXT_Onvan.Text = OBJ.Caption
        TXT_SH_Code.Text = OBJ.Code_Name
        TXT_SH_Name.Text = OBJ.Captin_Name
        TXT_Menu.Text = OBJ.Menu_Name
    End Sub

    Private Sub frm_Accounting_Voucher_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IS_NEW Then
            Dim xParams As New RALVELIN_ParametrCollection
            xParams.Add("@Name", SqlDbType.VarChar, Me.Name_Table, False, 0)
            ' The result is ignored here: closing goes on even if the placeholder cannot be
            ' deleted.
            E_Data.ExecuteNonquery(Me, "DELETE FM_Table WHERE [Name]=@Name", CommandType.Text, xParams.Params, True)

        End If
        Dispose()
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Dispose()
    End Sub
    Private Sub Find_MSHick() Handles MSH.RENMENO
        Load_MSH()
    End Sub
    Private Sub _Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        MSH.Grid.Focus()
    End Sub
    Private Sub _Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click, MSH.Click
        BringToFront()
    End Sub

    Private Sub MSH_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        CmdEdit_Click(CmdEdit, Nothing)
    End Sub

    Private Sub MSH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then CmdEdit_Click(CmdEdit, Nothing)
    End Sub

    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' An empty grid has no current row to read.
        If MSH.RowCount < 1 Then Exit Sub
        ' Column 0 is ID, since Load_MSH selects it first.
        If MSH.CurrentValue(0) > 0 Then
            If E_Error.MDL_MsgBox("آیا از حذف فیلد  " + MSH.CurrentValue("کد") + " از جدول مطمئن هستید؟", RALVELIN_Error.Noe_Msgbox.YesNO) <> MsgBoxResult.Yes Then Exit Sub
            Dim SQL As String = "DELETE FM_Object WHERE Name_Table=@Table_Name AND ID=@ID"
            Dim xParams As New RALVELIN_ParametrCollection
            xParams.Add("@Table_Name", SqlDbType.VarChar, Me.Name_Table, False, 0)
            ' The ID is sent as VarChar, taken by column name rather than by position.
            xParams.Add("@ID", SqlDbType.VarChar, MSH.CurrentValue("ID"), False, 0)
            If Not E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, xParams.Params, True) Then Exit Sub
            ' The log reads the grid's current row before Load_MSH refreshes it, so it still holds
            ' the deleted field's ID.
            E_Public.User_Log(User.ZS_User_Log.Delete, Val(Me.MSH.CurrentDataRow("ID")), Me.Text)

            Load_MSH()

        End If
    End Sub
    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        Dim ID As String = Nothing
        ' ID starts as Nothing, and the grid is reloaded only if it is set once the editor has
        ' been constructed with it.
        Dim spent As New frm_FM_Filde(Name_Table, ID)
        If ID = Nothing Then Exit Sub
        Load_MSH()

    End Sub
    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If MSH.RowCount < 1 Then Exit Sub
        ' Column 0 is ID; the field editor takes the field's JSON.
        If MSH.CurrentValue(0) > 0 Then
            ' Here ID carries the field's JSON, not its numeric ID.
            Dim ID As String = MSH.CurrentValue("JSON_Object")
            Dim spent As New frm_FM_Filde(Name_Table, ID)
            If ID = Nothing Then Exit Sub
            Load_MSH()
        End If
    End Sub
    Private Sub Load_MSH()
        ' The aliases are the grid headers. ID must stay the first column, because edit and delete
        ' read it by position. The fields are the FM_Object rows frm_FM_Filde.Save_Column keeps.
        Dim SQL As String = "SELECT ID,Name as 'کد',View_Index as 'ترتیب',JSON_Object"
        SQL += " FROM FM_Object"
        ' Name_Table is placed in the text with quotes doubled, e.g. O'Brien becomes O''Brien;
        ' IS_Tree=0 leaves out tree rows.
        SQL += " WHERE IS_Tree=0 AND Name_Table='" + Name_Table.Replace("'", "''") + "'"
        Dim TMP As New DataTable
        E_Data.Open_Data(Me, TMP, SQL, True)
        MSH.Initialize_DB(TMP, False, "", "", "")
        MSH.Columns("ID").Visible = False
        MSH.Columns("JSON_Object").Visible = False
    End Sub
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Boxes are checked in this order, and the first one that fails stops the save.
        If TXT_Onvan.Check_Validate(Nothing) = False Then Exit Sub
        If TXT_Name.Check_Validate(Nothing) = False Then Exit Sub
        If TXT_SH_Code.Check_Validate(Nothing) = False Then Exit Sub
        If TXT_SH_Name.Check_Validate(Nothing) = False Then Exit Sub

        ' Setting DialogResult closes the form when it is shown modally.
        If S_Data() Then DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    Public Function S_Data() As Boolean
        ' TXT_Name goes into the JSON only; the row key stays Name_Table, so editing the name box
        ' does not rename the row.
        Dim OBJ As New FM_Table(TXT_Name.Text, TXT_Onvan.Text, TXT_SH_Code.Text, TXT_SH_Name.Text, TXT_Menu.Text)
        Dim DT As String = Newtonsoft.Json.JsonConvert.SerializeObject(OBJ)
        ' The row is written anew, so a table saved for the first time is registered as well.
        Dim SQL As String = "DELETE FM_Table WHERE [Name]=@Name INSERT INTO FM_Table([Name],Setting) VALUES(@Name,@Setting)"
        Dim xParams As New RALVELIN_ParametrCollection
        xParams.Add("@Setting", SqlDbType.VarChar, DT, False, 0)
        xParams.Add("@Name", SqlDbType.VarChar, Name_Table, False, 0)
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, xParams.Params, True) = False Then Return False
        ' A saved table is no longer a placeholder for closing to delete.
        IS_NEW = False
        Return True
    End Function

    Private Sub cmd_Perview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_Perview.Click
        ' ID_Code -1: the form is shown without loading or saving a record.
        Dim xFm As New frm_FM_New(Me.Name_Table, -1, "", "", False)
        xFm.ShowDialog()


    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The list is loaded for this table before frm_MSH receives it.
        FM_View_List1.Load_Object(Name_Table)
        Dim spent As New frm_MSH(Me, FM_View_List1, Name_Table, True, "")

    End Sub
End Class
