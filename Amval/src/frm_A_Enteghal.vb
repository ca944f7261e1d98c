''' <summary>
''' The form edits one A_Enteghal header row and its A_Enteghal_Dtl detail rows. While the user
''' works, the detail rows are staged in a temporary SQL table for this form. On load, an existing
''' record (TableCode &gt; 0) is read by L_Data, and RENMENO copies its detail rows into the
''' temporary table and fills the grid from that table; a new record only gets the table and a
''' proposed code. The row dialogs are given the temporary table's name, and grid deletes run
''' against that table only. S_Data rewrites the header and details in one transaction, can rebuild
''' A_Estehlak rows, then empties the temporary table.
''' </summary>
Public Class frm_A_Enteghal
    '-------------------------------------------------------------Close & Help
    Dim TableName As String
    ''' <summary>
    ''' Code_Enteghal of the record being edited, or 0 for a new one; it keys the UPDATE, the detail
    ''' delete and the copy into the temporary table.
    ''' </summary>
    Dim TableCode As Long
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Passes the temporary table's name to Del_Filde, as S_Data does after a commit, then
        ' closes with No; only a successful save closes with Yes.
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'")
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

    '-----------------------------------------------------------Variable And Sub and Fanctions
    Dim EditMode As Boolean = False
    ''' <summary>
    ''' Name of the temporary table; it stays Nothing until the first RENMENO call, so the table is
    ''' created at most once per form instance.
    ''' </summary>
    Dim Name_TMP_Data As String
    Dim Back_RENMENO As Windows.Forms.DialogResult
    ''' <summary>
    ''' Last accepted Val_ID of Z_Personel_V, used to detect a change of that picker while rows are
    ''' staged; 0 until the first change event.
    ''' </summary>
    Dim Z_Jamdar As Long
    ''' <summary>
    ''' With both arguments omitted the form opens a blank new record; TableName, when given, is a
    ''' number whose matching ID_THE row RENMENO selects once.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = 0, Optional ByVal TableName As String = Nothing)
        Me.TableName = TableName
        Me.TableCode = TableCode

        InitializeComponent()
        ' The index chosen in cmbUser is later added to the user's Level_User to form the saved
        ' Level_U.
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        cmbUser.SelectedIndex = 0
        ' Setting index 0 raises the SelectedIndexChanged handlers, which set both pickers to
        ' T_Personel and clear them.
        CMB_Noe_S.SelectedIndex = 0
        CMB_Noe_V.SelectedIndex = 0
    End Sub
    '------------------------------------------------------------Nahveh LOAD
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Default date for a new record; L_Data overwrites it for an existing one.
        Z_Date1.Text = MeDate


        '------------------------------------------------------Name Frm & Table Temp
        If TableCode > 0 Then
            ' L_Data runs before RENMENO because RENMENO needs TableCode to copy the saved rows into the
            ' temporary table, and L_Data sets the giver and receiver kinds that RENMENO's query
            ' depends on.
            L_Data()
            RENMENO()
        Else
            RENMENO()
            ' RENMENO runs first so the temporary table exists; the proposed code comes from
            ' Max_Data over A_Enteghal.Code_Enteghal.
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "A_Enteghal", "Code_Enteghal", 1)
        End If
    End Sub

    '---------------------------------------------------------------------BTN ADD,EDIT & Delete---------------------------------------------------------------------
    Private Sub DGW_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGW.DoubleClick
        ' Double-click edits the current row and does nothing on an empty grid.
        If DGW.RowCount = 0 Then Exit Sub
        CmdSEdit_Click(CmdSEdit, Nothing)
    End Sub
    Private Sub DGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGW.KeyPress
        ' Enter edits the current row, or opens a blank row dialog when the grid is empty.
        If e.KeyChar <> ChrW(Windows.Forms.Keys.Enter) Then Exit Sub
        If DGW.RowCount > 0 Then
            CmdSEdit_Click(CmdSEdit, Nothing)
        Else
            CmdSNew_Click(CmdSNew, Nothing)
        End If

    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        ' L_Data hides buttons the user's level may not use; menu and keyboard paths pass the
        ' button as sender, so this check blocks those paths too.
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Delete = False Then Exit Sub
        ' The last cell is the hidden ID_THE identity of the temporary table, so the delete
        ' removes only the staged row; cell 2 (the name) is shown in the prompt.
        If RALVELIN_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_THE", DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, "", " آيا مايل به حذف " & Chr(13) & Chr(10) & "'" & DGW.CurrentRow.Cells(2).Value & "'" & Chr(13) & Chr(10) & " هستيد؟") = True Then
            RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Delet, DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, Me.Text)
            ' Reloading renumbers the radif column after the removed row.
            RENMENO()
        End If
    End Sub
    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If RALVELIN_User.Mdl_User_Edit = False Then Exit Sub
        ' The row dialog needs the Z_Personel_V code and kind, so it is required before adding or
        ' editing.
        If Z_Personel_V.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Personel_V, Z_Personel_V.Caption)
            Exit Sub
        End If
        ' The current row's ID_THE tells the dialog which staged row to edit; CmdSNew passes 0
        ' instead.
        Dim Jadid As New frm_A_Enteghal_Dtl(TableCode, Name_TMP_Data, DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value, Z_Personel_V.Val_ID, CMB_Noe_V.SelectedIndex, Z_Personel_S.Val_ID, CMB_Noe_S.SelectedIndex, Z_Date1.Text)
        Jadid.ShowDialog(Me)
    End Sub
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If sender.visible = False Then Exit Sub
        If RALVELIN_User.Mdl_User_New = False Then Exit Sub
        If Z_Personel_V.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Personel_V, Z_Personel_V.Caption)
            Exit Sub
        End If

        CmdSNew.Focus()
        Dim Jadid As New frm_A_Enteghal_Dtl(TableCode, Name_TMP_Data, 0, Z_Personel_V.Val_ID, CMB_Noe_V.SelectedIndex, Z_Personel_S.Val_ID, CMB_Noe_S.SelectedIndex, Z_Date1.Text)
        Jadid.ShowDialog(Me)

    End Sub
    Private Sub TMI_New_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_New.Click, TMI_Edit.Click, TMI_Delet.Click
        ' Dispatches on the menu item's Name and passes the real button as sender, so the
        ' visibility and permission checks still apply.
        Select Case sender.name
            Case TMI_New.Name
                CmdSNew_Click(CmdSNew, e)
            Case TMI_Edit.Name
                CmdSEdit_Click(CmdSEdit, e)
            Case TMI_Delet.Name
                CmdSDelete_Click(CmdSDelete, e)
        End Select
    End Sub

    '-----------------------------------------------------------Save
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If CmdSave.Visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If txtCode.Check_Validate = False Then Exit Sub
        If Z_Hazine.Check_Validate = False Then Exit Sub
        If Z_Personel_V.Check_Validate = False Then Exit Sub
        If Z_Personel_S.Check_Validate = False Then Exit Sub
        If Z_Groh_D.Check_Validate = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        ' The modal form closes with Yes only when S_Data succeeds; on failure it stays open with
        ' the staged rows intact.
        If S_Data() = True Then Me.DialogResult = Windows.Forms.DialogResult.Yes


    End Sub
    '-----------------------------------------------------------RENMENO
    Public Sub RENMENO()
        ' Tolid List
        Dim RENMENO As String = ""
        Dim ID As Long = 0
        'Name Table
        If Name_TMP_Data = Nothing Then
            Name_TMP_Data = RALVELIN_Public.Get_TMP_Name(Me.Name, True)

            ' ID_THE is an identity, so staged rows keep their insertion order; that order drives
            ' radif and the grid's last column.
            Dim I_TMP As String = "CREATE TABLE  " & Name_TMP_Data & " (ID_THE int IDENTITY(1,1) NOT NULL,Code_Amval int NOT NULL,SN1 Varchar(15),SN2 varchar(50), Pelak_N Varchar(15), Pelak Varchar(15)) ON [PRIMARY]"

            If RALVELIN_Data.Sql_Command(Me, I_TMP) = False Then Exit Sub
            If TableCode > 0 Then
                ' Copies the saved detail rows in their saved ID_THE order; the inner join to
                ' AT_Amval leaves out detail rows with no matching asset.
                If RALVELIN_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Code_Amval,SN1,SN2,Pelak_N,Pelak)" & " Select A_Enteghal_Dtl.Code_Amval,SN1,SN2,Pelak_N,Pelak From A_Enteghal_Dtl Inner Join AT_Amval On A_Enteghal_Dtl.Code_Amval = AT_Amval.Code_Amval " & _
                               " Where Code_Enteghal =" & Val(TableCode) & " Order By ID_THE") = False Then Exit Sub
            End If
        End If

        ' Keeps the current row index so the same position can be reselected after the reload.
        If DGW.RowCount > 0 Then ID = DGW.CurrentRow.Index

        If TableCode > 0 Then
            ' For a saved record with CMB_Noe_S at index 0, the old plate column shows
            ' AT_Amval.Pelak as stored; other cases ask dbo.Get_Last_Pelak. Every variant keeps
            ' the same column order, which the formatting below relies on.
            If CMB_Noe_S.SelectedIndex = 0 Then
                RENMENO = "Select ROW_NUMBER() OVER(ORDER BY ID_THE) as 'radif' ,FK.Code_Amval,Name_Amval,AT_Amval.Pelak,Pelak_N,dbo.Get_Child(Code_AT_Vahed),dbo.Get_Price_END(FK.Code_Amval),FK.ID_THE from  " & Name_TMP_Data & _
                " AS FK Inner Join AT_Amval On FK.Code_Amval = AT_Amval.Code_Amval Inner Join AT_Kala On AT_Kala.Code_Kala = AT_Amval.Code_Kala Order By ID_THE"
            Else
                RENMENO = "Select ROW_NUMBER() OVER(ORDER BY ID_THE) as 'radif' ,FK.Code_Amval,Name_Amval,dbo.Get_Last_Pelak(FK.Code_Amval,AT_Amval.Pelak) as Pelak,Pelak_N,dbo.Get_Child(Code_AT_Vahed),dbo.Get_Price_END(FK.Code_Amval),FK.ID_THE from  " & Name_TMP_Data & _
                " AS FK Inner Join AT_Amval On FK.Code_Amval = AT_Amval.Code_Amval Inner Join AT_Kala On AT_Kala.Code_Kala = AT_Amval.Code_Kala Order By ID_THE"
            End If
        Else
            RENMENO = "Select ROW_NUMBER() OVER(ORDER BY ID_THE) as 'radif' ,FK.Code_Amval,Name_Amval,dbo.Get_Last_Pelak(FK.Code_Amval,AT_Amval.Pelak) as Pelak,Pelak_N,dbo.Get_Child(Code_AT_Vahed),dbo.Get_Price_END(FK.Code_Amval),FK.ID_THE from  " & Name_TMP_Data & _
                       " AS FK Inner Join AT_Amval On FK.Code_Amval = AT_Amval.Code_Amval Inner Join AT_Kala On AT_Kala.Code_Kala = AT_Amval.Code_Kala Order By ID_THE"
        End If 'Tolid List


        ' If filling the grid fails, the method stops before the column setup, which indexes eight
        ' columns.
        If RALVELIN_Data.RENMENO(Me, DGW, RENMENO) = False Then Exit Sub

        With DGW
            ' Widths are fractions of the grid width; for a 1000-pixel grid the name column gets
            ' 320 pixels, and the visible columns sum to 85 percent.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.05
            .Columns(2).Width = .Width * 0.32
            .Columns(3).Width = .Width * 0.15
            .Columns(4).Width = .Width * 0.1
            .Columns(5).Width = .Width * 0.08
            .Columns(6).Width = .Width * 0.1
            ' ID_THE stays as the hidden last cell, which edit and delete read to identify a row.
            .Columns(7).Visible = False
            '
            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد اموال"
            .Columns(2).HeaderText = "نام اموال"
            .Columns(3).HeaderText = "پلاک قدیم"
            .Columns(4).HeaderText = "پلاک جدید"
            .Columns(5).HeaderText = "واحد شمارش"
            .Columns(6).HeaderText = "مبلغ"
            .Columns(7).HeaderText = "ID_THE"
        End With

        DGW.Focus()

        If DGW.Rows.Count > 0 Then
            DGW.Rows(0).Selected = True
            For i As Integer = 0 To DGW.RowCount - 1
                ' Rewrites radif as 1, 2, 3 and so on, on the client side.
                DGW.Rows(i).Cells(0).Value = i + 1
                ' Example: TableName "12" and a row at index 4 with ID_THE 12 give ID = 4.
                ' TableName is then cleared, so later refreshes keep the user's position instead.
                If Val(TableName) = DGW.Rows(i).Cells(DGW.ColumnCount - 1).Value Then
                    ID = i
                    TableName = Nothing
                End If
            Next

        End If

        ' Row 0 is already selected above, so only a later row that still exists is reselected; if
        ' the list shrank past ID, row 0 stays selected.
        If DGW.RowCount > ID And ID > 0 Then DGW.Rows(ID).Selected = True
    End Sub
    '-----------------------------------------------------------Loade Data
    Public Sub L_Data()
        'Load Data
        On Error GoTo err_Lenavar
        ' Any runtime error in the load, such as a null column used in a comparison, jumps to the
        ' error handler.
        Dim ds As New DataSet
        If RALVELIN_Data.Open_Data(Me, ds, "Select * from A_Enteghal Where Code_Enteghal =" & TableCode) = False Then Exit Sub
        Dim dt As DataTable = ds.Tables("DB")
        ' With no matching row the form keeps its defaults and txtCode stays empty.
        If dt.Rows.Count = 0 Then Exit Sub

        txtCode.Text = dt.Rows(0)("Code_Enteghal").ToString
        Z_Date1.Text = dt.Rows(0)("Date_Enteghal").ToString
        txtSharh.Text = dt.Rows(0)("Matn_Enteghal").ToString
        txtSN.Text = dt.Rows(0)("SN_Enteghal").ToString
        Z_Hazine.ID = RALVELIN_Public.Null_Load(dt.Rows(0)("Code_AT_Hazine"))
        TxtName.Text = dt.Rows(0)("Sharh_Enteghal").ToString
        ' -----------------------------------Sele Anbar - Jamdar
        If Val(RALVELIN_Public.Null_Load(dt.Rows(0)("Code_Anbar_V"))) > 0 Then
            CMB_Noe_V.SelectedIndex = 1
        End If
        If Val(RALVELIN_Public.Null_Load(dt.Rows(0)("Code_Anbar_S"))) > 0 Then
            CMB_Noe_S.SelectedIndex = 1
        End If
        '----------------------------------------
        Z_Personel_V.ID = Val(RALVELIN_Public.Null_Load(dt.Rows(0)("Code_Personel_V"))) + Val(RALVELIN_Public.Null_Load(dt.Rows(0)("Code_Anbar_V")))
        Z_Personel_S.ID = Val(RALVELIN_Public.Null_Load(dt.Rows(0)("Code_Personel"))) + Val(RALVELIN_Public.Null_Load(dt.Rows(0)("Code_Anbar_S")))
        Z_Groh_D.ID = dt.Rows(0)("Code_AT_Makan")


        ' This is the inverse of S_Data: with user level 3 and Level_U 5 the index is 2, and 3 + 2
        ' is saved back as 5; a lower stored level shows index 0.
        If dt.Rows(0)("Level_U") < RALVELIN_User.z_User.Level_User Then cmbUser.SelectedIndex = 0 Else cmbUser.SelectedIndex = dt.Rows(0)("Level_U") - RALVELIN_User.z_User.Level_User

        '--------------------------------------------------------------------------------------------------------------------------------------
        CmdSave.Visible = Mdls_Amval.Check_Enteghal(Me, txtCode.Z_Val)
        '--------------------------------------------------------------------------------------------------------------------------------------
        User_Info1.Z_Load(dt.Rows(0)("Code_User"))
        ' When the stored level does not permit changes, the buttons are hidden, and their
        ' handlers then refuse to run.
        If Mdls_Amval.Mdl_Level_Enable(Me, , dt.Rows(0)("Level_U")) = False Then
            CmdSave.Visible = False
            CmdSNew.Visible = False
            CmdSDelete.Visible = False
        End If

        dt = Nothing
        ds = Nothing
        Exit Sub
