' Edits one asset row in AT_Amval together with its list of parts, which is held in a per-form
' temporary table until the asset is saved. On load, RENMENO creates that table and fills the
' grid. For an existing record it first copies the stored AT_Amval_Dtl rows into it, and L_data
' then fills the fields; for a new record Max_Data proposes the next code. The part buttons open
' frm_T_Amval_Dtl or MsgBox_Delete against the temporary table's name. Saving validates the
' fields, asks dbo.Check_Amval for warnings, then S_Data writes one or more asset rows and their
' parts inside transaction "BT". Name_TMP_Data is the state all of these share, so RENMENO must
' run before any save or part dialog.
Imports RALVELIN.Tools
Imports RALVELIN.Public.User
Imports RALVELIN.Error.RALVELIN_Error
Public Class frm_T_Amval
    ''' <summary>
    ''' Code_Amval of the record being edited; zero means a new record. It is also the key used to
    ''' delete old part rows and to update the asset row.
    ''' </summary>
    Private TableCode As Long
    ''' <summary>
    ''' Set to True only by L_data when a row is found; S_Data uses it to choose between UPDATE and
    ''' INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
    ''' <summary>
    ''' Name of the temporary parts table; it stays Nothing until the first RENMENO call, which
    ''' creates it once.
    ''' </summary>
    Private Name_TMP_Data As String

    ''' <summary>
    ''' Used when the caller shows the form itself and reads the result afterwards.
    ''' </summary>
    Public Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        TabPage1.BackColor = RALVELIN_Public.CMD_Back_Color
        TabPage2.BackColor = RALVELIN_Public.CMD_Back_Color
        TabPage3.BackColor = RALVELIN_Public.CMD_Back_Color
        Z_Date2.Text = MeDate
        ' cmbUser offsets the access level: the saved Level_U is the current user's level plus
        ' SelectedIndex, so index 0 keeps the user's own level.
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        cmbUser.SelectedIndex = 0
        lbl_Fild_1.Text = AT_Filde_1
        lbl_Fild_2.Text = AT_Filde_2
        lbl_Fild_3.Text = AT_Filde_3
        lbl_Fild_4.Text = AT_Filde_4
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Shows the form modally from inside the constructor, so Load and any save run before the
    ''' constructor returns. Code_Save receives the saved code only when a save set DialogResult to
    ''' Yes; otherwise it receives 0.
    ''' </summary>
    Public Sub New(ByVal TableCode As Long, ByRef Code_Save As Long)
        Me.TableCode = TableCode
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        TabPage1.BackColor = RALVELIN_Public.CMD_Back_Color
        TabPage2.BackColor = RALVELIN_Public.CMD_Back_Color
        TabPage3.BackColor = RALVELIN_Public.CMD_Back_Color
        Z_Date2.Text = MeDate
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        cmbUser.SelectedIndex = 0
        lbl_Fild_1.Text = AT_Filde_1
        lbl_Fild_2.Text = AT_Filde_2
        lbl_Fild_3.Text = AT_Filde_3
        lbl_Fild_4.Text = AT_Filde_4

        ' Add any initialization after the InitializeComponent() call.
        If Me.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Code_Save = txtCode.Z_Val
        Else
            Code_Save = 0
        End If
    End Sub

    Private Sub frm_T_Amval_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtCode.Focus()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The parts tab is shown while RENMENO fills the grid, then the form returns to the first tab.
        TabControl1.SelectedTab = TabPage3
        RENMENO()
        TabControl1.SelectedTab = TabPage1
        ' A positive TableCode loads the existing record; otherwise the proposed next code also
        ' becomes the default plate number.
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Amval", "Code_Amval", 1)
            txtPelak.Text = txtCode.Text
        End If
        txtCode.Focus()

    End Sub

    ''' <summary>
    ''' Copies the item's text into the name only while the name is empty, so a name the user has
    ''' typed is never overwritten.
    ''' </summary>
    Private Sub Z_Kala_Z_Change(ByVal sender As Object) Handles Z_Kala.Z_Change
        If txtName.Text = "" Then
            txtName.Text = Z_Kala.Text
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus onward: from the status field to the text box, and from the text box to
    ''' the warranty date on the second tab.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMatn.Z_Keylost
        If e.KeyChar = vbCr Then
            Select Case sender.Name
                Case Z_Vaziat.Name
                    txtMatn.Focus()
                Case txtMatn.Name
                    TabControl1.SelectedTab = TabPage2
                    Z_Date3.Focus()
            End Select
        End If
    End Sub


