' A dialog that loads and saves the KH_Setting row whose Dore equals the code passed to the
' constructor. On load it fills the combos, then reads the row. A found row turns on EditMode, so
' saving sends an UPDATE instead of an INSERT. A successful save closes the dialog with Yes.
Imports RALVELIN.Error
Imports RALVELIN.Tools
Public Class frm_KH_Setting
    Public TableCode As Int64
    Public TableName As String
    ''' <summary>
    ''' Set only by L_data when the row exists; S_Data uses it to choose between UPDATE and INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
    Public Sub New(TableCode As Int64)
        Me.TableCode = TableCode
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        cmbNoe.SelectedIndex = 0
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, True)

        ' Runs after the combos are filled so that L_data can set their SelectedIndex.
        L_data()
    End Sub

    Public Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        ' Makes the handler do nothing when it is called while the button is hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If S_Data() = True Then DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim Ds As New DataSet
        Dim Dt As DataTable
        Dim objcmd As SqlClient.SqlDataAdapter = Nothing

        If Not RALVELIN_Data.Open_Data(Me, Ds, "Select * from KH_Setting Where Dore =" & TableCode, objcmd, "DB") Then Exit Sub
        Dt = Ds.Tables("DB")
        ' With no row, EditMode stays False and the next save inserts.
        If Dt.Rows.Count = 0 Then Exit Sub
        EditMode = True

        txtCode.Text = RALVELIN_Public.Null_Load(Dt.Rows(0)("Dore"))

        TextBox1.Text = RALVELIN_Public.Null_Load(Dt.Rows(0)("Darsad_Mal"))
        TextBox2.Text = RALVELIN_Public.Null_Load(Dt.Rows(0)("Darsad_Avarez"))

        cmbNoe.SelectedIndex = Dt.Rows(0)("Noe_Barcode")
        CMB_Price.SelectedIndex = RALVELIN_Public.Null_Load(Dt.Rows(0)("Noe_Price"))
        ' The stored user value is one above the combo index, so User_BGN 3 selects index 2;
        ' S_Data adds the 1 back.
        cmbUser.SelectedIndex = RALVELIN_Public.Null_Load(Dt.Rows(0)("User_BGN")) - 1

        Dt = Nothing
        Exit Sub

L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Text)
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Sql As String = ""

        If EditMode = True Then
            Sql = " Update KH_Setting Set "
            Sql &= " Dore = " & txtCode.Z_Val
            Sql &= ",Noe_Barcode = " & cmbNoe.SelectedIndex
            ' Val reads the leading number and ignores the rest, so "12abc" gives 12 and "abc"
            ' gives 0.
            Sql &= ", Darsad_Mal = " & Val(TextBox1.Text)
            Sql &= ", Darsad_Avarez = " & Val(TextBox2.Text)
            Sql &= ",User_BGN = " & cmbUser.SelectedIndex + 1
            Sql &= ",Noe_Price = " & CMB_Price.SelectedIndex
            Sql &= ",Date_Update = getdate()"
            ' Matches on the constructor's TableCode rather than txtCode, so an edited code moves
            ' the row to the new Dore.
            Sql &= " Where Dore = " & TableCode
        Else
            ' The values have no column names, so their order must follow the table's column
            ' order.
            Sql = Sql & " Insert Into KH_Setting Values ("
            Sql = Sql & "  " & txtCode.Z_Val
            Sql = Sql & "," & cmbNoe.SelectedIndex
            Sql = Sql & ", " & Val(TextBox1.Text)
            Sql = Sql & ", " & Val(TextBox2.Text)
            Sql = Sql & "," & cmbUser.SelectedIndex + 1
            Sql = Sql & "," & CMB_Price.SelectedIndex
            Sql = Sql & ",getdate()"
            Sql = Sql & ")"
        End If
        ' On failure the function returns its default False and the dialog stays open.
        If RALVELIN_Data.Sql_Command(Me, Sql) = False Then Exit Function
        DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Text)
    End Function
End Class