' Reports the error through Error_Box, tagged with the form's caption.
err_Lenavar:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)

    End Sub

    '-----------------------------------------------------------Save Data-------------------------------------------------------------------
    Public Function S_Data() As Boolean
        ' Stops the save when Get_Code_Tekrar rejects the code typed in txtCode, given TableCode.
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "A_Enteghal", "Code_Enteghal", TableCode) Then Return False

        ' The size passed to dbo.Get_Estehlak is 100, or 30 when CMB_Noe_V is at index 1.
        Dim I_Size As Integer = 100
        Dim I_Data As String = ""
        Dim I_Dtl As String = ""
        Dim I_Add_Fild As String = ""


        ' A TableCode of 0 inserts a new header; otherwise the loaded row is updated by its
        ' original code.
        If TableCode = 0 Then
            I_Data = "INSERT INTO A_Enteghal (Code_Enteghal,Date_Enteghal,SN_Enteghal,Code_AT_Hazine,Code_Personel_V,Code_Anbar_V,Code_Personel,Code_Anbar_S,Sharh_Enteghal,Code_AT_Makan,Matn_Enteghal,Level_U,Code_User,Date_Update,BGN) "
            I_Data &= " VALUES( "
            I_Data &= "  " & txtCode.Z_Val & " " ' Code
            I_Data &= ",'" & Replace(Z_Date1.Text, "'", "''") & "' " ' Date
            I_Data &= ",'" & Replace(txtSN.Text, "'", "''") & "' " ' SerShomare
            I_Data &= ", " & Z_Hazine.ID & " " ' Hazine
            Select Case CMB_Noe_V.SelectedIndex
                Case 0 'Personel
                    ' Each pair of columns gets the picker's ID in one column and null in the
                    ' other, which is what L_Data's sum relies on.
                    I_Data &= "," & Z_Personel_V.ID & ",Null"
                Case 1 ' Anbar
                    I_Data &= ",null," & Z_Personel_V.ID
                    I_Size = 30
            End Select
            Select Case CMB_Noe_S.SelectedIndex
                Case 0 'Personel
                    I_Data &= "," & Z_Personel_S.ID & ",Null"
                Case 1 ' Anbar
                    I_Data &= ",null," & Z_Personel_S.ID
            End Select
            I_Data &= ",'" & Replace(TxtName.Text, "'", "''") & "' "
            I_Data &= ", " & Z_Groh_D.ID & " "
            I_Data &= ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            ' Level_U is the user's level plus the cmbUser index.
            I_Data &= ", " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            I_Data &= ", " & RALVELIN_User.z_User.Code_User & " "
            I_Data &= ",Getdate(),1)"
        Else
            I_Data = "Update A_Enteghal Set "
            I_Data &= " Code_Enteghal  = " & txtCode.Z_Val & " " ' Code
            I_Data &= ", Date_Enteghal='" & Replace(Z_Date1.Text, "'", "''") & "' " ' Date
            I_Data &= ", SN_Enteghal='" & Replace(txtSN.Text, "'", "''") & "' " ' SerShomare
            I_Data &= ", Code_AT_Hazine= " & Z_Hazine.ID & " " ' Hazine
            Select Case CMB_Noe_V.SelectedIndex
                Case 0 'Personel
                    I_Data &= ",Code_Anbar_V=null, Code_Personel_V=" & Z_Personel_V.ID
                Case 1 ' Anbar
                    I_Data &= ",Code_Personel_V=null, Code_Anbar_V=" & Z_Personel_V.ID
                    I_Size = 30
            End Select
            Select Case CMB_Noe_S.SelectedIndex
                Case 0 'Personel
                    I_Data &= ",Code_Anbar_S=null, Code_Personel=" & Z_Personel_S.ID
                Case 1 ' Anbar
                    I_Data &= ",Code_Personel=null, Code_Anbar_S=" & Z_Personel_S.ID
            End Select
            I_Data &= ", Sharh_Enteghal='" & Replace(TxtName.Text, "'", "''") & "' "
            I_Data &= ", Code_AT_Makan= " & Z_Groh_D.ID & " "
            I_Data &= ", Matn_Enteghal='" & Replace(txtSharh.Text, "'", "''") & "' "
            I_Data &= ", Level_U= " & RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex & " "
            I_Data &= ", Code_User= " & RALVELIN_User.z_User.Code_User & " "
            ' The WHERE uses TableCode, so a code changed in txtCode renames the loaded row rather
            ' than touching another.
            I_Data &= " Where Code_Enteghal = " & TableCode
        End If

        ' Old details are deleted by the original TableCode and reinserted under the code now in
        ' txtCode, so a renamed record keeps one set of details.
        I_Dtl = "Delete From A_Enteghal_Dtl Where Code_Enteghal=" & TableCode
        I_Add_Fild = "INSERT INTO A_Enteghal_Dtl (Code_Enteghal,Code_Amval,SN1,SN2,Pelak_N)" & " Select " & txtCode.Z_Val & ",Code_Amval,SN1,SN2,Pelak_N From " & Name_TMP_Data


        '------------------------------------------------
        RALVELIN_Data.Begin_Transaction("BT")
        ' The delete, the header statement and the detail insert are sent as one batch in that
        ' order, inside the BT transaction.
        If RALVELIN_Data.Sql_Command(Me, I_Dtl & Chr(13) & Chr(10) & I_Data & Chr(13) & Chr(10) & I_Add_Fild) = False Then
            GoTo Rollback
        Else
            '-------------------------------------------------------Est Amval
            If Mdls_Amval.xEstehal_Enteghal = True Then
                If RALVELIN_Data.Sql_Command(Me, "Delete From A_Estehlak Where Code_Enteghal=" & TableCode) = False Then GoTo Rollback
                ' The A_Estehlak rows take the highest Code_Dore in AT_Dore.
                Dim Tarikh As Long = RALVELIN_Data.Find_Data(Me, "Select Code_Dore from AT_Dore Order By Code_Dore Desc")

                ' One A_Estehlak row is written per detail row; its amount comes from
                ' dbo.Get_Estehlak when CMB_Noe_V is at index 0 and is 0 otherwise.
                If CMB_Noe_V.SelectedIndex = 0 Then
                    If RALVELIN_Data.Sql_Command(Me, "Insert into A_Estehlak(Date_Estehlak,Code_Dore,Code_Amval,Price_Estehlak,Code_User,Date_Update,BGN,Code_Enteghal)" & _
                                            " SELECT Date_Enteghal," & Tarikh & ",Code_Amval,dbo.Get_Estehlak(Code_Amval,Date_Enteghal," & I_Size & "," & txtCode.Z_Val & "),Code_User,getdate(),1,E.Code_Enteghal" & _
                                            " FROM A_Enteghal E Inner Join A_Enteghal_Dtl EE On E.Code_Enteghal =EE.Code_Enteghal Where E.Code_Enteghal =" & txtCode.Z_Val & "  ") = False Then GoTo Rollback
                Else
                    If RALVELIN_Data.Sql_Command(Me, "Insert into A_Estehlak(Date_Estehlak,Code_Dore,Code_Amval,Price_Estehlak,Code_User,Date_Update,BGN,Code_Enteghal)" & _
                                            " SELECT Date_Enteghal," & Tarikh & ",Code_Amval,0,Code_User,getdate(),1,E.Code_Enteghal" & _
                                            " FROM A_Enteghal E Inner Join A_Enteghal_Dtl EE On E.Code_Enteghal =EE.Code_Enteghal Where E.Code_Enteghal =" & txtCode.Z_Val & " ") = False Then GoTo Rollback
                End If
            End If
        End If
        ' The temporary table is emptied inside the transaction, so a failure rolls back this step
        ' as well.
        If RALVELIN_Data.Sql_Command(Me, "Delete From " & Name_TMP_Data) = False Then GoTo Rollback
        RALVELIN_Data.Sql_Command(Me, "Del_Filde '" & Name_TMP_Data & "'")
        RALVELIN_Data.Commit_Transaction("BT")

        Back_RENMENO = Windows.Forms.DialogResult.Yes
        Return True
