' Edits one row of KH_T_DTL in a dialog. The caller sets TableCode before showing the form. A
' positive TableCode makes Frm_Load read that row through L_data and switches saving to an UPDATE
' keyed on it; otherwise the code box is pre-filled from Max_Data and saving inserts.
' CmdSave_Click checks the code, name and Z_S_Vahed fields before S_Data runs the statement, and a
' successful save sets DialogResult to Yes.
Imports MdlsPoblic
Public Class frm_KH_T_Dtl
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Only L_data sets this, and only when the row exists; it makes S_Data choose UPDATE over
    ''' INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "KH_T_DTL", "Code_KHS", 1)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Val returns 0 for non-numeric text, so "abc" is rejected just like an empty box.
        If Val(txtCode.Text) < 1 Then
            RALVELIN_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        End If
        If txtName.Text = "" Then
            RALVELIN_Error.EmptyError(txtName, Label2.Text, "")
            Exit Sub
        End If
        If Z_S_Vahed.Text = "" Then
            RALVELIN_Error.EmptyError(Z_S_Vahed, Z_S_Vahed.Caption, "")
            Exit Sub
        End If
        S_Data()
        txtCode.Focus()
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        ' If the query fails or finds no row, EditMode stays False and a later save inserts.
        If Not RALVELIN_Data.Open_Data(Me, DS, "Select * from KH_T_DTL Where Code_KHS = " & TableCode, Nothing, "DB") Then Exit Sub
        Dim DT As DataTable = DS.Tables("DB")
        If DT.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' The first three columns are read by position, so the table must keep code, name and unit
        ' id in that order; the price is read by name.
        txtCode.Text = DT.Rows(0).Item(0).ToString
        txtName.Text = DT.Rows(0).Item(1).ToString
        Z_S_Vahed.ID = DT.Rows(0).Item(2).ToString
        Z_Price1.z_Price = Val(DT.Rows(0).Item("Price_DTL"))
        DT = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Mysql As String = ""
        If EditMode Then
            Mysql = " Update KH_T_DTL Set "
            Mysql &= "Code_KHS = " & Val(txtCode.Text)
            Mysql &= ",Name_KHS = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            Mysql &= ",Code_KH_Vahed = " & Val(Z_S_Vahed.ID)
            Mysql &= ",Price_DTL = " & Val(Z_Price1.z_Price)
            Mysql &= ",BGN =  1"
            ' The key is TableCode, not txtCode, so editing the code changes the existing row's
            ' key instead of adding a row.
            Mysql &= " Where Code_KHS =" & TableCode
        Else
            ' This relies on the table's column order: code, name, unit id, the constant 1
            ' (matching BGN in the update), then price.
            Mysql = "Insert into KH_T_DTL values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "'," & Val(Z_S_Vahed.ID) & ",1," & Z_Price1.z_Price & ")"
        End If
        ' On failure the function ends returning False and DialogResult is left unchanged.
        If Not RALVELIN_Data.Sql_Command(Me, Mysql, True, "", Nothing) Then Exit Function
        ' On a form shown with ShowDialog, setting DialogResult also closes it.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress, Z_Price1.Z_KeyLost, Z_S_Vahed.Z_KeyLost
        ' Only txtCode has its keystrokes filtered by MDL_Num_Adad.
        Select Case sender.Name
            Case txtCode.Name : RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus along the entry order; any other key stops here.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case txtCode.Name : txtName.Focus()
            Case txtName.Name : Z_Price1.Focus()
            Case Z_Price1.Name : Z_S_Vahed.Focus()
            Case Z_S_Vahed.Name : CmdSave.Focus()
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus, txtName.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus, txtName.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
End Class
