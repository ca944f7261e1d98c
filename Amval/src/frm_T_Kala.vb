''' <summary>
''' A dialog that creates or edits one row of AT_Kala, keyed by the code given to the constructor.
''' On load, a positive code fills the controls from the stored row through L_data; otherwise the
''' code box is prefilled by RALVELIN_Data.Max_Data. Saving checks the controls in order, then
''' S_Data writes an UPDATE or an INSERT, chosen by EditMode, and the dialog returns Yes when the
''' command succeeds.
''' </summary>
Public Class frm_T_Kala
    Dim TableCode As Long
    ''' <summary>
    ''' Only L_data sets this, and only when the row is found, so a positive TableCode with no
    ''' matching row still saves as an insert.
    ''' </summary>
    Dim EditMode As Boolean = False
    Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Kala", "Code_Kala", 1)
        End If
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks stop at the first failing control, so nothing is written unless all five pass.
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Not txtName.Check_Validate(Nothing) Then Exit Sub
        If Not Z_Vahed.Check_Validate() Then Exit Sub
        If Not Z_Groh_D.Check_Validate() Then Exit Sub
        If Not Z_SH1.Check_Validate() Then Exit Sub
        If S_Data() Then DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    Sub L_data()
        On Error GoTo Err
        Dim tmp_ds As New DataSet
        If Not RALVELIN_Data.Open_Data(Me, tmp_ds, "Select * from AT_Kala Where Code_Kala = " & TableCode, Nothing, "DB") Then Exit Sub
        Dim tmp_Table As DataTable = tmp_ds.Tables("DB")
        ' With no matching row, EditMode stays False and the form behaves as a new record.
        If tmp_Table.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' Columns 0 to 5 are read by position, so these lines depend on the column order of
        ' AT_Kala.
        txtCode.Text = tmp_Table.Rows(0).Item(0).ToString
        txtName.Text = tmp_Table.Rows(0).Item(1).ToString
        txtLatin.Text = tmp_Table.Rows(0).Item(2).ToString
        Z_Vahed.ID = CLng(tmp_Table.Rows(0).Item(3))
        Z_Groh_D.ID = tmp_Table.Rows(0).Item(4)
        Z_SH1.ID = CStr(tmp_Table.Rows(0).Item(5))
        User_Info1.Z_Load(CLng(tmp_Table.Rows(0).Item("Code_User")))
        txt_Omr.Text = CStr(tmp_Table.Rows(0).Item("Matn_Kala"))

        tmp_Table = Nothing
        Exit Sub
' Any fault while loading, such as a null in a converted column, lands here; controls filled
' before the fault keep their values.
Err:    RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub


    Private Function S_Data() As Boolean
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "AT_Kala", "Code_Kala", TableCode) Then Return False
        Dim Sql As String = ""
        If EditMode Then
            Sql = " Update AT_Kala Set "
            Sql &= "Code_Kala = " & txtCode.Z_Val
            ' Single quotes are doubled so the text stays inside its SQL string literal.
            Sql &= ",Name_Kala = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",Name_Latin = '" & txtLatin.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",Code_AT_Vahed = " & Z_Vahed.ID
            Sql &= ",Code_AT_Groh = " & Z_Groh_D.ID
            Sql &= ",Code_Ravesh = " & Z_SH1.ID
            Sql &= ",Matn_Kala = '" & txt_Omr.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",Code_User =" & RALVELIN_User.z_User.Code_User
            Sql &= ",Date_Update = Getdate()"
            ' The row is matched on the original TableCode, so the update above can change the key
            ' itself.
            Sql &= " Where Code_Kala =" & TableCode
        Else
            Sql = "Insert into AT_Kala (Code_Kala ,Name_Kala ,Name_Latin,Matn_Kala ,Code_AT_Vahed ,Code_AT_Groh ,Code_Ravesh ,Code_User ,Date_Update ,BGN)"
            Sql &= " values(" & txtCode.Z_Val & ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",'" & txtLatin.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",'" & txt_Omr.Text.Trim.Replace("'", "''") & "'"

            Sql &= "," & Z_Vahed.ID
            Sql &= "," & Z_Groh_D.ID
            Sql &= "," & Z_SH1.ID
            Sql &= "," & RALVELIN_User.z_User.Code_User
            ' New rows get Date_Update from the server clock and BGN set to 1.
            Sql &= ",Getdate(),1)"
        End If
        Return RALVELIN_Data.Sql_Command(Me, Sql, True, "", Nothing)
    End Function
End Class
