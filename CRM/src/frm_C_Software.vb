' Edits one row of the C_Software table. A positive code passed to the constructor loads that row
' and puts the form in update mode; otherwise the form proposes a new code and saves by insert.
' L_data sets EditMode, and S_Data reads it to choose between an UPDATE keyed on the original code
' and a positional INSERT. A successful save sets DialogResult to Yes for the caller, and the
' Enter key moves focus through the fields toward Save.
Imports RALVELIN

Public Class frm_C_Software
    Public TableCode, TableName As String
    ''' <summary>
    ''' Only L_data sets this, and only when the row is found, so a missing row makes the save
    ''' insert instead of update.
    ''' </summary>
    Dim EditMode As Boolean = False

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    ''' <summary>
    ''' Edit_Code is stored before the form loads so Frm_Load can choose between loading a row and
    ''' numbering a new one; pass 0 for a new record.
    ''' </summary>
    Public Sub New(ByVal Edit_Code As Long)
        TableCode = Edit_Code
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            ' For a new record the code box is prefilled from Max_Data on Code_C_Soft, but the
            ' user can still change it.
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "C_Software", "Code_C_Soft", 1)
        End If

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Val gives 0 for empty or non-numeric text, so those fail this check, as does a negative
        ' code.
        If Val(txtCode.Text) < 1 Then
            Call RALVELIN_Error.EmptyError(txtCode, Me.Label1.Text, "")
            Exit Sub
        End If
        If txtName.Text = "" Then
            Call RALVELIN_Error.EmptyError(txtName, Me.Label2.Text, "")
            Exit Sub
        End If
        S_Data()
        txtCode.Focus()

    End Sub
     Public Sub L_data()
        On Error GoTo L0
        '-----------------------------------------------------------------
        Dim DV As New DataSet
        Dim DT As DataTable

        If RALVELIN_Data.Open_Data(Me, DV, "Select * from C_Software Where Code_C_Soft = " & Val(TableCode), Nothing, "DB") = False Then Exit Sub
        DT = DV.Tables("DB")
        ' EditMode stays False when no row matches, so the record is later saved as new.
        If DT.Rows.Count = 0 Then Exit Sub
        EditMode = True
        '-----------------------------------------------------------------
        txtCode.Text = DT.Rows(0).Item(0).ToString
        txtName.Text = DT.Rows(0).Item(1).ToString
        txtAdd.Text = DT.Rows(0).Item(2).ToString
        txtMatn.Text = DT.Rows(0).Item(3).ToString
        '-----------------------------------------------------------------
        DT = Nothing
        '-----------------------------------------------------------------
        Exit Sub
L0:
        Call RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        '-----------------------------------------------------------------
        Dim Str_St As String = ""
        If EditMode = True Then
            Str_St = (" Update C_Software Set ")
            Str_St = Str_St & (" Code_C_Soft = " & Val(txtCode.Text))
            ' Single quotes are doubled so the text stays inside its SQL string literal.
            Str_St = Str_St & (",Name_So ='" & txtName.Text.Trim.Replace("'", "''") & "'")
            Str_St = Str_St & (",Privador ='" & txtAdd.Text.Trim.Replace("'", "''") & "'")
            Str_St = Str_St & (",Select_SQL ='" & txtMatn.Text.Trim.Replace("'", "''") & "'")
            Str_St = Str_St & (",BGN = 1")
            Str_St = Str_St & (",Code_User =" & RALVELIN_User.z_User.Code_User)
            ' The row is found by the loaded TableCode, not by the box, so editing txtCode changes
            ' that row's code.
            Str_St = Str_St & (" Where Code_C_Soft =" & Val(TableCode))
        Else
            ' No column list is given, so the values must follow the table's column order, with
            ' Code_User before the constant 1.
            Str_St = ("Insert into C_Software values(")
            Str_St = Str_St & (" " & Val(txtCode.Text))
            Str_St = Str_St & (",'" & txtName.Text.Trim.Replace("'", "''") & "'")
            Str_St = Str_St & (",'" & txtAdd.Text.Trim.Replace("'", "''") & "'")
            Str_St = Str_St & (",'" & txtMatn.Text.Trim.Replace("'", "''") & "'")
            Str_St = Str_St & ("," & RALVELIN_User.z_User.Code_User)
            Str_St = Str_St & (",1")
            Str_St = Str_St + (")")
        End If
        '-----------------------------------------------------------------
        If RALVELIN_Data.Sql_Command(Me, Str_St, True, "", Nothing) = False Then Exit Function
        '-----------------------------------------------------------------
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Return True
        '-----------------------------------------------------------------
        Exit Function
L0:
        Call RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdd.KeyPress, txtMatn.KeyPress, txtName.KeyPress, txtCode.KeyPress
        Select Case sender.Name
            Case txtCode.Name
                Call RALVELIN_Public.MDL_Num_Adad(e, "")

        End Select
        '--------------------------------------------------------------------------------
        If e.KeyChar = ChrW(Keys.Enter) Then
            Select Case sender.Name
                Case Me.txtCode.Name
                    txtName.Focus()
                Case Me.txtName.Name
                    txtAdd.Focus()
                Case Me.txtAdd.Name
                    txtMatn.Focus()
                Case Me.txtMatn.Name
                    CmdSave.Focus()

            End Select
        End If
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.Enter, txtMatn.Enter, txtName.Enter, txtCode.Enter, txtName.GotFocus, txtCode.GotFocus
        Call Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.Leave, txtMatn.Leave, txtName.Leave, txtCode.Leave, txtName.LostFocus, txtCode.LostFocus
        Call Mdl_LostFocus(sender, True)
    End Sub

End Class
