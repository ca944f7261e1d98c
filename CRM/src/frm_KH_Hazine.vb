''' <summary>
''' Form that adds or edits one row of the table named by TableName, keyed by TableCode in ID_FHZ.
''' On load both combos start at index 0, and when TableCode is positive L_data fills the controls
''' and switches the form into edit mode. Saving checks the required fields, then S_Data builds an
''' UPDATE or INSERT from the controls and sets DialogResult to Yes only when the command succeeds.
''' The key handlers move focus along the fields on Enter and filter txtCode input by the mode
''' chosen in cmbRavesh.
''' </summary>
Public Class frm_KH_Hazine
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set to True only by L_data after a row is found, so S_Data issues an INSERT when the
    ''' TableCode row is missing.
    ''' </summary>
    Dim EditMode As Boolean = False
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbRavesh.SelectedIndex = 0
        cmbNoe.SelectedIndex = 0
        ' The load runs after the combo defaults, so the stored values overwrite them; a TableCode
        ' of zero or less leaves a blank form.
        If TableCode > 0 Then L_data()
    End Sub
#Region " Salte_Data "
    'Salte_Data*****************************************************************************************************
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_S_Vizitor.Text = "" Then RALVELIN_Error.EmptyError(Z_S_Vizitor, Z_S_Vizitor.Caption) : Exit Sub
        If txtName.Text = "" Then RALVELIN_Error.EmptyError(txtName, Label2.Text) : Exit Sub
        ' The amount may be zero only when cmbRavesh is at index 2; for example, index 0 with an
        ' empty txtCode gives Val 0 and stops with an empty-field error.
        If cmbRavesh.SelectedIndex <> 2 And Val(txtCode.Text) = 0 Then RALVELIN_Error.EmptyError(txtCode, lbl.Text) : Exit Sub

        ' The Boolean from S_Data is ignored, and focus returns to txtCode whether or not the save
        ' worked.
        Call S_Data()
        txtCode.Focus()
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet
        ' A failed open returns quietly with EditMode still False.
        If RALVELIN_Data.Open_Data(Me, ds, "Select Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe from " & TableName & " Where ID_FHZ = " & TableCode, , "DB") = False Then Exit Sub
        Dim Dt As DataTable = ds.Tables("DB")
        If Dt.Rows.Count = 0 Then Exit Sub
        EditMode = True
        Z_S_Vizitor.ID = Dt.Rows(0).Item("Code_AHZ")
        txtName.Text = Dt.Rows(0).Item("Name_FHZ").ToString
        ' Stored values are used directly as combo indexes; a value outside the item range raises
        ' an error that jumps to L0.
        cmbRavesh.SelectedIndex = Dt.Rows(0).Item("Ravesh")
        ' cmbRavesh is set first, so its change handler has already set lbl and MaxLength for the
        ' stored mode.
        txtCode.Text = Val(Dt.Rows(0).Item("Darsad"))
        cmbNoe.SelectedIndex = Dt.Rows(0).Item("Noe")
        Dt = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SqlSTR As String = ""
        If EditMode = True Then
            SqlSTR = " Update " & TableName & " Set "
            SqlSTR &= "  Code_AHZ = " & Val(Z_S_Vizitor.ID)
            SqlSTR &= ", Name_FHZ = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            SqlSTR &= ", Ravesh = " & Val(cmbRavesh.SelectedIndex)
            ' InvariantCulture keeps "." as the decimal mark in the SQL text under any culture;
            ' Val("12.5") is written as 12.5, not 12,5.
            SqlSTR &= ", Darsad = " & Val(txtCode.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            SqlSTR &= ", Noe = " & Val(cmbNoe.SelectedIndex)
            SqlSTR &= "  Where ID_FHZ =" & TableCode

        Else
            SqlSTR = "Insert into " & TableName & " (Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe) values("
            SqlSTR &= " " & Val(Z_S_Vizitor.ID)
            SqlSTR &= ", '" & txtName.Text.Trim.Replace("'", "''") & "'"
            SqlSTR &= ", " & Val(cmbRavesh.SelectedIndex)
            SqlSTR &= ", " & Val(txtCode.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            SqlSTR &= ", " & Val(cmbNoe.SelectedIndex)
            SqlSTR &= ")"
        End If

        If RALVELIN_Data.Sql_Command(Me, SqlSTR) = False Then Return False
        ' This is reached only after Sql_Command succeeds.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Return True
L0:
        ' After the error box the function ends and returns the default False.
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function
#End Region
#Region " MDL "
    'MDL_TextBox******************************************************************************************************
    Private Sub TextBox_KeyPres(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_S_Vizitor.Z_KeyLost, txtCode.KeyPress, cmbRavesh.KeyPress, cmbNoe.KeyPress, txtName.KeyPress
        ' In mode 0 txtCode is filtered with no extra character; modes 1 and 2 also pass ".",
        ' allowing a fraction.
        If sender.Name = txtCode.Name Then
            Select Case cmbRavesh.SelectedIndex
                Case 0
                    RALVELIN_Public.MDL_Num_Adad(e)
                Case 1, 2
                    RALVELIN_Public.MDL_Num_Adad(e, ".")
            End Select
        End If
        ' On Enter, focus moves from Z_S_Vizitor to txtName, cmbRavesh, txtCode, cmbNoe and then
        ' CmdSave.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case Z_S_Vizitor.Name
                ' The text of Z_S_Vizitor is copied into txtName as a starting name.
                txtName.Text = Z_S_Vizitor.Text : txtName.Focus()
            Case txtName.Name
                cmbRavesh.Focus()
            Case cmbRavesh.Name
                txtCode.Focus()
            Case txtCode.Name
                cmbNoe.Focus()
            Case cmbNoe.Name
                CmdSave.Focus()
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus _
        , txtName.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus _
         , txtName.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
#End Region
#Region "Mdl_cmb"
    'MDL_ComboBox*****************************************************************************************************
    Private Sub cmbRavesh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRavesh.SelectedIndexChanged
        ' Mode 0 allows up to 10 characters and modes 1 and 2 allow up to 5, each with its own
        ' label text.
        Select Case cmbRavesh.SelectedIndex
            Case 0
                lbl.Text = "ريال"
                txtCode.MaxLength = 10
            Case 1, 2
                lbl.Text = "درصد"
                txtCode.MaxLength = 5
        End Select
    End Sub
#End Region
End Class