#Region "Click Button"
    ''' <summary>
    ''' Shared by CmdSave, which saves one record, and Button1, which saves several numbered copies
    ''' at once.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click, Button1.Click
        If txtCode.Check_Validate(Nothing) = False Then Exit Sub
        If txtName.Check_Validate(Nothing) = False Then Exit Sub
        If Z_Hesab.Check_Validate = False Then Exit Sub
        If Z_Kala.Check_Validate = False Then Exit Sub
        If Z_Vaziat.Check_Validate = False Then Exit Sub

        ' The server function receives the code, item, account and life values, and returns a
        ' warning text or nothing.
        Dim xMSG As String = RALVELIN_Data.Find_Data(Me, "Select dbo.Check_Amval(" & txtCode.Z_Val & "," & _
                                                Z_Kala.Val_ID & "," & _
                                                Z_Hesab.Val_ID & "," & _
                                                txtOmr.Z_Val & ")")
        ' A warning is shown as a Yes/No question. No cancels the save, and even Yes stops it when
        ' the text starts with "2", so such messages block the save.
        If xMSG <> Nothing Then
            If RALVELIN_Error.MDL_MsgBox(xMSG, CType(4, Noe_Msgbox), Me.Text, 0) = MsgBoxResult.Yes Then
                If Microsoft.VisualBasic.Mid(xMSG, 1, 1) = "2" Then Exit Sub
            Else
                Exit Sub
            End If
        End If
        If sender.name = Button1.Name Then
            ' Val returns 0 for empty or non-numeric input, so only counts from 1 to 100 pass the
            ' checks below. For example, 3 saves codes C, C+1 and C+2.
            Dim num As Long = Val(InputBox("تعداد کالا را وارد کنید", "ورودی جمعی"))
            If num <= 0 Then Exit Sub
            If num > 100 Then Exit Sub
            If RALVELIN_Error.MDL_MsgBox("مایل به ذخیره " & num & " عدد از " & Z_Kala.Text & " هستید؟", CType(4, Noe_Msgbox), "ورودی جمعی", 0) <> MsgBoxResult.Yes Then Exit Sub
            ' DialogResult Yes closes the modal form and lets the ByRef constructor return the
            ' code.
            If S_Data(num) = True Then Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            If S_Data(1) = True Then Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If

    End Sub
    ''' <summary>
    ''' Any failure while reading or assigning the columns jumps to L0 and is reported through
    ''' Error_Box, leaving the remaining fields unfilled.
    ''' </summary>
    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        If RALVELIN_Data.Open_Data(Me, DS, "Select * from AT_Amval Where Code_Amval = " & TableCode, Nothing, "DB") = False Then Exit Sub
        With DS.Tables("DB")
            ' When no row is found, EditMode stays False and a later save inserts a new record.
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            txtCode.Text = .Rows(0).Item("Code_Amval")
            Z_Kala.ID = .Rows(0).Item("Code_Kala")
            txtName.Text = .Rows(0).Item("Name_Amval")
            Z_Hesab.ID = .Rows(0).Item("Code_Hesab")
            txtPelak.Text = .Rows(0).Item("Pelak")
            Z_Date2.Text = .Rows(0).Item("Date_B")
            txtOmr.Text = .Rows(0).Item("Omr_Amval")
            txtMah.Text = .Rows(0).Item("Omr_Mah")
            Z_Vaziat.ID = .Rows(0).Item("Code_AT_Vaziat")
            txtMatn.Text = .Rows(0).Item("Matn_Amval")

            Z_Pic1.Image = MDL_Load_Image(.Rows(0).Item("Pic"))
            Z_Date3.Text = .Rows(0).Item("Date_G")
            txtTel.Text = .Rows(0).Item("Tel")
            Z_Price2.z_Price = .Rows(0).Item("Price_ES")
            txtCompany.Text = .Rows(0).Item("Company")
            txtSerial.Text = .Rows(0).Item("Serial")
            txtModel.Text = .Rows(0).Item("Model")
            txtNoe.Text = .Rows(0).Item("Noe")
            Z_Price1.z_Price = .Rows(0).Item("Price_Amval")
            txt1.Text = .Rows(0).Item("Filde1")
            txt2.Text = .Rows(0).Item("Filde2")
            txt3.text = .Rows(0).Item("Filde3")
            txt4.text = .Rows(0).Item("Filde4")
            ' Bulk saving is hidden in edit mode, so an update always runs with a count of 1.
            Button1.Visible = False
            User_Info1.Z_Load(.Rows(0).Item("Code_User"))
            ' Turns the stored level back into a combo index relative to the user. With user level
            ' 2, a stored level of 4 gives index 2, while a stored level of 1 is clamped to index
            ' 0.
            If .Rows(0).Item("Level_U") < RALVELIN_User.z_User.Level_User Then cmbUser.SelectedIndex = 0 Else cmbUser.SelectedIndex = .Rows(0).Item("Level_U") - RALVELIN_User.z_User.Level_User
            ' When the record's level is not editable for this user, the save and part buttons are
            ' hidden. The part handlers check sender.Visible, so the menu route is blocked as
            ' well.
            If Amval.Mdl_Level_Enable(Me, , .Rows(0).Item("Level_U")) = False Then
                CmdSave.Visible = False
                CmdSNew.Visible = False
                CmdSDelete.Visible = False
            End If
        End With
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data(ByVal xNum As Integer) As Boolean
        ' The duplicate-code check runs before the transaction starts, so a rejected code opens
        ' nothing that would need a rollback.
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "AT_Amval", "Code_Amval", TableCode) Then Return False
        RALVELIN_Data.Begin_Transaction("BT")
        ' On Error is set after the transaction begins, so any runtime error in the loop reaches
        ' L0 and rolls back every copy written so far.
        On Error GoTo L0
        ' Each pass writes one asset row with code txtCode + n, together with its own full copy of
        ' the parts list.
        For n As Integer = 0 To xNum - 1
            Dim tSQL As String = ""
            If EditMode = True Then
                tSQL = " Update AT_Amval Set "
                tSQL = tSQL & "Code_Amval = " & txtCode.Z_Val
                tSQL = tSQL & ",Code_Kala=" & Z_Kala.ID
                tSQL = tSQL & ",Name_Amval='" & SqlText(txtName.Text.Trim) & "'"
                tSQL = tSQL & ",Code_Hesab=" & Z_Hesab.ID
                tSQL = tSQL & ",Pelak='" & SqlText(txtPelak.Text.Trim) & "'"
                tSQL = tSQL & ",Date_B='" & SqlText(Z_Date2.Text) & "'"
                tSQL = tSQL & ",Omr_Amval=" & txtOmr.Z_Val
                tSQL = tSQL & ",Omr_Mah=" & txtMah.Z_Val
                tSQL = tSQL & ",Code_AT_Vaziat=" & Z_Vaziat.ID
                tSQL = tSQL & ",Matn_Amval='" & SqlText(txtMatn.Text.Trim) & "'"
                ' The picture is cleared here and rewritten below by MDL_SaveImage only when an
                ' image is present.
                tSQL = tSQL & ",Pic=Null"
                tSQL = tSQL & ",Date_G='" & SqlText(Z_Date3.Text) & "'"
                tSQL = tSQL & ",Tel='" & SqlText(txtTel.Text.Trim) & "'"
                tSQL = tSQL & ",Price_ES=" & Z_Price2.z_Price
                tSQL = tSQL & ",Company='" & SqlText(txtCompany.Text.Trim) & "'"
                tSQL = tSQL & ",Serial='" & SqlText(txtSerial.Text.Trim) & "'"
                tSQL = tSQL & ",Model='" & SqlText(txtModel.Text.Trim) & "'"
                tSQL = tSQL & ",Noe='" & SqlText(txtNoe.Text.Trim) & "'"
                tSQL = tSQL & ",Price_Amval=" & Val(Z_Price1.z_Price)
                tSQL = tSQL & ",Filde1='" & SqlText(txt1.Text.Trim) & "'"
                tSQL = tSQL & ",Filde2='" & SqlText(txt2.Text.Trim) & "'"
                tSQL = tSQL & ",Filde3='" & txt3.z_Price & "'"
                tSQL = tSQL & ",Filde4='" & txt4.z_Price & "'"
                tSQL = tSQL & ",Code_User =" & RALVELIN_User.z_User.Code_User
                tSQL = tSQL & ",Date_Update = Getdate()"
                ' Level_U is the user's level plus the combo index, the inverse of the mapping in
                ' L_data.
                tSQL = tSQL & ", Level_U= " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
                tSQL = tSQL & " Where Code_Amval =" & TableCode
            Else
                ' This INSERT has no column list, so the values must follow AT_Amval's physical
                ' column order. The fixed literals below fill positional columns, and adding a
                ' column to the table changes what each position means.
                tSQL = "Insert into AT_Amval values(" & (txtCode.Z_Val + n)
                tSQL = tSQL & "," & Z_Kala.ID
                tSQL = tSQL & ",'" & SqlText(txtName.Text.Trim) & "'"
                tSQL = tSQL & "," & Z_Hesab.ID
                ' In insert mode the plate must be numeric: CDbl throws on other text and the save
                ' rolls back. Each copy gets plate + n, e.g. plate 500 gives 500, 501 and 502.
                tSQL = tSQL & ",'" & CDbl(txtPelak.Text.Trim) + n & "'"
                tSQL = tSQL & ",'" & SqlText(Z_Date2.Text) & "'"
                tSQL = tSQL & ",'" & SqlText(txtMatn.Text.Trim) & "'"
                tSQL = tSQL & ",Null"
                tSQL = tSQL & ",'" & SqlText(Z_Date3.Text) & "'"
                tSQL = tSQL & ",'" & SqlText(txtTel.Text.Trim) & "'"
                tSQL = tSQL & "," & Z_Price2.z_Price
                tSQL = tSQL & ",'" & SqlText(txtCompany.Text.Trim) & "'"
                tSQL = tSQL & ",'" & SqlText(txtSerial.Text.Trim) & "'"
                tSQL = tSQL & ",'" & SqlText(txtModel.Text.Trim) & "'"
                tSQL = tSQL & ",'" & SqlText(txtNoe.Text.Trim) & "'"
                tSQL = tSQL & "," & Val(Z_Price1.z_Price)
                tSQL = tSQL & ",'" & SqlText(txt1.Text.Trim) & "'"
                tSQL = tSQL & ",'" & SqlText(txt2.Text.Trim) & "'"
                tSQL = tSQL & ",'" & txt3.z_Price & "'"
                tSQL = tSQL & ",'" & txt4.z_Price & "'"
                tSQL = tSQL & "," & RALVELIN_User.z_User.Code_User
                tSQL = tSQL & ",Getdate(),1"
                tSQL = tSQL & "," & txtOmr.Z_Val
                tSQL = tSQL & "," & Z_Vaziat.ID
                tSQL = tSQL & ",0,0"
                tSQL = tSQL & ", " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
                tSQL = tSQL & ",null"
                tSQL = tSQL & "," & txtMah.Z_Val
                tSQL = tSQL & ")"
            End If

            If RALVELIN_Data.Sql_Command(Me, tSQL, True, "", Nothing) = False Then GoTo L0
            ' The image is written separately for each copy, keyed by that copy's code.
            If Z_Pic1.Image Is Nothing = False Then MDL_SaveImage(Me, txtCode.Z_Val + n, Z_Pic1.Image, "AT_Amval", "Code_Amval", "Pic")
            ' Removes the part rows stored under TableCode, then copies every temporary part row
            ' under the current copy's code.
            tSQL = "Delete From AT_Amval_Dtl Where Code_Amval=" & TableCode & vbCrLf
            tSQL = tSQL & " INSERT INTO AT_Amval_Dtl (Code_Amval,Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ) Select " & txtCode.Z_Val + n & ",Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ From " & Name_TMP_Data

            If RALVELIN_Data.Sql_Command(Me, tSQL, True, "", Nothing) = False Then GoTo L0
        Next n

        ' The temporary table is passed to Del_Filde only after a successful commit; after a
        ' failure it remains, and the parts can be saved again.
        RALVELIN_Data.Commit_Transaction("BT")
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
        Return True
L0:
        RALVELIN_Data.RollBack_Transaction(Me, "BT")
        Return False

    End Function

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a SQL literal, e.g. it's becomes it''s; Nothing
    ''' is returned unchanged.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return Value
        Return Value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Exiting without saving also passes the temporary table name to Del_Filde.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'", True, "", Nothing)
    End Sub

    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub

    ''' <summary>
    ''' Enter on the grid edits the current part, or adds a new one when the grid is empty.
    ''' </summary>
    Private Sub DGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGW.KeyPress
        If e.KeyChar = vbCr Then
            If DGW.RowCount > 0 Then
                CmdSEdit_Click(CmdSEdit, Nothing)
            Else
                CmdSNew_Click(CmdSNew, Nothing)
            End If
        End If
    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Delete = False Then Exit Sub
        ' The last grid cell holds ID_AJ, the temporary table's key, and cell 1 holds the part
        ' description shown in the prompt. After a confirmed delete the action is logged and the
        ' grid is refreshed.
        If RALVELIN_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_AJ", DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, "", " آيا مايل به حذف " & vbCrLf & "'" & DGW.CurrentRow.Cells(1).Value & "'" & vbCrLf & " هستيد؟", True, False) = True Then
            RALVELIN_Public.User_Log(CType(3, ZS_User_Log), DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, Me.Text)
            RENMENO()
        End If

    End Sub

    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Edit = False Then Exit Sub
        ' The detail dialog works directly on the temporary table, identified by the ID_AJ of the
        ' selected row.
        Dim Obj As New frm_T_Amval_Dtl(TableCode, Name_TMP_Data, DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value)
        Obj.ShowDialog(Me)
    End Sub

    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If sender.visible = False Then Exit Sub
        If RALVELIN_User.Mdl_User_New = False Then Exit Sub
        CmdSNew.Focus()
        ' An ID of 0 makes the detail dialog add a new part row.
        Dim Obj As New frm_T_Amval_Dtl(TableCode, Name_TMP_Data, 0)
        Obj.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Each menu item passes the matching button as sender, so the button's visibility and
    ''' permission checks still apply.
    ''' </summary>
    Private Sub TMI_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_Edit.Click, TMI_Delet.Click, TMI_New.Click
        Select Case sender.name
            Case TMI_New.Name
                CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name
                CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name
                CmdSDelete_Click(CmdSDelete, e)
        End Select
    End Sub
#End Region

    Public Sub RENMENO()
        Dim xSQL As String = ""
        ' The table is created only on the first call; later calls just query it again to refresh
        ' the grid.
        If Name_TMP_Data = Nothing Then
            Name_TMP_Data = RALVELIN_Public.Get_TMP_Name(Me.Name, True)
            Dim Str As String = "CREATE TABLE  " & Name_TMP_Data & " (ID_AJ int IDENTITY(1,1) NOT NULL,Sharh_AJ varchar(50) COLLATE Arabic_CI_AS NOT NULL,Num_AJ Money NOT NULL,Code_AT_Vahed int NOT NULL,Date_AJ Varchar(10),Mant_AJ varchar(100)) ON [PRIMARY]"
            If RALVELIN_Data.Sql_Command(Me, Str, True, "", Nothing) = False Then Exit Sub
            If TableCode > 0 Then
                ' The parts are copied in ID_AJ order, so the new identity values keep the
                ' original order of the parts.
                If RALVELIN_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ) Select Sharh_AJ,Num_AJ,Code_AT_Vahed,Date_AJ,Mant_AJ From AT_Amval_Dtl Where Code_Amval =" & Val(TableCode) & " Order By ID_AJ", True, "", Nothing) = False Then Exit Sub
            End If
        End If
        ' The column order fixes the grid indices used below. ID_AJ is last at index 7, which the
        ' edit and delete handlers read through Cells.Count - 1.
        xSQL = "Select ROW_NUMBER() OVER(ORDER BY ID_AJ) as 'radif' ,Sharh_AJ,Cast(Num_AJ as int),Code_AT_Vahed,dbo.Get_Child(Code_AT_Vahed),Date_AJ,Mant_AJ,ID_AJ from " & Name_TMP_Data & " Order By ID_AJ "
        If RALVELIN_Data.RENMENO(Me, DGW, xSQL, -1, -1) = False Then Exit Sub
        With DGW
            If .Columns.Count = 0 Then Exit Sub
            ' The widths are fractions of the grid width and add up to 0.98, leaving a small
            ' margin; column 7 is hidden.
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
        If DGW.Rows.Count > 0 Then DGW.Rows(0).Selected = True
    End Sub

    ''' <summary>
    ''' Leaving the name field moves focus to the account field.
    ''' </summary>
    Private Sub txtName_Z_Keylost(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.Z_Keylost
        Z_Hesab.Focus()
    End Sub
End Class
