''' <summary>
''' Edits one row of KH_T_Hazine, either an existing row picked by the caller through TableCode or a
''' new one. On load, a positive TableCode makes L_data read that row and switch on EditMode;
''' otherwise the code box gets the value from RALVELIN_Data.Max_Data. Saving checks the code and
''' the name, then S_Data sends an UPDATE or an INSERT. Pressing Enter moves focus from the code box
''' to the name box and then to the save button.
''' </summary>
Public Class frm_KH_T_Hazine
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Only L_data sets this, and only when the row is found; S_Data uses it to choose UPDATE over
    ''' INSERT.
    ''' </summary>
    Dim EditMode As Boolean = False

    Private Sub frmClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = CStr(RALVELIN_Data.Max_Data(Me, "KH_T_Hazine", "Code_AHZ", 1))
        End If
    End Sub

    Sub CmdSave_Click(sender As Object, e As System.EventArgs) Handles CmdSave.Click
        ' Val gives 0 for empty or non-numeric text, so those fail here; "12a" reads as 12 and
        ' passes.
        If Val(txtCode.Text) < 1 Then
            RALVELIN_Error.EmptyError(txtCode, Me.Label1.Text, "")
            Exit Sub
        End If
        If txtName.Text = "" Then
            RALVELIN_Error.EmptyError(txtName, Me.Label2.Text, "")
            Exit Sub
        End If
        S_Data()
        txtCode.Focus()
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim Ds As New DataSet
        Dim Db As DataTable

        If RALVELIN_Data.Open_Data(Me, Ds, "Select * from KH_T_Hazine Where Code_AHZ = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Db = Ds.Tables("DB")
        ' With no row, EditMode stays False, so a later save inserts instead of updating.
        If Db.Rows.Count = 0 Then
            Exit Sub
        End If
        EditMode = True
        ' Columns are read by position, code first and then name.
        txtCode.Text = Db.Rows(0).Item(0).ToString 'Code_AHZ
        txtName.Text = Db.Rows(0).Item(1).ToString 'Name_AHZ
        Db = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
        Exit Sub
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQLSTR As String = ""

        If EditMode Then
            SQLSTR = " Update KH_T_Hazine Set "
            SQLSTR &= " Code_AHZ = " & Val(txtCode.Text)
            SQLSTR &= ",Name_AHZ = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            SQLSTR &= ",BGN =  " & 1
            ' The WHERE uses the original TableCode, so the SET above can change a row's code.
            SQLSTR &= " Where Code_AHZ =" & TableCode
        Else
            ' With no column list, the values must follow the table's column order: code, name,
            ' then the constant 1.
            SQLSTR = "Insert into KH_T_Hazine values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "' "
            SQLSTR &= "," & 1 & ")"
        End If

        If RALVELIN_Data.Sql_Command(Me, SQLSTR, True, "", Nothing) = False Then Return False

        ' On a modal form this closes it and tells the caller the save succeeded.
        Me.DialogResult = DialogResult.Yes
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
        ' After an error the function returns its default, False.
        Exit Function
    End Function

    Private Sub TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, txtCode.KeyPress
        Select Case sender.Name
            Case txtCode.Name : MdlsPoblic.RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select
        ' Chr(13) is the Enter key.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case txtCode.Name : txtName.Focus()
                Case txtName.Name : CmdSave.Focus()
            End Select
        End If
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus, txtCode.GotFocus
        MdlsGraphic.Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus, txtCode.LostFocus
        MdlsGraphic.Mdl_LostFocus(sender, True)
    End Sub

End Class
