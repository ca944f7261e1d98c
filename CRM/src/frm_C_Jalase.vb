' Edits one record held in the shared array SQL_Jalase (slots 2 to 12) and two five-column detail
' lists, users in DBL and contacts in DBL2, each shown in its own grid. On load the form either
' fills itself from the shared arrays or starts empty. When TableCode is positive, Load_Jalase
' first refreshes those arrays from R_Jalase, R_Jalase_U and R_Jalase_C. The add, edit and delete
' buttons change only the in-memory tables, and RENMENO rebinds a grid after each change. Saving
' validates three fields and copies every control and detail row back into SQL_Jalase,
' SQL_Jalase_DTL and SQL_Jalase_DTL2. It then passes them to MDL_CRM_SAVE_Jalase unless TableName
' is "Tamas".
Imports System.Windows.Forms
Imports RALVELIN.Tools
Imports RALVELIN.Tools.Z_Select
Imports RALVELIN.Error
Imports System.Data.SqlClient
Public Class frm_C_Jalase
    ''' <summary>
    ''' Record code to load and save under. It is read through Val, so an empty value counts as 0
    ''' and means no record is loaded from the database.
    ''' </summary>
    Public TableCode As String
    ''' <summary>
    ''' When it equals "Tamas", saving only fills the shared arrays and sets DialogResult, skipping
    ''' the database save call.
    ''' </summary>
    Public TableName As String
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Replaces SQL_Jalase with a fresh 13-slot array (indexes 0 to 12) holding Nothing, so
        ' this record's values are not left in place for the next form whose load tests
        ' SQL_Jalase(2).
        SQL_Jalase = New Object(12) {}
        Dispose()
    End Sub
    Private Sub frmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private EditMode As Boolean = False
    Private DBL As New DataSet
    Private DBL2 As New DataSet

    ''' <summary>
    ''' Passing False hides the save button; loading and editing work the same either way.
    ''' </summary>
    Sub New(Optional ByVal Save_Visible As Boolean = True)
        'This call is required by the designer.
        InitializeComponent()
        CmdSave.Visible = Save_Visible
    End Sub

    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Defaults are set first: index 0 in every combo, MeDate, the current user and a reset
        ' time. L_data overwrites them when a record is shown.
        COM_Fori.SelectedIndex = 0
        COM_Mahr.SelectedIndex = 0
        Com_BGM.SelectedIndex = 0
        ComboBox1.SelectedIndex = 0
        Z_Date1.Text = MeDate
        Z_Users.ID = RALVELIN_User.z_User.Code_User
        Z_Time1.Reset()

        ' Clearing first matters because adding a second table named "RENMENO" to the same DataSet
        ' would throw.
        DBL.Tables.Clear()
        DBL2.Tables.Clear()
        DBL.Tables.Add("RENMENO")
        ' Both tables get the same five columns, the shape whose widths RENMENO sets and whose
        ' indexes 0 to 4 S_Data and Load_Jalase copy.
        DBL.Tables(0).Columns.Add("رديف")
        DBL.Tables(0).Columns.Add("كد پرسنل")
        DBL.Tables(0).Columns.Add("نام پرسنل")
        DBL.Tables(0).Columns.Add("ضرورت")
        DBL.Tables(0).Columns.Add("توضيحات")

        DBL2.Tables.Add("RENMENO")
        DBL2.Tables(0).Columns.Add("رديف")
        DBL2.Tables(0).Columns.Add("كد مخاطب")
        DBL2.Tables(0).Columns.Add("نام مخاطب")
        DBL2.Tables(0).Columns.Add("ضرورت")
        DBL2.Tables(0).Columns.Add("توضيحات")

        ' Or evaluates both sides. Data is shown when the caller already put a user code in
        ' SQL_Jalase(2), which L_data then displays as is, or when TableCode is positive, which
        ' makes L_data read the record from the database first.
        If SQL_Jalase(2) > 0 Or Val(TableCode) > 0 Then
            L_data()
        Else
            RENMENO(DGW, DBL)
            RENMENO(DGW2, DBL2)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks run in order and stop at the first empty field, so only one error shows at a
        ' time: user, then name, then project.
        If Z_Users.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "")
            Exit Sub
        ElseIf txtName.Text = "" Then
            RALVELIN_Error.EmptyError(txtName, Label9.Text, "")
            Exit Sub
        ElseIf Z_Proje.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Proje, Z_Proje.Caption, "")
            Exit Sub
        End If
        S_Data()
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        Z_Proje.Z_KeyLost, Com_BGM.KeyPress, Z_Time1.Z_KeyLost, txtName.KeyPress, Z_Users.Z_KeyLost, Z_Date1.Z_KeyLost, txtAdd.KeyPress, COM_Mahr.KeyPress, COM_Fori.KeyPress, txtMatn.KeyPress, ComboBox1.KeyPress

        sender.Name
        ' Enter walks focus user, date, time, name, project, text, and COM_Mahr to COM_Fori to
        ' text. From ComboBox1 it goes to save for indexes 0 and 1 and to txtAdd for 2, then
        ' Com_BGM, then save. Enter in txtMatn moves nowhere.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case Z_Users.Name
                    Focus_(Z_Date1)
                Case Z_Date1.Name
                    Focus_(Z_Time1)
                Case Z_Time1.Name
                    Focus_(txtName)
                Case txtName.Name
                    Focus_(Z_Proje)
                Case Z_Proje.Name
                    Focus_(txtMatn)
                Case COM_Mahr.Name
                    Focus_(COM_Fori) : Exit Sub
                Case COM_Fori.Name
                    Focus_(txtMatn) : Exit Sub
                Case txtMatn.Name

                Case ComboBox1.Name
                    Select Case ComboBox1.SelectedIndex
                        Case 0
                            Focus_(CmdSave) : Exit Sub
                        Case 1
                            Focus_(CmdSave) : Exit Sub
                        Case 2
                            Focus_(txtAdd) : Exit Sub
                    End Select
                Case txtAdd.Name
                    Focus_(Com_BGM)
                Case Com_BGM.Name
                    Focus_(CmdSave)
            End Select
        End If
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Enter, txtAdd.Enter, txtMatn.Enter
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.Leave, txtAdd.Leave, txtMatn.Leave
        Mdl_LostFocus(sender, True)
    End Sub

    Public Sub L_data()
        ' Any runtime error below jumps to L0 and is reported through Error_Box, including a slot
        ' value that cannot become a SelectedIndex.
        On Error GoTo L0

        If Val(TableCode) > 0 Then
            ' If the record is missing or a query fails, the grids are bound to their still-empty
            ' tables and the controls keep their defaults.
            If Not Load_Jalase(Me, TableCode) Then
                RENMENO(DGW, DBL)
                RENMENO(DGW2, DBL2)
                Exit Sub
            End If
        End If

        ' Slots 2 to 12 map one to one to controls. S_Data writes the same slots, so the two must
        ' change together.
        Z_Users.ID = SQL_Jalase(2)
        Z_Date1.Text = SQL_Jalase(3)
        Z_Time1.Text = SQL_Jalase(4)
        COM_Mahr.SelectedIndex = SQL_Jalase(5)
        COM_Fori.SelectedIndex = SQL_Jalase(6)
        txtMatn.Text = SQL_Jalase(7)
        ComboBox1.SelectedIndex = SQL_Jalase(8)
        txtAdd.Text = SQL_Jalase(9)
        Com_BGM.SelectedIndex = SQL_Jalase(10)
        txtName.Text = SQL_Jalase(11)
        Z_Proje.ID = SQL_Jalase(12)

        Dim X As Object()
        ' GetLength(0) is the row count. A detail array made by ReDim with upper bound -1 has zero
        ' rows, so the loop is skipped. Column 0 of loaded rows holds Code_Jalase from the query,
        ' not a running number.
        For I As Integer = 0 To SQL_Jalase_DTL.GetLength(0) - 1
            X = {SQL_Jalase_DTL(I, 0), SQL_Jalase_DTL(I, 1), SQL_Jalase_DTL(I, 2), SQL_Jalase_DTL(I, 3), SQL_Jalase_DTL(I, 4)}
            DBL.Tables(0).Rows.Add(X)
        Next
        For I As Integer = 0 To SQL_Jalase_DTL2.GetLength(0) - 1
            X = {SQL_Jalase_DTL2(I, 0), SQL_Jalase_DTL2(I, 1), SQL_Jalase_DTL2(I, 2), SQL_Jalase_DTL2(I, 3), SQL_Jalase_DTL2(I, 4)}
            DBL2.Tables(0).Rows.Add(X)
        Next

        RENMENO(DGW, DBL)
        RENMENO(DGW2, DBL2)

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        ' Same slot layout as L_data and Load_Jalase. Text fields are trimmed here, so stored
        ' values carry no outer spaces.
        SQL_Jalase(2) = Val(Z_Users.ID)
        SQL_Jalase(3) = Z_Date1.Text
        SQL_Jalase(4) = Z_Time1.Text
        SQL_Jalase(5) = COM_Mahr.SelectedIndex
        SQL_Jalase(6) = COM_Fori.SelectedIndex
        SQL_Jalase(7) = txtMatn.Text.Trim
        SQL_Jalase(8) = ComboBox1.SelectedIndex
        SQL_Jalase(9) = txtAdd.Text.Trim
        SQL_Jalase(10) = Com_BGM.SelectedIndex
        SQL_Jalase(11) = txtName.Text.Trim
        SQL_Jalase(12) = Z_Proje.ID

        ' The upper bound is Count - 1. With no rows this is -1 and yields an empty array rather
        ' than an error, so a record can be saved with no detail rows.
        ReDim SQL_Jalase_DTL(DBL.Tables(0).Rows.Count - 1, 4)
        For I = 0 To DBL.Tables(0).Rows.Count - 1
            For J = 0 To 4
                SQL_Jalase_DTL(I, J) = DBL.Tables(0).Rows(I).Item(J)
            Next
        Next

        ReDim SQL_Jalase_DTL2(DBL2.Tables(0).Rows.Count - 1, 4)
        For I = 0 To DBL2.Tables(0).Rows.Count - 1
            For J = 0 To 4
                SQL_Jalase_DTL2(I, J) = DBL2.Tables(0).Rows(I).Item(J)
            Next
        Next
        ' Setting DialogResult closes a form shown with ShowDialog and signals the caller to read
        ' the shared arrays. If the save call raises an error, L0 reports it, DialogResult stays
        ' unset and the function returns its default False.
        If TableName <> "Tamas" Then MDL_CRM_SAVE_Jalase(Me, 0, Val(TableCode))
        DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    Private Sub cmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSNew.Click
        Dim Frm As New frm_C_J_User
        Dim X(4) As Object
        ' The number is Count + 1, taken before the dialog opens. After deleting one of three
        ' rows, the next row gets 3 again, because numbers are never recomputed.
        X(0) = DBL.Tables(0).Rows.Count + 1
        If Frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            X(1) = Frm.xID
            X(2) = Frm.xName
            X(3) = Frm.xLozom
            X(4) = Frm.xMatn
            DBL.Tables(0).Rows.Add(X)
            RENMENO(DGW, DBL)
        End If
        Frm.Dispose()
    End Sub
    Private Sub cmdSNew2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSNew2.Click
        Dim Frm As New frm_C_J_Contact
        Dim X(4) As Object
        ' Same flow as cmdSNew_Click, but with the contact picker and DBL2.
        X(0) = DBL2.Tables(0).Rows.Count + 1
        If Frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            X(1) = Frm.xID
            X(2) = Frm.xName
            X(3) = Frm.xLozom
            X(4) = Frm.xMatn
            DBL2.Tables(0).Rows.Add(X)
            RENMENO(DGW2, DBL2)
        End If
        Frm.Dispose()
    End Sub
    Private Sub cmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSEdit.Click
        If DGW.CurrentRow Is Nothing Then Exit Sub
        ' The DataTable row behind the current grid row is edited, whatever the grid's order.
        Dim I As Integer = DBL.Tables(0).Rows.IndexOf(DirectCast(DGW.CurrentRow.DataBoundItem, DataRowView).Row)
        Dim X(4) As Object
        Dim Frm As New frm_C_J_User
        X(0) = I
        ' The dialog opens primed with the row's current values. On Yes only columns 1 to 4 are
        ' written back, so column 0 keeps its number.
        Frm.xID = DBL.Tables(0).Rows(I).Item(1)
        Frm.xName = DBL.Tables(0).Rows(I).Item(2)
        Frm.xLozom = DBL.Tables(0).Rows(I).Item(3)
        Frm.xMatn = DBL.Tables(0).Rows(I).Item(4)
        If Frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            X(1) = Frm.xID
            X(2) = Frm.xName
            X(3) = Frm.xLozom
            X(4) = Frm.xMatn
            DBL.Tables(0).Rows(I).Item(1) = X(1)
            DBL.Tables(0).Rows(I).Item(2) = X(2)
            DBL.Tables(0).Rows(I).Item(3) = X(3)
            DBL.Tables(0).Rows(I).Item(4) = X(4)
            RENMENO(DGW, DBL)
        End If
        Frm.Dispose()
    End Sub
    Private Sub cmdSEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSEdit2.Click
        If DGW2.CurrentRow Is Nothing Then Exit Sub
        ' Mirrors cmdSEdit_Click for contacts in DBL2 and DGW2.
        Dim I As Integer = DBL2.Tables(0).Rows.IndexOf(DirectCast(DGW2.CurrentRow.DataBoundItem, DataRowView).Row)
        Dim X(4) As Object
        Dim Frm As New frm_C_J_Contact
        X(0) = I
        Frm.xID = DBL2.Tables(0).Rows(I).Item(1)
        Frm.xName = DBL2.Tables(0).Rows(I).Item(2)
        Frm.xLozom = DBL2.Tables(0).Rows(I).Item(3)
        Frm.xMatn = DBL2.Tables(0).Rows(I).Item(4)
        If Frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
            X(1) = Frm.xID
            X(2) = Frm.xName
            X(3) = Frm.xLozom
            X(4) = Frm.xMatn
            DBL2.Tables(0).Rows(I).Item(1) = X(1)
            DBL2.Tables(0).Rows(I).Item(2) = X(2)
            DBL2.Tables(0).Rows(I).Item(3) = X(3)
            DBL2.Tables(0).Rows(I).Item(4) = X(4)
            RENMENO(DGW2, DBL2)
        End If
        Frm.Dispose()
    End Sub

    Private Sub cmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSDelete.Click, cmdSDelete2.Click
        ' Confirmation comes before the selection check, so with no current row the user is still
        ' asked and nothing is removed.
        If RALVELIN_Error.MDL_MsgBox("حذف شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbYesNo, "") <> vbYes Then
            Exit Sub
        End If
        ' One handler serves both delete buttons; the sender's name picks the grid and table.
        Select Case sender.name
            Case cmdSDelete.Name
                If DGW.CurrentRow Is Nothing Then Exit Sub
                Dim I As Integer = DBL.Tables(0).Rows.IndexOf(DirectCast(DGW.CurrentRow.DataBoundItem, DataRowView).Row)
                ' RemoveAt takes the row out of the table entirely. Later rows keep their column-0
                ' numbers, leaving a gap.
                DBL.Tables(0).Rows.RemoveAt(I)
                RENMENO(DGW, DBL)
            Case cmdSDelete2.Name
                If DGW2.CurrentRow Is Nothing Then Exit Sub
                Dim I As Integer = DBL2.Tables(0).Rows.IndexOf(DirectCast(DGW2.CurrentRow.DataBoundItem, DataRowView).Row)
                DBL2.Tables(0).Rows.RemoveAt(I)
                RENMENO(DGW2, DBL2)
        End Select
    End Sub
    ''' <summary>
    ''' A Binding on "DataSource" is added to point the grid at the DataSet's table named "RENMENO", and
    ''' it is removed right after. The widths assume exactly five columns; fewer columns raise an
    ''' error that goes to Error_Box.
    ''' </summary>
    Private Sub RENMENO(ByVal xDGW As DataGridView, ByVal xDBL As DataSet)
        On Error GoTo L0
        ' Any earlier binding is dropped first, because DataBindings rejects a second binding on
        ' DataSource. Adding the binding sets DataSource at once, so removing it afterwards leaves
        ' the grid showing the table.
        If xDGW.DataBindings.Count > 0 Then xDGW.DataBindings.RemoveAt(0)
        xDGW.DataBindings.Add(New System.Windows.Forms.Binding("DataSource", xDBL, "RENMENO"))
        xDGW.DataBindings.RemoveAt(0)
        ' Widths total 630 pixels across the five columns.
        xDGW.Columns(0).Width = 50
        xDGW.Columns(1).Width = 50
        xDGW.Columns(2).Width = 170
        xDGW.Columns(3).Width = 60
        xDGW.Columns(4).Width = 300

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text, True, "")
    End Sub

    Public Function Load_Jalase(ByVal Meform As System.Windows.Forms.Form, ByVal Code_Jalase As Long) As Boolean
        ' Zero means no record; L_data then shows empty grids.
        If Code_Jalase = 0 Then Return False
        ' These local DataSets hide the form's DBL and DBL2 fields, so loading fills only the
        ' shared arrays and never the grids' tables.
        Dim DBL As New DataSet
        Dim DBL2 As New DataSet
        Dim DBL3 As New DataSet
        ' Code_Jalase is a Long, so the concatenated filter holds only digits. Columns are ordered
        ' so that result column N lands in SQL_Jalase(N) for N from 2 to 12. The columns after
        ' Code_C_Proje are read but not copied.
        If Not RALVELIN_Data.Open_Data(Meform, DBL, " Select Code_Jalase,Code_IT, Code_User, Date_Jalase, Time_Jalase, Security_Jalase, Fori_Jalase, Matn_Jalase, Makan_Jalase, ADD_Jalase, BGM_Jalase,Name_Jalase,Code_C_Proje,Date_Jalase_S,Code_User_S,Is_Read, BGN,BGS From R_Jalase Where Code_Jalase =" & Code_Jalase, Nothing, "DB") Then Return False
        If DBL.Tables(0).Rows.Count = 0 Then Return False
        SQL_Jalase(2) = DBL.Tables(0).Rows(0)(2)
        SQL_Jalase(3) = DBL.Tables(0).Rows(0)(3)
        SQL_Jalase(4) = DBL.Tables(0).Rows(0)(4)
        SQL_Jalase(5) = DBL.Tables(0).Rows(0)(5)
        SQL_Jalase(6) = DBL.Tables(0).Rows(0)(6)
        SQL_Jalase(7) = DBL.Tables(0).Rows(0)(7)
        SQL_Jalase(8) = DBL.Tables(0).Rows(0)(8)
        SQL_Jalase(9) = DBL.Tables(0).Rows(0)(9)
        SQL_Jalase(10) = DBL.Tables(0).Rows(0)(10)
        SQL_Jalase(11) = DBL.Tables(0).Rows(0)(11)
        SQL_Jalase(12) = DBL.Tables(0).Rows(0)(12)

        ' If this query or the next one fails, SQL_Jalase has already been overwritten while the
        ' detail arrays keep their earlier contents.
        If Not RALVELIN_Data.Open_Data(Meform, DBL2, "Select Code_Jalase,Code_User,dbo.Get_Name_User(code_User), Z_Jalase_U, Matn_Jalase_U From R_Jalase_U Where Code_Jalase =" & Code_Jalase, Nothing, "DB") Then Return False
        ReDim SQL_Jalase_DTL(DBL2.Tables(0).Rows.Count - 1, 4)
        For I As Integer = 0 To DBL2.Tables(0).Rows.Count - 1
            For J As Integer = 0 To 4
                SQL_Jalase_DTL(I, J) = DBL2.Tables(0).Rows(I).Item(J)
            Next
        Next

        ' The inner join drops detail rows whose Code_CRM has no C_Contact row. The third column
        ' joins three contact fields with spaces as the display name.
        If Not RALVELIN_Data.Open_Data(Meform, DBL3, "Select Code_Jalase,R_Jalase_C.Code_CRM,Onvan + ' ' + Name_CRM + ' ' + Fame_CRM , Z_Jalase_C, Matn_Jalase_C From R_Jalase_C Inner Join C_Contact On R_Jalase_C.Code_CRM = C_Contact.Code_CRM Where Code_Jalase =" & Code_Jalase, Nothing, "DB") Then Return False
        ReDim SQL_Jalase_DTL2(DBL3.Tables(0).Rows.Count - 1, 4)
        For I As Integer = 0 To DBL3.Tables(0).Rows.Count - 1
            For J As Integer = 0 To 4
                SQL_Jalase_DTL2(I, J) = DBL3.Tables(0).Rows(I).Item(J)
            Next
        Next
        Return True
    End Function


End Class
