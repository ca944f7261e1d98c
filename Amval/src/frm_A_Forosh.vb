''' <summary>
''' Form for adding or editing one A_Forosh row. The constructor takes the row's code and builds the
''' filter for the Code_Amval picker. On load, a positive TableCode fills the controls from the
''' stored row through L_Data; otherwise only a proposed next code is shown. CmdSave_Click runs the
''' control checks and then S_Data, which writes the row with an INSERT or an UPDATE keyed on
''' TableCode. When xEstehal_Forosh is set, S_Data also rebuilds the matching A_Estehlak row. The
''' caller reads the outcome from DialogResult: Yes after a save, No on exit.
''' </summary>
Public Class frm_A_Forosh
    Private TableName As String
    Private TableCode As Long
    Private EditMode As Boolean = False

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click


        Me.DialogResult = DialogResult.No

    End Sub
    ''' <summary>
    ''' A missing TableCode becomes 0, which marks a new row. The picker filter allows a Code_Amval
    ''' only if it is in V_Jamdar_A or A_Zayeat and not used by any other A_Forosh row. With code 0,
    ''' every stored row counts as another row.
    ''' </summary>
    Public Sub New(Optional ByVal TableCode As Long = Nothing, Optional ByVal TableName As String = Nothing)
        Me.TableName = TableName
        Me.TableCode = TableCode
        InitializeComponent()
        RALVELIN_User.Mdl_Lelvel_Local(cmbUser, False)
        ' Index 0 stands for the current user's own level. Higher indexes add that many levels
        ' above it.
        cmbUser.SelectedIndex = 0
        Z_KH_DTL.SQL = " AND Code_Amval in (Select Code_Amval From V_Jamdar_A Union Select Code_Amval From A_Zayeat) AND Code_Amval Not In (Select Code_Amval From A_Forosh Where Code_Forosh <> " & TableCode & ") "
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Z_Date1.Text = MeDate
        If TableCode > 0 Then
            Call L_Data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "A_Forosh", "Code_Forosh", 1)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Because of this check, a direct call to this method does nothing once L_Data has hidden
        ' the button.
        If CmdSave.Visible = False Then Exit Sub
        ' Checks run in order, and the first failure cancels the save.
        If txtCode.Check_Validate(Nothing) = False Then Exit Sub
        If Price_Vahed.Check_Validate(Nothing, True) = False Then Exit Sub
        If Z_KH_DTL.Check_Validate = False Then Exit Sub
        If Z_S_Hesab.Check_Validate = False Then Exit Sub

        If S_Data() Then
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
    Public Sub L_Data()
        On Error GoTo ErrLoop
        Dim DtTemp As New DataSet
        If RALVELIN_Data.Open_Data(Me, DtTemp, "Select * from A_Forosh Where Code_Forosh =" & TableCode, Nothing, "DB") = False Then Exit Sub

        With DtTemp.Tables("DB")
            ' If no row matches, the controls keep the values set during load.
            If .Rows.Count = 0 Then Exit Sub
            txtCode.Text = .Rows(0)("Code_Forosh").ToString
            Z_Date1.Text = .Rows(0)("Date_Forosh").ToString

            txtSharh.Text = .Rows(0)("Matn_Forosh").ToString
            txtSN.Text = .Rows(0)("SN_Forosh").ToString
            Z_KH_DTL.ID = .Rows(0)("Code_Amval")
            Z_S_Hesab.ID = .Rows(0)("Code_T_Forosh")
            Price_Vahed.z_Price = .Rows(0)("Price_Forosh").ToString

            ' The code reverses how Level_U is saved. For example, a row level of 5 with user
            ' level 3 selects index 2, while a row level of 2 falls back to index 0.
            If .Rows(0)("Level_U") < RALVELIN_User.z_User.Level_User Then
                cmbUser.SelectedIndex = 0
            Else
                cmbUser.SelectedIndex = .Rows(0)("Level_U") - RALVELIN_User.z_User.Level_User
            End If

            User_Info1.Z_Load(.Rows(0)("Code_User"))

            ' If the row's level fails Mdl_Level_Enable, hiding save leaves the form read-only.
            If Mdls_Amval.Mdl_Level_Enable(Me, "", CType(.Rows(0)("Level_U"), RALVELIN.Public.User.ZS_User_Levle), False) = False Then
                CmdSave.Visible = False
            End If
        End With
        Exit Sub
ErrLoop:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Public Function S_Data() As Boolean

        ' If Get_Code_Tekrar returns False for the entered code, nothing is written.
        If Not RALVELIN_Data.Get_Code_Tekrar(Me, txtCode.Text, "A_Forosh", "Code_Forosh", TableCode) Then Return False

        Dim Sql1 As String = ""
        Dim Sql2 As String = ""
        Dim Sql3 As String = ""

        ' A new row stamps Date_Update with Getdate() and sets BGN to 1. An update locates the row
        ' by the old TableCode, so Code_Forosh itself can be changed.
        If TableCode = 0 Then

            Sql1 = "INSERT INTO A_Forosh (Code_Forosh ,Date_Forosh ,SN_Forosh ,Code_Amval ,Price_Forosh ,Code_T_Forosh,Matn_Forosh ,Level_U ,Code_User ,Date_Update ,BGN) "
            Sql1 = Sql1 & " VALUES( "
            Sql1 = Sql1 & "  " & txtCode.Z_Val & " "
            ' Text values have their quotes doubled. Numeric IDs and the price are written into
            ' the SQL as they are.
            Sql1 = Sql1 & ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
            Sql1 = Sql1 & ",'" & Replace(txtSN.Text, "'", "''") & "' "
            Sql1 = Sql1 & ", " & Z_KH_DTL.ID & " "
            Sql1 = Sql1 & ", " & Price_Vahed.z_Price
            Sql1 = Sql1 & ", " & Z_S_Hesab.ID & " "
            Sql1 = Sql1 & ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            Sql1 = Sql1 & ", " & (RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex) & " "
            Sql1 = Sql1 & ", " & RALVELIN_User.z_User.Code_User & " "
            Sql1 = Sql1 & ",Getdate(),1)"
        Else
            Sql1 = "Update A_Forosh Set "
            Sql1 = Sql1 & " Code_Forosh  = " & txtCode.Z_Val & " "
            Sql1 = Sql1 & ", Date_Forosh='" & Replace(Z_Date1.Text, "'", "''") & "' "
            Sql1 = Sql1 & ", SN_Forosh='" & Replace(txtSN.Text, "'", "''") & "' "
            Sql1 = Sql1 & ", Code_Amval= " & Z_KH_DTL.ID & " "
            Sql1 = Sql1 & ", Price_Forosh=" & Price_Vahed.z_Price
            Sql1 = Sql1 & ", Code_T_Forosh= " & Z_S_Hesab.ID & " "
            Sql1 = Sql1 & ", Matn_Forosh='" & Replace(txtSharh.Text, "'", "''") & "' "
            Sql1 = Sql1 & ", Level_U= " & (RALVELIN_User.z_User.Level_User + cmbUser.SelectedIndex) & " "
            Sql1 = Sql1 & ", Code_User= " & RALVELIN_User.z_User.Code_User & " "
            Sql1 = Sql1 & " Where Code_Forosh = " & TableCode
        End If

        ' Sql2 and Sql3 stay empty, so this batch holds only the A_Forosh statement.
        If RALVELIN_Data.Sql_Command(Me, Sql2 & vbCrLf & Sql1 & vbCrLf & Sql3, True, "", Nothing) = False Then
            Exit Function
        End If

        If xEstehal_Forosh Then
            ' The delete uses the old TableCode, which is 0 for a new row. The insert selects by
            ' the code just saved, so an edited code gets its A_Estehlak row again.
            If RALVELIN_Data.Sql_Command(Me, "Delete From A_Estehlak Where Code_Forosh=" & TableCode, True, "", Nothing) = False Then GoTo Err_Save
            ' Sorting descending makes the returned value the largest Code_Dore.
            Dim Code_Dore As Long = RALVELIN_Data.Find_Data(Me, "Select Code_Dore from AT_Dore Order By Code_Dore Desc")
            If RALVELIN_Data.Sql_Command(Me, "Insert into A_Estehlak(Date_Estehlak,Code_Dore,Code_Amval,Price_Estehlak,Code_User,Date_Update,BGN,Code_Forosh) SELECT Date_Forosh," & Code_Dore & ",Code_Amval,dbo.Get_Estehlak_F(Code_Forosh),Code_User,getdate(),1,E.Code_Forosh FROM A_Forosh E Where E.Code_Forosh =" & txtCode.Z_Val & " ", True, "", Nothing) = False Then GoTo Err_Save
        End If
        Return True
Err_Save:
        Return False
    End Function

    Private Sub Z_KH_DTL_Z_Change(ByVal sender As Object) Handles Z_KH_DTL.Z_Change
        ' Each time Z_KH_DTL changes, Z_Price_END is refreshed from dbo.Get_Price_Z using the new
        ' Val_ID.
        Z_Price_END.z_Price = RALVELIN_Data.Find_Data(Me, "Select dbo.Get_Price_Z (" & Z_KH_DTL.Val_ID & ")")
    End Sub
End Class
