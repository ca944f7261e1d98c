''' <summary>
''' Add and edit form for one C_Company record. The caller sets TableCode before Load: a value above
''' zero makes Frm_Load read that row through L_data, and anything else starts a new record with
''' txtCode filled from RALVELIN_Data.Max_Data. CmdSave_Click checks the required fields and then
''' calls S_Data, which uses EditMode to choose between an UPDATE and an INSERT built from the form
''' controls. On success it sets DialogResult to Yes so the caller can tell that a save happened.
''' The key handlers keep code and phone fields numeric and move focus on Enter through the fields
''' down to CmdSave.
''' </summary>
Public Class frm_C_Company
    ''' <summary>
    ''' Numeric text that must convert with CDbl before Load; it is also the key used in the
    ''' UPDATE's WHERE clause.
    ''' </summary>
    Public TableCode As String
    Public TableName As String
    ''' <summary>
    ''' Set only by L_data after it finds a row, so an unmatched TableCode falls back to an INSERT
    ''' when saving.
    ''' </summary>
    Private EditMode As Boolean = False
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Closes the form without saving and without setting DialogResult.
        Me.Dispose()
    End Sub

    Private Sub frmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent call.
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For example, "5" loads record 5, and "0" goes to add mode.
        If CDbl(TableCode) > 0 Then 'EditMode
            L_data()
        Else 'AddMode
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "C_Company", "Code_Co", 1)
        End If
    End Sub


    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks run in order and stop at the first failure; Val turns blank or non-numeric text
        ' into 0, so both are rejected.
        If Val(txtCode.Text) < 1 Then
            RALVELIN_Error.EmptyError(txtCode, Label1.Text, "")
        ElseIf txtName.Text = "" Then
            RALVELIN_Error.EmptyError(txtName, Label2.Text, "")
        ElseIf z_City.Text = "" Then
            RALVELIN_Error.EmptyError(z_City, z_City.Caption, "")
        Else
            S_Data()
            txtCode.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Item indexes 0 to 11 follow the table's column order, so reordering the C_Company columns
    ''' shifts every field.
    ''' </summary>
    Sub L_data()
        On Error GoTo L0
        Dim Dt As New DataSet
        If RALVELIN_Data.Open_Data(Me, Dt, "Select * from C_Company Where Code_Co = " & Val(TableCode), Nothing, "DB") = False Then Exit Sub
        With Dt.Tables("DB")
            ' No match leaves the fields and EditMode untouched.
            If .Rows.Count = 0 Then Exit Sub

            EditMode = True
            txtCode.Text = .Rows(0).Item(0).ToString
            txtName.Text = .Rows(0).Item(1).ToString
            txtPCoe.Text = .Rows(0).Item(2).ToString
            txtTel1.Text = .Rows(0).Item(3).ToString
            txtTel2.Text = .Rows(0).Item(4).ToString
            txtFax.Text = .Rows(0).Item(5).ToString
            txtMobile.Text = .Rows(0).Item(6).ToString
            ' Assigned without ToString, so the raw cell value, including DBNull, goes to the city
            ' control.
            z_City.ID = .Rows(0).Item(7)
            txtAdd.Text = .Rows(0).Item(8).ToString
            txtEmail.Text = .Rows(0).Item(9).ToString
            txtSite.Text = .Rows(0).Item(10).ToString
            txtMatn.Text = .Rows(0).Item(11).ToString
        End With
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    ''' <summary>
    ''' Returns True only after Sql_Command succeeds; it returns the default False when the command
    ''' fails or after the error box on a runtime error.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SqlQuery As String = ""
        If EditMode = True Then
            SqlQuery = " Update C_Company Set "
            SqlQuery &= " Code_Co = " & Val(txtCode.Text)
            ' Doubling single quotes keeps text inside its SQL literal, so O'Neil becomes
            ' 'O''Neil'.
            SqlQuery &= ",Name_Co ='" & txtName.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Code_PCo ='" & txtPCoe.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Tel ='" & txtTel1.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Tel2 ='" & txtTel2.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Fax ='" & txtFax.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Mobile ='" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Code_C_City =" & z_City.ID
            SqlQuery &= ",Add_CRM ='" & txtAdd.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Email ='" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Site ='" & txtSite.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",Matn ='" & txtMatn.Text.Trim.Replace("'", "''") & "'"

            SqlQuery &= ",BGN = 1"
            SqlQuery &= ",Code_User =" & RALVELIN_User.z_User.Code_User
            ' The row is matched by the original TableCode, so a changed txtCode renames the key.
            SqlQuery &= " Where Code_Co =" & Val(TableCode)
        Else
            ' The values are positional: code, eleven form fields with the city ID in the eighth
            ' slot, then BGN = 1 and the user code, 14 in all, matching the UPDATE's columns.
            SqlQuery = "Insert into C_Company values("
            SqlQuery &= " " & Val(txtCode.Text)
            SqlQuery &= ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtPCoe.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtTel1.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtTel2.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtFax.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= "," & z_City.ID
            SqlQuery &= ",'" & txtAdd.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtSite.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",'" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            SqlQuery &= ",1"
            SqlQuery &= "," & RALVELIN_User.z_User.Code_User
            SqlQuery &= ")"
        End If
        If RALVELIN_Data.Sql_Command(Me, SqlQuery, True, "", Nothing) = False Then Exit Function
        ' On a modal form this closes the dialog and tells the caller that the save succeeded.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress, txtTel1.KeyPress, txtTel2.KeyPress, txtFax.KeyPress, txtMobile.KeyPress, txtEmail.KeyPress, txtSite.KeyPress, txtPCoe.KeyPress, txtAdd.KeyPress, txtMatn.KeyPress, z_City.Z_KeyLost
        ' sender is Object, so Name is resolved late-bound; only the code and phone boxes go
        ' through MDL_Num_Adad.
        Select Case sender.Name
            Case txtCode.Name, txtTel1.Name, txtTel2.Name, txtFax.Name, txtMobile.Name : RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select
        ' Chr(13) is Enter; each field passes focus to the next, and txtMatn passes it to CmdSave.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case txtCode.Name : txtName.Focus()
                Case txtName.Name : txtPCoe.Focus()
                Case txtPCoe.Name : txtTel1.Focus()
                Case txtTel1.Name : txtTel2.Focus()
                Case txtTel2.Name : txtFax.Focus()
                Case txtFax.Name : txtMobile.Focus()
                Case txtMobile.Name : z_City.Focus()
                Case z_City.Name : txtAdd.Focus()
                Case txtAdd.Name : txtEmail.Focus()
                Case txtEmail.Name : txtSite.Focus()
                Case txtSite.Name : txtMatn.Focus()
                Case txtMatn.Name : CmdSave.Focus()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' txtName and txtCode are wired to both GotFocus and Enter, so Mdl_GotFocus runs twice for
    ''' them.
    ''' </summary>
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus, txtName.Enter, txtCode.GotFocus, txtCode.Enter, txtPCoe.Enter, txtTel1.Enter, txtTel2.Enter, txtFax.Enter, txtMobile.Enter, txtAdd.Enter, txtMatn.Enter
        Mdl_GotFocus(sender, True)
    End Sub

    ''' <summary>
    ''' As with focus, Mdl_LostFocus runs for both LostFocus and Leave on txtName and txtCode.
    ''' </summary>
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus, txtName.Leave, txtCode.LostFocus, txtCode.Leave, txtPCoe.Leave, txtTel1.Leave, txtTel2.Leave, txtFax.Leave, txtMobile.Leave, txtAdd.Leave, txtMatn.Leave
        Mdl_LostFocus(sender, True)
    End Sub
End Class