Rollback:
        ' After a rollback the staged rows remain, and the user can retry the save.
        RALVELIN_Data.RollBack_Transaction(Me, "BT")
        Return False
    End Function

    '-------------------------------------------------------------------------------------------------------FANCTION SUB--------------------------------------------------------------------------------------------------------

    Private Sub Z_Vorodi_Z_Change(ByVal sender As Object) Handles Z_Personel_V.Z_Change
        ' A Long compared with Nothing tests for 0, so the first change event only records the
        ' picker's value.
        If Z_Jamdar = Nothing Then 'Jahate Sabt Aval Karbar
            Z_Jamdar = Z_Personel_V.Val_ID
        Else
            ' Changing the Z_Personel_V selection while rows are staged asks whether to clear the
            ' list. Yes empties the temporary table and reloads the grid; No restores the previous
            ' code, which then equals the baseline and raises no second prompt.
            If Z_Personel_V.Val_ID <> Z_Jamdar And DGW.Rows.Count > 0 Then ''Jahate Tagheer Mamoor Ta List Reset Shavad
                If RALVELIN_Error.MDL_MsgBox("جمعدار تغییر کرده است لیست پاک شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.IS_VALIDATE, , RALVELIN.Error.RALVELIN_Error.Noe_Button.Yes_NO) = MsgBoxResult.Yes Then
                    If RALVELIN_Data.Sql_Command(Me, "Delete from " & Name_TMP_Data) = True Then
                        RENMENO()
                    End If
                Else
                    Z_Personel_V.ID = Z_Jamdar
                End If
            End If
            ' The baseline follows whatever value the picker holds, after any prompt.
            Z_Jamdar = Z_Personel_V.Val_ID
        End If
    End Sub

    Private Sub TMI_Gardhesh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_Gardhesh.Click
        If DGW.RowCount = 0 Then Exit Sub
        ' Cell 1 holds Code_Amval.
        Mdls_Amval.Gardesh_Amval(Me, DGW.CurrentRow.Cells(1).Value)
    End Sub

    Private Sub CMB_Noe_V_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMB_Noe_V.SelectedIndexChanged

        ' Index 0 makes the picker list T_Personel and index 1 lists T_Anbar; the picker is
        ' cleared so a code of the other kind does not stay selected.
        Select Case sender.SelectedIndex
            Case 0
                Z_Personel_V.Noe_Form = Z_SH.Noe_RENMENO.T_Personel
            Case 1
                Z_Personel_V.Noe_Form = Z_SH.Noe_RENMENO.T_Anbar
        End Select
        Z_Personel_V.Clear()
    End Sub

    Private Sub CMB_Noe_S_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMB_Noe_S.SelectedIndexChanged

        Select Case sender.SelectedIndex
            Case 0
                Z_Personel_S.Noe_Form = Z_SH.Noe_RENMENO.T_Personel
            Case 1
                Z_Personel_S.Noe_Form = Z_SH.Noe_RENMENO.T_Anbar
        End Select
        Z_Personel_S.Clear()
    End Sub

    Private Sub TMI_Pelak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_Pelak.Click
        If DGW.RowCount = 0 Then Exit Sub
        Mdls_Amval.List_Pelak_Amval(Me, DGW.CurrentRow.Cells(1).Value)
    End Sub
End Class
