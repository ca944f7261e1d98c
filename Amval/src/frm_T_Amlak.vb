''' <summary>
''' Edits one AT_Amlak record and its detail rows: a positive TableCode loads an existing row, and
''' zero or less starts a new record numbered by Max_Data. Detail rows are staged in a per-form
''' temporary table, which RENMENO creates on first use, fills from AT_Amlak_Dtl and shows in DGW.
''' The grid's delete works only on that staging table. Saving writes the main row, its picture and
''' the staged details inside one transaction named "BT", then passes the staging table's name to
''' Del_Filde. Button1 repeats the insert for up to 100 consecutive codes, each with the same
''' details.
''' </summary>
Public Class frm_T_Amlak
    '****moshakhasat form
    Dim TableCode As Long
    Public Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode
        InitializeComponent()
        TabPage1.BackColor = RALVELIN_Public.CMD_Back_Color
        TabPage2.BackColor = RALVELIN_Public.CMD_Back_Color
        TabPage3.BackColor = RALVELIN_Public.CMD_Back_Color
        Z_Date2.Text = MeDate
        ' Index 0 of cmbUser stands for the user's own level, because S_Data stores Level_User +
        ' SelectedIndex and L_data reverses that sum.
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        cmbUser.SelectedIndex = 0
        lbl_Fild_1.Text = AT_Filde_1
        lbl_Fild_2.Text = AT_Filde_2
        lbl_Fild_3.Text = AT_Filde_3
        lbl_Fild_4.Text = AT_Filde_4
    End Sub
    ''' <summary>
    ''' Set only by L_data when the row is found; S_Data uses it to choose between Update and
    ''' Insert.
    ''' </summary>
    Dim EditMode As Boolean = False
    Private Sub frm_T_Amlak_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        txtCode.Focus()
    End Sub
    ''' <summary>
    ''' Name of the staging table. It stays Nothing until the first RENMENO call creates the table;
    ''' delete, save and exit then share it.
    ''' </summary>
    Dim Name_TMP_Data As String
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid's tab is selected while loading so the grid is created at its real size before
        ' RENMENO sets column widths from DGW.Width. Page one is shown again afterwards.
        TabControl1.SelectedTab = TabPage3
        RENMENO()
        TabControl1.SelectedTab = TabPage1
        ' A new record takes the next Code_Amlak from Max_Data, and Pelak defaults to that same
        ' number.
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Amlak", "Code_Amlak", 1)
            txtPelak.Text = txtCode.Text

        End If
        txtCode.Focus()
    End Sub
    Private Sub Z_Kala_Z_Change(sender As Object) Handles Z_Kala.Z_Change
        ' Copies the Z_Kala text only while the name is blank, so a name the user typed is kept.
        If txtName.Text = "" Then
            txtName.Text = Z_Kala.Text
        End If
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMatn.Z_Keylost
        ' Only Enter moves focus; any other key leaves focus where it is.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case Z_Vaziat.Name
                txtMatn.Focus()
            Case txtMatn.Name
                TabControl1.SelectedTab = TabPage2
                Z_Date3.Focus()
        End Select
    End Sub
    Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click, Button1.Click
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Not txtName.Check_Validate(Nothing) Then Exit Sub
        If Not Z_Hesab.Check_Validate() Then Exit Sub
        If Not Z_Kala.Check_Validate() Then Exit Sub
        If Not Z_Vaziat.Check_Validate() Then Exit Sub

        ' The lifetime check runs only when both years and months are zero, so a non-zero value in
        ' either one passes.
        If txtOmr.Z_Val + txtMah.Z_Val = 0 Then
            If Not txtOmr.Check_Validate(Nothing) Then Exit Sub
        End If
        ' A positive txt3 amount makes Z_Price1, txt2 and txt4 required.
        If txt3.z_Price > 0 Then
            If Not Z_Price1.Check_Validate(Nothing, True) Then Exit Sub
            If Not txt2.Check_Validate(Nothing) Then Exit Sub
            If Not txt4.Check_Validate(Nothing, True) Then Exit Sub
        End If
        ' dbo.Check_Amlak returns a message or nothing. A message must be confirmed with Yes, and
        ' even then a result whose first character is "2" stops the save.
        Dim SQL As String = RALVELIN_Data.Find_Data(Me, "Select dbo.Check_Amlak(" & txtCode.Z_Val & "," & Z_Kala.Val_ID & "," & Z_Hesab.Val_ID & "," & txtOmr.Z_Val & ")")
        If SQL <> Nothing Then
            If RALVELIN_Error.MDL_MsgBox(SQL, RALVELIN_Error.Noe_Msgbox.Valid, Me.Text, RALVELIN_Error.Noe_Button.OK) <> vbYes Then Exit Sub '/// abrtal
            If Mid(SQL, 1, 1) = "2" Then Exit Sub '/// barregashtan
        End If

        ' Bulk entry: Val turns non-numeric input into 0, so only 1 to 100 copies are accepted.
        ' L_data hides Button1, so this path exists only for new records.
        If sender.name = Button1.Name Then
            Dim Num As Long = Val(InputBox("تعداد کالا را وارد کنید", "ورودی جمعی", "", -1, -1))
            If Num <= 0 Then Exit Sub
            If Num > 100 Then Exit Sub
            If RALVELIN_Error.MDL_MsgBox("مایل به ذخیره " & Num & " عدد از " & Z_Kala.Text & " هستید؟", RALVELIN_Error.Noe_Msgbox.Valid, "ورودی جمعی", RALVELIN_Error.Noe_Button.OK) <> vbYes Then Exit Sub
            ' Setting DialogResult closes the form when it was shown as a dialog, and Yes tells
            ' the caller that the save succeeded.
            If S_Data(Num) Then Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            If S_Data(1) Then Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub
    Sub L_data()
        ' Any failure while filling the controls jumps to L0; controls filled before the failure
        ' keep their values.
        On Error GoTo L0
        Dim DS As New DataSet
        If RALVELIN_Data.Open_Data(Me, DS, "Select * from AT_Amlak Where Code_Amlak = " & TableCode, Nothing, "DB") = False Then Exit Sub
        Dim DT As DataTable = DS.Tables("DB")
        If DT.Rows.Count = 0 Then Exit Sub
        EditMode = True
        txtCode.Text = DT.Rows(0)("Code_Amlak")
        Z_Kala.ID = DT.Rows(0)("Code_Kala")
        txtName.Text = DT.Rows(0)("Name_Amlak")
        Z_Hesab.ID = DT.Rows(0)("Code_Hesab")
        txtPelak.Text = DT.Rows(0)("Pelak")
        Z_Date2.Text = DT.Rows(0)("Date_B")
        txtOmr.Text = DT.Rows(0)("Omr_Amlak")
        txtMah.Text = DT.Rows(0)("Omr_Mah")
        Z_Vaziat.ID = DT.Rows(0)("Code_AT_Vaziat")
        txtMatn.Text = DT.Rows(0)("Matn_Amlak")
        Z_Pic1.Image = MDL_Load_Image(DT.Rows(0)("Pic"))
        Z_Date3.Text = DT.Rows(0)("Date_G")
        txtTel.Text = DT.Rows(0)("Tel")
        Z_Price2.z_Price = DT.Rows(0)("Price_ES")
        txtCompany.Text = DT.Rows(0)("Company")
        txtSerial.Text = DT.Rows(0)("Serial")
        txtModel.Text = DT.Rows(0)("Model")
        txtNoe.Text = DT.Rows(0)("Noe")
        Z_Price1.z_Price = DT.Rows(0)("Price_Amlak")
        txt1.Text = DT.Rows(0)("Filde1")
        txt2.Text = DT.Rows(0)("Filde2")
        txt3.text = DT.Rows(0)("Filde3")
        txt4.text = DT.Rows(0)("Filde4")
        Button1.Visible = False
        User_Info1.Z_Load(DT.Rows(0)("Code_User"))
        ' Turns the stored level back into a combo index. For example, Level_U 5 with user level 3
        ' gives index 2, and a Level_U below the user's level gives index 0.
        If DT.Rows(0)("Level_U") < RALVELIN_User.z_User.Level_User Then
            cmbUser.SelectedIndex = 0
        Else
            cmbUser.SelectedIndex = DT.Rows(0)("Level_U") - RALVELIN_User.z_User.Level_User
        End If
        ' When this check fails, the save and grid buttons are hidden; the grid handlers test
        ' sender.visible, so the keyboard and menu routes are blocked as well.
        If Mdl_Level_Enable(Me, "", DT.Rows(0)("Level_U"), True) = False Then
            CmdSave.Visible = False
            CmdSNew.Visible = False
            CmdSDelete.Visible = False
        End If
        DT = Nothing
        Exit Sub
L0:
        Call RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Doubles single quotes so the text fits inside a quoted SQL literal; for example, a'b becomes
    ''' a''b. Nothing is returned unchanged.
    ''' </summary>
    Private Function Sql_Text(ByVal Value As String) As String
        If Value Is Nothing Then Return Value
        Return Value.Replace("'", "''")
    End Function
    Private Function S_Data(ByVal xNum As Integer) As Boolean
        ' A false result stops the save before any transaction begins.
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "AT_Amlak", "Code_Amlak", TableCode) Then Return False
        ' Every statement below runs in transaction "BT". The first failing Sql_Command jumps to
        ' L0, which rolls back everything written by earlier iterations.
        RALVELIN_Data.Begin_Transaction("BT")
        ' In edit mode xNum is 1, because the bulk button is hidden there.
        For i As Integer = 0 To xNum - 1
            Dim SQL As String = ""
            If EditMode = True Then
                SQL = " Update AT_Amlak Set "
                SQL &= "Code_Amlak = " & txtCode.Z_Val
                SQL &= ",Code_Kala=" & Z_Kala.ID
                SQL &= ",Name_Amlak='" & Sql_Text(txtName.Text.Trim) & "'"
                SQL &= ",Code_Hesab=" & Z_Hesab.ID
                SQL &= ",Pelak='" & Sql_Text(txtPelak.Text.Trim) & "'"
                SQL &= ",Date_B='" & Sql_Text(Z_Date2.Text) & "'"
                SQL &= ",Omr_Amlak=" & txtOmr.Z_Val
                SQL &= ",Omr_Mah=" & txtMah.Z_Val
                SQL &= ",Code_AT_Vaziat=" & Z_Vaziat.ID
                SQL &= ",Matn_Amlak='" & Sql_Text(txtMatn.Text.Trim) & "'"
                SQL &= ",Pic=Null"
                SQL &= ",Date_G='" & Sql_Text(Z_Date3.Text) & "'"
                SQL &= ",Tel='" & Sql_Text(txtTel.Text.Trim) & "'"
                SQL &= ",Price_ES=" & Z_Price2.z_Price
                SQL &= ",Company='" & Sql_Text(txtCompany.Text.Trim) & "'"
                SQL &= ",Serial='" & Sql_Text(txtSerial.Text.Trim) & "'"
                SQL &= ",Model='" & Sql_Text(txtModel.Text.Trim) & "'"
                SQL &= ",Noe='" & Sql_Text(txtNoe.Text.Trim) & "'"
                SQL &= ",Price_Amlak=" & Val(Z_Price1.z_Price)
                SQL &= ",Filde1='" & Sql_Text(txt1.Text.Trim) & "'"
                SQL &= ",Filde2='" & Sql_Text(txt2.Text.Trim) & "'"
                SQL &= ",Filde3='" & txt3.z_Price & "'"
                SQL &= ",Filde4='" & txt4.z_Price & "'"
                SQL &= ",Code_User =" & RALVELIN_User.z_User.Code_User
                SQL &= ",Date_Update = Getdate()"
                ' Stores the level as the user's level plus the combo index; for example, level 3
                ' with index 2 stores 5.
                SQL &= ", Level_U= " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
                SQL &= " Where Code_Amlak =" & TableCode
            Else
                ' The values are positional, so they must follow the table's column order. Copy i
                ' gets code txtCode + i; for example, code 120 with three copies inserts 120, 121
                ' and 122.
                SQL = "Insert into AT_Amlak values(" & txtCode.Z_Val + i
                SQL &= "," & Z_Kala.ID
                SQL &= ",'" & Sql_Text(txtName.Text.Trim) & "'"
                SQL &= "," & Z_Hesab.ID
                SQL &= ",'" & txtCode.Z_Val + i & "'"
                SQL &= ",'" & Sql_Text(Z_Date2.Text) & "'"
                SQL &= ",'" & Sql_Text(txtMatn.Text.Trim) & "'"
                SQL &= ",Null"
                SQL &= ",'" & Sql_Text(Z_Date3.Text) & "'"
                SQL &= ",'" & Sql_Text(txtTel.Text.Trim) & "'"
                SQL &= "," & Z_Price2.z_Price
                SQL &= ",'" & Sql_Text(txtCompany.Text.Trim) & "'"
                SQL &= ",'" & Sql_Text(txtSerial.Text.Trim) & "'"
                SQL &= ",'" & Sql_Text(txtModel.Text.Trim) & "'"
                SQL &= ",'" & Sql_Text(txtNoe.Text.Trim) & "'"
                SQL &= "," & Val(Z_Price1.z_Price)
                SQL &= ",'" & Sql_Text(txt1.Text.Trim) & "'"
                SQL &= ",'" & Sql_Text(txt2.Text.Trim) & "'"
                SQL &= ",'" & txt3.z_Price & "'"
                SQL &= ",'" & txt4.z_Price & "'"
                SQL &= "," & RALVELIN_User.z_User.Code_User
                SQL &= ",Getdate(),1"
                SQL &= "," & txtOmr.Z_Val()
                SQL &= "," & Z_Vaziat.ID
                SQL &= ",0,0"
                SQL &= ", " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
                SQL &= ",null"
                SQL &= "," & txtMah.Z_Val()
                SQL &= ")"
            End If
            If RALVELIN_Data.Sql_Command(Me, SQL, True, "", Nothing) = False Then GoTo L0
            ' The row is written with Pic as Null, and the picture is then saved separately under
            ' that copy's code.
            If Z_Pic1.Image IsNot Nothing Then
                Call MDL_SaveImage(Me, txtCode.Z_Val + i, Z_Pic1.Image, "AT_Amlak", "Code_Amlak", "Pic")
            End If
            ' Replaces the details: it deletes the rows for TableCode, then copies every staged
            ' row under code + i, so each bulk copy receives the full detail set.
            SQL = "Delete From AT_Amlak_Dtl Where Code_Amlak=" & TableCode & vbNewLine
            SQL &= " INSERT INTO AT_Amlak_Dtl (Code_Amlak,Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ)" & _
                   " Select " & txtCode.Z_Val + i & ",Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ" & _
                   " From " & Name_TMP_Data
            If RALVELIN_Data.Sql_Command(Me, SQL, True, "", Nothing) = False Then GoTo L0
            ' Del_Filde runs only after the last iteration, because every iteration still reads
            ' from the staging table.
            If i = xNum - 1 Then RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
        Next
        RALVELIN_Data.Commit_Transaction("BT")
        Return True
L0:
        RALVELIN_Data.RollBack_Transaction(Me, "BT")
        Return False
    End Function
    Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Exit also passes the staging table's name to Del_Filde, so an unsaved form clears its
        ' staging table too.
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
    End Sub
#Region "RENMENO_Jozii"
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        ' Double-click goes through the edit handler only when the grid has rows.
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub

    Private Sub DGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGW.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        ' Enter edits the current row when the grid has rows and otherwise starts a new one.
        If DGW.RowCount > 0 Then
            CmdSEdit_Click(CmdSEdit, Nothing)
        Else
            CmdSNew_Click(CmdSNew, Nothing)
        End If
    End Sub

    Sub CmdSDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Delete() = False Then Exit Sub
        ' Deletes from the staging table by the ID_AJ held in the last cell and shows cell 1 in
        ' the prompt. On success the action is logged and the grid is re-queried; AT_Amlak_Dtl
        ' changes only when the form is saved.
        If RALVELIN_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_AJ", DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, "", " آيا مايل به حذف " & vbNewLine & "'" & DGW.CurrentRow.Cells(1).Value & "'" & vbNewLine & " هستيد؟", True, False) = True Then
            RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.User_Delete, DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, Me.Text)
            RENMENO()
        Else
            Exit Sub
        End If
    End Sub
    Sub CmdSEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Edit() = False Then Exit Sub
    End Sub
    Sub CmdSNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If sender.visible = False Then Exit Sub
        If RALVELIN_User.Mdl_User_New() = False Then Exit Sub
        CmdSNew.Focus()
    End Sub
    ''' <summary>
    ''' One handler serves all three menu items. It passes the matching button as sender so the
    ''' visibility checks still apply.
    ''' </summary>
    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click
        Select Case sender.name
            Case TMI_New.Name : CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name : CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name : CmdSDelete_Click(CmdSDelete, e)
        End Select

    End Sub

    Sub RENMENO()
        Dim SQL As String = ""
        ' Only the first call creates the staging table and, for an existing record, copies its
        ' details in ID_AJ order; later calls only re-query. The IDENTITY column gives the copied
        ' rows new ID_AJ values.
        If Name_TMP_Data = Nothing Then
            Name_TMP_Data = RALVELIN_Public.Get_TMP_Name(Me.Name, True)
            SQL = "CREATE TABLE  " & Name_TMP_Data & " (ID_AJ int IDENTITY(1,1) NOT NULL,Sharh_AJ varchar(50) COLLATE Arabic_CI_AS NOT NULL,Num_AJ Money NOT NULL,Code_AT_Vahed int NOT NULL,Date_AJ Varchar(10),Mant_AJ varchar(100)) ON [PRIMARY]"
            If RALVELIN_Data.Sql_Command(Me, SQL, True, "", Nothing) = False Then Exit Sub
            If TableCode > 0 Then
                If RALVELIN_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ)" & _
                               " Select Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ" & _
                               " From AT_Amlak_Dtl Where Code_Amlak =" & Val(TableCode) & " Order By ID_AJ", True, "", Nothing) = False Then Exit Sub
            End If
        End If
        ' The column order is fixed. RENMENO sets widths by position, and delete reads ID_AJ from the
        ' last cell and the description from cell 1, so ID_AJ must stay last.
        SQL = "Select ROW_NUMBER() OVER(ORDER BY ID_AJ) as 'radif' ,Sharh_AJ,Cast(Num_AJ as int),Code_AT_Vahed,dbo.Get_Child(Code_AT_Vahed),Date_AJ,Mant_AJ,ID_AJ" & _
              " from " & Name_TMP_Data & _
              " Order By ID_AJ "
        If RALVELIN_Data.RENMENO(Me, DGW, SQL, -1, -1) = False Then Exit Sub
        With DGW
            If .Columns.Count = 0 Then Exit Sub
            ' Widths are fractions of the grid width, 0.98 in total; a 1000-pixel grid gives 50,
            ' 200, 100, 100, 100, 100 and 330. Column 7 (ID_AJ) is hidden but still read by
            ' delete.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.2
            .Columns(2).Width = .Width * 0.1
            .Columns(3).Width = .Width * 0.1
            .Columns(4).Width = .Width * 0.1
            .Columns(5).Width = .Width * 0.1
            .Columns(6).Width = .Width * 0.33
            .Columns(7).Visible = False
            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "شرح اجزاء"
            .Columns(2).HeaderText = "تعداد"
            .Columns(3).HeaderText = "واحد"
            .Columns(4).HeaderText = "واحد شمارش"
            .Columns(5).HeaderText = "تاریخ گارانتی"
            .Columns(6).HeaderText = "توضیحات"
            .Columns(7).HeaderText = "ID_AJ"
        End With
        ' Selects the first row so Enter and the edit handler have a current row.
        If DGW.Rows.Count > 0 Then DGW.Rows(0).Selected = True

    End Sub
#End Region
    Private Sub txtName_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.Z_Keylost
        ' Moves focus to Z_Hesab when txtName raises Z_Keylost.
        Z_Hesab.Focus()
    End Sub
End Class
