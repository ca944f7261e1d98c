''' <summary>
''' Edits one R_S_Jalase record together with two child lists, users (R_S_Jalase_U) and contacts
''' (R_S_Jalase_C), which are held in memory as the single tables of DBL and DBL2. On load both
''' tables get the same six columns. When TableCode is above 0, L_data fills the header controls and
''' both lists from the database; otherwise empty grids are bound. The add, edit and delete buttons
''' change only the in-memory rows, and each one rebinds its grid through RENMENO. The database is
''' written only when CmdSave_Click calls S_Data, which sends one batch that writes the header,
''' replaces every child row and updates R_Jalase.
''' </summary>
Public Class frm_C_S_Jalase
    Inherits RALVELIN.Tools.Form
    ''' <summary>
    ''' The caller sets TableCode before the form loads. Frm_Load compares it numerically with 0,
    ''' and L_data and S_Data concatenate it straight into their SQL text.
    ''' </summary>
    Public TableCode, TableName As String
    ''' <summary>
    ''' Becomes True only after L_data finds the header row. It makes S_Data send an UPDATE instead
    ''' of an INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
    ''' <summary>
    ''' DBL feeds DGW with user rows and DBL2 feeds DGW2 with contact rows. At save time they are
    ''' the only source for the child inserts.
    ''' </summary>
    Dim DBL As New DataSet, DBL2 As New DataSet
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' Passing False hides CmdSave, so the form cannot be saved through its button.
    ''' </summary>
    Public Sub New(Optional ByVal Save_Visible As Boolean = True)
        InitializeComponent()
        CmdSave.Visible = Save_Visible
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These defaults hold for a new record. L_data overwrites them when it finds the stored
        ' row.
        COM_Mahr.SelectedIndex = 0
        Z_Date1.Text = MeDate
        ' Clearing first means a second Load on the same instance does not try to add another
        ' table named "RENMENO" to the set.
        DBL.Tables.Clear()
        DBL2.Tables.Clear()
        ' Column order is fixed. S_Data, the edit handlers and RENMENO read columns by position 0 to
        ' 5, and RENMENO binds the table by the name "RENMENO".
        DBL.Tables.Add("RENMENO")
        DBL.Tables(0).Columns.Add("رديف")
        DBL.Tables(0).Columns.Add("كد پرسنل")
        DBL.Tables(0).Columns.Add("نام پرسنل")
        DBL.Tables(0).Columns.Add("فوريت")
        DBL.Tables(0).Columns.Add("توضيحات")
        DBL.Tables(0).Columns.Add("f")
        DBL2.Tables.Add("RENMENO")
        DBL2.Tables(0).Columns.Add("رديف")
        DBL2.Tables(0).Columns.Add("كد مخاطب")
        DBL2.Tables(0).Columns.Add("نام مخاطب")
        DBL2.Tables(0).Columns.Add("فوريت")
        DBL2.Tables(0).Columns.Add("توضيحات")
        DBL2.Tables(0).Columns.Add("f")
        If TableCode > 0 Then
            L_data()
        Else
            ' Even with no rows, the grids are bound so that RENMENO can set widths on their six
            ' columns.
            RENMENO(DGW, DBL)
            RENMENO(DGW2, DBL2)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Only Z_SH1 is checked. S_Data then uses its ID, not its text.
        If Z_SH1.Text = "" Then
            RALVELIN_Error.EmptyError(Z_SH1, Z_SH1.Caption, "")
        Else
            S_Data()
        End If
    End Sub
    ''' <summary>
    ''' Pressing Enter moves focus along Z_SH1, Z_Date1, txtMatn and CmdSave, and COM_Mahr also
    ''' jumps to txtMatn. The two Z_ controls report keys through Z_KeyLost rather than KeyPress.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_SH1.Z_KeyLost, Z_Date1.Z_KeyLost, COM_Mahr.KeyPress, txtMatn.KeyPress
        Select Case sender.Name
            Case Z_SH1.Name
                If e.KeyChar = Chr(13) Then
                    MouseKeybord.Focus_(Z_Date1)
                End If
            Case Z_Date1.Name
                If e.KeyChar = Chr(13) Then
                    MouseKeybord.Focus_(txtMatn)
                End If
            Case COM_Mahr.Name
                If e.KeyChar = Chr(13) Then
                    MouseKeybord.Focus_(txtMatn)
                End If
            Case txtMatn.Name
                If e.KeyChar = Chr(13) Then
                    MouseKeybord.Focus_(CmdSave)
                End If
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.Enter
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.Leave
        Mdl_LostFocus(sender, True)
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim RST As New DataSet
        If Not RALVELIN_Data.Open_Data(Me, RST, "Select * from R_S_Jalase Where Code_S_Jalase =" & TableCode, Nothing, "DB") Then Exit Sub
        Dim Dtb As DataTable = RST.Tables(0)
        ' When no header row exists, EditMode stays False, so a later save inserts a new record
        ' instead of updating one.
        If Dtb.Rows.Count = 0 Then Exit Sub
        EditMode = True
        Z_SH1.ID = Dtb.Rows(0)("Code_Jalase")
        ' The stored security value is used directly as the combo box index, so it must fall
        ' inside the list's range.
        COM_Mahr.SelectedIndex = Dtb.Rows(0)("Security_S_Jalase")
        Z_Date1.Text = Dtb.Rows(0)("Date_S_Jalase").ToString
        txtMatn.Text = Dtb.Rows(0)("Matn_S_Jalase").ToString
        Dtb.Dispose()
        RST.Dispose()
        Dim RST1 As New DataSet, I As Integer
        If Not RALVELIN_Data.Open_Data(Me, RST1, "Select Code_User,dbo.Get_Name_User(Code_User) as Name_U, dbo.Get_Foriat(Fori_S_Jalase_U),Matn_S_Jalase_U,Fori_S_Jalase_U from R_S_Jalase_U Where Code_S_Jalase =" & TableCode, Nothing, "DB") Then Exit Sub
        Dim DtbU As DataTable = RST1.Tables(0)
        For I = 0 To DtbU.Rows.Count - 1
            ' The running number starts at 1. For example, the third returned row (I = 2) shows 3
            ' in the first column.
            Dim BLF As Object() = {I + 1, DtbU.Rows(I).Item(0), DtbU.Rows(I).Item(1).ToString, DtbU.Rows(I).Item(2), DtbU.Rows(I).Item(3).ToString, DtbU.Rows(I).Item(4)}
            DBL.Tables(0).Rows.Add(BLF)
        Next
        DtbU.Dispose()
        RST.Dispose()

        Dim RSTz As New DataSet
        ' This query selects by column name, so the loop below maps the fields by name rather than
        ' by position.
        If Not RALVELIN_Data.Open_Data(Me, RSTz, "Select R_S_Jalase_C.*,dbo.Get_Name_CRM(Code_CRM) as [Name_CRM], dbo.Get_Foriat(Fori_S_Jalase_C) as Name_Fori from R_S_Jalase_C Where Code_S_Jalase =" & TableCode, Nothing, "DB") Then Exit Sub
        Dim DtbZ As DataTable = RSTz.Tables(0)
        For I = 0 To DtbZ.Rows.Count - 1
            Dim BLF As Object() = {I + 1, DtbZ.Rows(I).Item("Code_CRM"), DtbZ.Rows(I).Item("Name_CRM"), DtbZ.Rows(I).Item("Name_Fori"), DtbZ.Rows(I).Item("Matn_S_Jalase_C"), DtbZ.Rows(I).Item("Fori_S_Jalase_C")}
            DBL2.Tables(0).Rows.Add(BLF)
        Next
        DtbZ.Dispose()
        ' Both grids are bound only after both tables are filled. An early exit above leaves them
        ' unbound.
        RENMENO(Me.DGW, DBL)
        RENMENO(Me.DGW2, DBL2)
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Returns False when the batch command fails. It returns True only after the save event is
    ''' logged and DialogResult is set to Yes.
    ''' </summary>
    Private Function S_Data() As Boolean
        Dim SQL_STR As String = ""
        ' The value from Max_Data is kept as the key only for an insert. In edit mode it is
        ' replaced by TableCode.
        Dim CodeS_Jalase As Long = RALVELIN_Data.Max_Data(Me, "R_S_Jalase", "Code_S_Jalase", 1)
        If EditMode Then
            CodeS_Jalase = Val(TableCode)
            SQL_STR &= " Update R_S_Jalase Set"
            SQL_STR &= " Code_Jalase = " & Z_SH1.ID

            SQL_STR &= ",Security_S_Jalase =" & COM_Mahr.SelectedIndex
            ' Single quotes are doubled so that the text fits inside a SQL string literal. For
            ' example, O'Neil becomes 'O''Neil'.
            SQL_STR &= ",Date_S_Jalase ='" & Replace(Z_Date1.Text, "'", "''") & "'"
            SQL_STR &= ",Matn_S_Jalase='" & Replace(txtMatn.Text, "'", "''") & "'"
            SQL_STR &= ",Time_S_Jalase=Getdate()"
            SQL_STR &= ",Code_User=" & RALVELIN_User.z_User.Code_User
            ' Every save, new or edited, resets Is_Read to 0 and BGN to 1.
            SQL_STR &= ",Is_Read=0"
            SQL_STR &= ",BGN=1 "
            SQL_STR &= "Where Code_S_Jalase= " & CodeS_Jalase
        Else
            CodeS_Jalase = RALVELIN_Data.Max_Data(Me, "R_S_Jalase", "Code_S_Jalase", 1)
            SQL_STR &= " INSERT INTO R_S_Jalase (Code_S_Jalase,Code_Jalase,Security_S_Jalase,Date_S_Jalase, Matn_S_Jalase,Time_S_Jalase,Code_User,Is_Read, BGN) VALUES ("
            SQL_STR &= CodeS_Jalase
            SQL_STR &= "," & Z_SH1.ID
            SQL_STR &= "," & COM_Mahr.SelectedIndex
            SQL_STR &= ",'" & Replace(Z_Date1.Text, "'", "''") & "'"
            SQL_STR &= ",'" & Replace(txtMatn.Text, "'", "''") & "'"
            SQL_STR &= ",Getdate()"
            SQL_STR &= "," & RALVELIN_User.z_User.Code_User
            SQL_STR &= ",0,1)"
        End If

        ' The child rows are replaced wholesale: all rows for this code are deleted, then
        ' reinserted from the grids. Rows removed in a grid therefore disappear from the database.
        ' All statements are joined with ";" into one batch for Sql_Command.
        SQL_STR &= "; Delete From R_S_Jalase_U Where Code_S_Jalase =" & CodeS_Jalase
        SQL_STR &= "; Delete From R_S_Jalase_C Where Code_S_Jalase =" & CodeS_Jalase

        For I As Integer = 0 To DBL.Tables(0).Rows.Count - 1
            SQL_STR &= "; insert into R_S_Jalase_U (Code_S_Jalase, Code_User, Fori_S_Jalase_U, Matn_S_Jalase_U,    Code_User_N,Date_Jalase_U,Matn_U2,  Is_Read,BGN) VALUES ("
            SQL_STR &= CodeS_Jalase
            ' Column 1 holds the code and column 5 holds the hidden urgency code. Both are
            ' inserted without quotes, so they are expected to be numbers.
            SQL_STR &= "," & DBL.Tables(0).Rows(I).Item(1)
            SQL_STR &= "," & DBL.Tables(0).Rows(I).Item(5)
            SQL_STR &= ",'" & Replace(DBL.Tables(0).Rows(I).Item(4).ToString, "'", "''") & "'"
            ' The follow-up columns (Code_User_N, Date_Jalase_U, Matn_U2) are not on this form.
            SQL_STR &= ",Null,Null,Null,0,1)"
        Next

        For I As Integer = 0 To DBL2.Tables(0).Rows.Count - 1
            SQL_STR &= "; insert into R_S_Jalase_C (Code_S_Jalase, Code_CRM, Fori_S_Jalase_C, Matn_S_Jalase_C,     Code_User_N,Date_Jalase_U,Matn_U2,    Is_Read, BGN) VALUES ("
            SQL_STR &= CodeS_Jalase
            SQL_STR &= "," & DBL2.Tables(0).Rows(I).Item(1)
            SQL_STR &= "," & DBL2.Tables(0).Rows(I).Item(5)
            SQL_STR &= ",'" & Replace(DBL2.Tables(0).Rows(I).Item(4).ToString, "'", "''") & "'"
            SQL_STR &= ",Null,Null,Null,0,1)"
        Next

        ' In the same batch, the parent R_Jalase row chosen in Z_SH1 gets BGN = 5 and BGM_Jalase =
        ' 1.
        SQL_STR &= "; Update R_Jalase Set BGN = 5,BGM_Jalase = 1 Where Code_Jalase = " & Z_SH1.ID
        If Not RALVELIN_Data.Sql_Command(Me, SQL_STR, True, "", Nothing) Then Return False
        ' The event is logged only after the batch succeeds, and it carries the code of the saved
        ' record.
        Mdls_Event.Event_Save(Me, CRM.Event_Class.Event_Type.Jalase_Paper, CodeS_Jalase)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
    End Function

    ''' <summary>
    ''' The new row's number is the count plus one. With two rows present, the new row gets 3.
    ''' </summary>
    Private Sub cmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSNew.Click
        Dim Frm As New frm_C_S_J_User
        Dim BLF(5) As Object
        BLF(0) = DBL.Tables(0).Rows.Count + 1
        If Frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            BLF(1) = Frm.xID
            BLF(2) = Frm.xName
            ' xLozom fills the visible urgency column 3. xFori fills the hidden column 5, which is
            ' the value S_Data saves.
            BLF(3) = Frm.xLozom
            BLF(4) = Frm.xMatn
            BLF(5) = Frm.xFori
            DBL.Tables(0).Rows.Add(BLF)
            RENMENO(Me.DGW, DBL)
        End If
        Frm.Dispose()
    End Sub
    Private Sub cmdSNew2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSNew2.Click
        Dim Frm As New frm_C_S_J_Contact
        Dim BLF(5) As Object
        BLF(0) = DBL2.Tables(0).Rows.Count + 1
        If Frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            BLF(1) = Frm.xID
            BLF(2) = Frm.xName
            BLF(3) = Frm.xLozom
            BLF(4) = Frm.xMatn
            BLF(5) = Frm.xFori
            DBL2.Tables(0).Rows.Add(BLF)
            RENMENO(Me.DGW2, DBL2)
        End If
        Frm.Dispose()
    End Sub
    Private Sub cmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSEdit.Click
        If DGW.CurrentRow Is Nothing Then Exit Sub
        ' The DataTable row behind the current grid row is edited, whatever the grid's order.
        Dim I As Integer = DBL.Tables(0).Rows.IndexOf(DirectCast(DGW.CurrentRow.DataBoundItem, DataRowView).Row)
        Dim BLF(5) As Object
        Dim Frm As New frm_C_S_J_User
        BLF(0) = I
        ' The dialog is filled with the row's current values, so pressing Yes without changes
        ' writes them back as they were.
        Frm.xID = DBL.Tables(0).Rows(I)(1)
        Frm.xName = DBL.Tables(0).Rows(I)(2)
        Frm.xLozom = DBL.Tables(0).Rows(I)(3)
        Frm.xMatn = DBL.Tables(0).Rows(I)(4)
        Frm.xFori = DBL.Tables(0).Rows(I)(5)
        If Frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            BLF(1) = Frm.xID
            BLF(2) = Frm.xName
            BLF(3) = Frm.xLozom
            BLF(4) = Frm.xMatn
            BLF(5) = Frm.xFori
            DBL.Tables(0).Rows(I)(1) = BLF(1)
            DBL.Tables(0).Rows(I)(2) = BLF(2)
            DBL.Tables(0).Rows(I)(3) = BLF(3)
            DBL.Tables(0).Rows(I)(4) = BLF(4)
            DBL.Tables(0).Rows(I)(5) = BLF(5)
            RENMENO(Me.DGW, DBL)
        End If
        Frm.Dispose()
    End Sub
    Private Sub cmdSEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSEdit2.Click
        If DGW2.CurrentRow Is Nothing Then Exit Sub
        Dim I As Integer = DBL2.Tables(0).Rows.IndexOf(DirectCast(DGW2.CurrentRow.DataBoundItem, DataRowView).Row)
        Dim BLF(5) As Object
        Dim Frm As New frm_C_S_J_Contact
        BLF(0) = I
        ' The contact dialog is filled the same way from the DBL2 row found through DGW2's current
        ' row.
        Frm.xID = DBL2.Tables(0).Rows(I)(1)
        Frm.xName = DBL2.Tables(0).Rows(I)(2)
        Frm.xLozom = DBL2.Tables(0).Rows(I)(3)
        Frm.xMatn = DBL2.Tables(0).Rows(I)(4)
        Frm.xFori = DBL2.Tables(0).Rows(I)(5)
        If Frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            BLF(1) = Frm.xID
            BLF(2) = Frm.xName
            BLF(3) = Frm.xLozom
            BLF(4) = Frm.xMatn
            BLF(5) = Frm.xFori
            DBL2.Tables(0).Rows(I)(1) = BLF(1)
            DBL2.Tables(0).Rows(I)(2) = BLF(2)
            DBL2.Tables(0).Rows(I)(3) = BLF(3)
            DBL2.Tables(0).Rows(I)(4) = BLF(4)
            DBL2.Tables(0).Rows(I)(5) = BLF(5)
            RENMENO(Me.DGW2, DBL2)
        End If
        Frm.Dispose()
    End Sub
  
    ''' <summary>
    ''' One handler serves both delete buttons and tells them apart by sender name. The confirmation
    ''' is asked before checking whether a row is selected.
    ''' </summary>
    Private Sub cmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSDelete.Click, cmdSDelete2.Click
        If RALVELIN_Error.MDL_MsgBox("حذف شود؟") <> MsgBoxResult.Yes Then Exit Sub
        Select Case sender.name
            Case cmdSDelete.Name
                If DGW.CurrentRow Is Nothing Then Exit Sub
                Dim I As Integer = DBL.Tables(0).Rows.IndexOf(DirectCast(DGW.CurrentRow.DataBoundItem, DataRowView).Row)
                ' RemoveAt takes the row out of the table entirely, so the save loop no longer
                ' sees it. The numbers in column 0 are not recalculated, and a later add uses
                ' count plus one, so numbers can repeat.
                DBL.Tables(0).Rows.RemoveAt(I)
                RENMENO(Me.DGW, DBL)
            Case cmdSDelete2.Name
                If DGW2.CurrentRow Is Nothing Then Exit Sub
                Dim I As Integer = DBL2.Tables(0).Rows.IndexOf(DirectCast(DGW2.CurrentRow.DataBoundItem, DataRowView).Row)
                DBL2.Tables(0).Rows.RemoveAt(I)
                RENMENO(Me.DGW2, DBL2)
        End Select
    End Sub


    ''' <summary>
    ''' Called after every change to a table so that the grid shows the current rows with the same
    ''' column layout.
    ''' </summary>
    Private Sub RENMENO(ByVal xDGW As DataGridView, ByVal xDBL As DataSet)
        On Error GoTo L0
        ' The binding is added only to set the grid's DataSource to the "RENMENO" table, then removed
        ' straight away so no binding is left on the grid.
        If xDGW.DataBindings.Count > 0 Then xDGW.DataBindings.RemoveAt(0)
        xDGW.DataBindings.Add(New Binding("DataSource", xDBL, "RENMENO"))
        xDGW.DataBindings.RemoveAt(0)
        ' The widths are set by position and depend on the six columns built in Frm_Load. Column 5
        ' is hidden because it holds the urgency code, which is needed only for saving.
        xDGW.Columns(0).Width = 50
        xDGW.Columns(1).Width = 50
        xDGW.Columns(2).Width = 170
        xDGW.Columns(3).Width = 60
        xDGW.Columns(4).Width = 300
        xDGW.Columns(5).Visible = False

        Exit Sub
L0:
        ' Any binding or column error is reported under a tag made of "RENMENO_" and the form's
        ' caption.
        RALVELIN_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text, True, "")
    End Sub
End Class
