''' <summary>
''' A dialog for one sales-intermediary row (ID_FAV: intermediary Code_AV, method Ravesh, amount or
''' percent Darsad) of the invoice table TableName, opened by frm_KH_T_List. If TableCode is above
''' zero, it edits the row with that ID_FAV.
''' </summary>
Public Class frm_KH_Vizit
    Public TableCode As Long
    Public TableName As String
    Dim EditMode As Boolean = False
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cmbRavesh.SelectedIndex = 0
        If TableCode > 0 Then L_data()
    End Sub
#Region " Salte_Data "
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_S_Vizitor.Text = "" Then RALVELIN_Error.EmptyError(Z_S_Vizitor, Z_S_Vizitor.Caption) : Exit Sub
        If Val(txtCode.Text) = 0 Then RALVELIN_Error.EmptyError(txtCode, lbl.Text) : Exit Sub

        Call S_Data()
        txtCode.Focus()
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet
        If RALVELIN_Data.Open_Data(Me, ds, "Select Code_AV,Ravesh,Darsad from " & TableName & " Where ID_FAV = " & TableCode, , "DB") = False Then Exit Sub
        Dim Dt As DataTable = ds.Tables("DB")
        If Dt.Rows.Count = 0 Then Exit Sub
        EditMode = True
        Z_S_Vizitor.ID = Dt.Rows(0).Item("Code_AV")
        cmbRavesh.SelectedIndex = Dt.Rows(0).Item("Ravesh")
        txtCode.Text = Val(Dt.Rows(0).Item("Darsad"))
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SqlSTR As String
        If EditMode = True Then
            SqlSTR = " Update " & TableName & " Set Code_AV = " & Val(Z_S_Vizitor.ID) & ", Ravesh = " & Val(cmbRavesh.SelectedIndex) &
                     ", Darsad = " & Val(txtCode.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & " Where ID_FAV =" & TableCode
        Else
            SqlSTR = "Insert into " & TableName & " (Code_AV,Ravesh,Darsad) values(" & Val(Z_S_Vizitor.ID) & ", " & Val(cmbRavesh.SelectedIndex) & ", " & Val(txtCode.Text).ToString(System.Globalization.CultureInfo.InvariantCulture) & ")"
        End If

        If RALVELIN_Data.Sql_Command(Me, SqlSTR) = False Then Return False
        ' A Yes result tells the list a row was written; on failure the dialog stays open.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function
#End Region
#Region " MDL "
    Private Sub TextBox_KeyPres(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_S_Vizitor.Z_KeyLost, txtCode.KeyPress, cmbRavesh.KeyPress
        ' A fixed amount takes digits only, a percentage also ".".
        If sender.Name = txtCode.Name Then
            If cmbRavesh.SelectedIndex = 0 Then RALVELIN_Public.MDL_Num_Adad(e) Else RALVELIN_Public.MDL_Num_Adad(e, ".")
        End If
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case Z_S_Vizitor.Name
                cmbRavesh.Focus()
            Case cmbRavesh.Name
                txtCode.Focus()
            Case txtCode.Name
                CmdSave.Focus()
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
    Private Sub cmbRavesh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbRavesh.SelectedIndexChanged
        If cmbRavesh.SelectedIndex = 0 Then
            lbl.Text = "ريال" : txtCode.MaxLength = 10
        Else
            lbl.Text = "درصد" : txtCode.MaxLength = 5
        End If
    End Sub
#End Region
End Class
