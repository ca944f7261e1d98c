''' <summary>
''' Creates or edits one row of the User_Setting table. On load it fills the level combo and builds
''' permission checkboxes on three tab pages from RALVELIN_User.Short_z_Obj, then either loads the
''' row named by TableCode or fills a new code from Max_Data. Permissions are stored as the checked
''' boxes' IDs (each name without its leading "C"), joined by spaces and encrypted with
''' Encript_Level, and are restored by splitting that text and checking the boxes with matching
''' names. Saving validates the fields, then sends one Insert or Update chosen by EditMode, then
''' clears the form. TableCode has to be set before the form loads for the form to open in edit
''' mode.
''' </summary>
Public Class frm_ST_User
    Public TableName$
    ''' <summary>
    ''' Code of the row to edit; a value above zero at load makes L_data run, and Empty resets it to
    ''' Nothing.
    ''' </summary>
    Public TableCode$
    ''' <summary>
    ''' Set to True only by L_data once it finds the row; S_Data uses it to choose between Update
    ''' and Insert.
    ''' </summary>
    Private EditMode As Boolean = False
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The order matters: the combo must be filled before SelectedIndex is set, and the checkboxes
    ''' must exist before L_data, because Load_Check finds them by name.
    ''' </summary>
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call MdlsPoblic.RALVELIN_User.Mdl_Lelvel_Local(cmbUser, True)
        cmbUser.SelectedIndex = 2
        Call Load_CheckBox(TP_Hesab, 1, 89)
        Call Load_CheckBox(TP_Modir, 90, 150)
        Call Load_CheckBox(TP_User, 200, 220)
        ' In edit mode L_data fills every field, and Exit Sub keeps the generated new code from
        ' overwriting TextBox1.
        If TableCode > 0 Then Call L_data() : Exit Sub
        TextBox1.Text = RALVELIN_Data.Max_Data(Me, "User_Setting", "Code_User", 1)

    End Sub
    ''' <summary>
    ''' Adds a checkbox to xTP for each slot from xMin to xMax whose zName is set, so empty slots
    ''' leave no gap. The parameter j counts the boxes made and places them in columns of fifteen,
    ''' filling from right to left; only j values 0 to 44 match a layout case.
    ''' </summary>
    Private Sub Load_CheckBox(xTp As Object, xMin As Integer, xMax As Integer, Optional j As Integer = 0)

        Dim i%
        Dim Ch As CheckBox
        For i = xMin To xMax
            If RALVELIN_User.Short_z_Obj(i).zName <> Nothing Then
                Ch = New CheckBox
                xTp.Controls.Add(Ch)
                Ch.Tag = RALVELIN_User.Short_z_Obj(i).zName
                Ch.Name = "C" & RALVELIN_User.Short_z_Obj(i).zID_Sc
                Ch.Text = RALVELIN_User.Short_z_Obj(i).zCaption
                Ch.Height = 20
                ' All pages are sized from TP_Hesab; for example, a width of 640 gives (640-40)/3
                ' = 200 per box.
                Ch.Width = (TP_Hesab.Width - 40) / 3
                Ch.Font = New Font(Ch.Font.FontFamily, 9, FontStyle.Bold)
                Select Case j
                    Case Is < 15
                        Ch.Top = 15 + j * Ch.Height * 1.1
                        Ch.Left = TP_Hesab.Width - Ch.Width - 10
                    ' Second column: for j=16, Top = 15 + 1*20*1.1 = 37 and, at a width of 640,
                    ' Left = 640 - 400 - 20 = 220.
                    Case Is < 30
                        Ch.Top = 15 + (j - 15) * Ch.Height * 1.1
                        Ch.Left = TP_Hesab.Width - Ch.Width * 2 - 20
                    Case Is < 45
                        Ch.Top = 15 + (j - 30) * Ch.Height * 1.1
                        Ch.Left = TP_Hesab.Width - Ch.Width * 3 - 30
                End Select
                j = j + 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Resets the fields, TableCode and EditMode, so the next save is an insert; cmbUser loses its
    ''' items and keeps no level list until Mdl_Lelvel_Local fills it again.
    ''' </summary>
    Sub Empty()

        TextBox1.Clear()
        TextBox2.Clear()

        txtPass.Clear()
        txtPass2.Clear()
        txtEmail.Clear()
        txtMobile.Clear()
        Z_Date1.Text = "1300/12/31"
        Z_Users.Clear()
        cmbUser.Items.Clear()

        TableCode = Nothing
        EditMode = False
        Z_Select1.Clear()

    End Sub
    ''' <summary>
    ''' Closes the form without setting DialogResult, so the caller does not see Yes.
    ''' </summary>
    Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The checks run in order and stop at the first failure, with a message or a focus change;
    ''' nothing is written until every check passes.
    ''' </summary>
    Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click

        If TextBox1.Text = "" Then MdlsPoblic.RALVELIN_Error.EmptyError(TextBox1, Label1.Text, "") : Exit Sub
        If TextBox2.Text = "" Then MdlsPoblic.RALVELIN_Error.EmptyError(TextBox2, Label2.Text, "") : Exit Sub
        If txtPass.Text = "" Then MdlsPoblic.RALVELIN_Error.EmptyError(txtPass, Label5.Text, "") : Exit Sub

        ' Shows a mismatch message and puts focus back on the first password box.
        If txtPass.Text <> txtPass2.Text Then MdlsPoblic.RALVELIN_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد") : Call MouseKeybord.Focus_(txtPass) : Exit Sub
        If Z_Madrak.Text = "" Then MdlsPoblic.RALVELIN_Error.EmptyError(Z_Madrak, Z_Madrak.Caption, "") : Exit Sub
        ' A value in Z_Users is required only when CheckBox1 is checked, which matches the Null
        ' stored in S_Data otherwise.
        If Z_Users.Text = Nothing And CheckBox1.Checked Then MdlsPoblic.RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "") : Exit Sub
        If S_Data() = False Then Call MouseKeybord.Focus_(TextBox1) : Exit Sub

        ' When the saved code equals the logged-in user's Code_User, Mdl_UserCheck runs again with
        ' the new password.
        If MdlsPoblic.RALVELIN_User.z_User.Code_User = Val(TextBox1.Text) Then Call MdlUser.Mdl_UserCheck(Me, MdlsPoblic.RALVELIN_User.z_User.Code_User, txtPass.Text, False)
        Call Empty()
        ' Yes tells the caller that a row was written.
        Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub
    ''' <summary>
    ''' Fills the form from the row whose Code_User equals TableCode, with quotes doubled in the
    ''' query. If no row is found, EditMode stays False and a later save inserts.
    ''' </summary>
    Sub L_data()
        On Error GoTo L0
        Dim DT As DataTable

        Dim Ds As New DataSet
        If Not MdlsPoblic.RALVELIN_Data.Open_Data(Me, Ds, "Select * from User_Setting Where Code_User = '" & Replace(TableCode, "'", "''") & "'") Then Exit Sub
        DT = Ds.Tables(0)
        If DT.Rows.Count = 0 Then Exit Sub
        EditMode = True

        TextBox1.Text = DT.Rows(0).Item(0).ToString
        TextBox2.Text = DT.Rows(0).Item(1).ToString
        ' The password is stored encrypted with Encript_Pass; both boxes get it, so the
        ' confirmation check passes when the password is left unchanged.
        txtPass.Text = MdlsPoblic.RALVELIN_Public.MDL_DecryptStr(DT.Rows(0).Item("ID_S").ToString, Encript_Pass)
        txtPass2.Text = txtPass.Text
        ' LVU holds the index plus one, so a decrypted "3" selects index 2.
        cmbUser.SelectedIndex = Val(MdlsPoblic.RALVELIN_Public.MDL_DecryptStr(DT.Rows(0).Item("LVU").ToString, Encript_Level)) - 1

        txtTel.Text = DT.Rows(0).Item("Tel_User").ToString
        txtMobile.Text = DT.Rows(0).Item("Mobile_User").ToString
        txtEmail.Text = DT.Rows(0).Item("Email_User").ToString
        Z_Date1.Text = DT.Rows(0).Item("Date_User").ToString
        Z_Madrak.ID = DT.Rows(0).Item("Code_C_Semat")
        CheckBox1.Checked = DT.Rows(0).Item("IS_M")
        Z_Users.ID = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_User_M"))
        Z_Select1.ID = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_SL_Vahed"))

        ' Each permission string is decrypted with the level key before Load_Check matches its IDs
        ' to box names.
        Call Load_Check(TP_Hesab, RALVELIN_Public.MDL_DecryptStr(DT.Rows(0).Item("EN_H").ToString, Encript_Level))
        Call Load_Check(TP_Modir, RALVELIN_Public.MDL_DecryptStr(DT.Rows(0).Item("EN_M").ToString, Encript_Level))
        Call Load_Check(TP_User, RALVELIN_Public.MDL_DecryptStr(DT.Rows(0).Item("PLW").ToString, Encript_Level))
        DT = Nothing
        Exit Sub
L0: Call RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    ''' <summary>
    ''' Builds the space-joined IDs of the checked boxes; for example, checked C12 and C40 give "12
    ''' 40 " with a trailing space, and no checked box returns Nothing.
    ''' </summary>
    Private Function Save_Check(xTP As Object)

        Dim i
        Dim str$ = Nothing
        For i = 0 To xTP.Controls.Count - 1
            If xTP.Controls.Item(i).Checked = True Then str = str & Mid(xTP.Controls.Item(i).Name, 2) & " "
        Next

        Return str

    End Function
    ''' <summary>
    ''' Splitting "12 40 " also gives an empty last item; its lookup of "C" finds no control, and
    ''' Resume Next skips that error, as it does for IDs with no matching box.
    ''' </summary>
    Private Sub Load_Check(xTP As Object, xSTR$)

        On Error Resume Next
        Dim ch As CheckBox
        Dim ss$ = Nothing

        Dim i%
        Dim S() As String = Split(xSTR, " ")

        For i = LBound(S) To UBound(S)
            xTP.Controls.Item("C" & S(i)).Checked = True
        Next

    End Sub

    Private Function S_Data() As Boolean

        ' The level is saved as index plus one, the inverse of the load step in L_data.
        Dim strLVU$ = RALVELIN_Public.MDL_EncryptStr(cmbUser.SelectedIndex + 1, Encript_Level)
        Dim strH$ = RALVELIN_Public.MDL_EncryptStr(Save_Check(TP_Hesab), Encript_Level)
        Dim strM$ = RALVELIN_Public.MDL_EncryptStr(Save_Check(TP_Modir), Encript_Level)
        Dim strU$ = RALVELIN_Public.MDL_EncryptStr(Save_Check(TP_User), Encript_Level)

        On Error GoTo L0
        Dim strSQL$ = ""
        Dim strPass$ = RALVELIN_Public.MDL_EncryptStr(txtPass.Text, Encript_Pass)

        If EditMode Then
            strSQL = "Update User_Setting Set "
            strSQL = strSQL & "Code_User = " & Val(TextBox1.Text)
            strSQL = strSQL & ",Name_User ='" & Replace(TextBox2.Text.Trim, "'", "''") & "'"
            ' The Pass column gets MeDate encrypted with Now as the key, while the user's password
            ' goes into ID_S.
            strSQL = strSQL & ",Pass='" & MdlsPoblic.RALVELIN_Public.MDL_EncryptStr(MdlsDate.MeDate, Now) & "'"
            strSQL = strSQL & ",ID_S ='" & strPass & "'"
            strSQL = strSQL & ",LVU ='" & strLVU & "'"
            strSQL = strSQL & ",En_H ='" & strH & "'"
            strSQL = strSQL & ",En_M ='" & strM & "'"
            strSQL = strSQL & ",PLW ='" & strU & "'"

            strSQL = strSQL & ",Tel_User ='" & Replace(txtTel.Text.Trim, "'", "''") & "'"
            strSQL = strSQL & ",Mobile_User ='" & Replace(txtMobile.Text.Trim, "'", "''") & "'"
            strSQL = strSQL & ",Email_User ='" & Replace(txtEmail.Text.Trim, "'", "''") & "'"
            strSQL = strSQL & ",Date_User ='" & Replace(Z_Date1.Text, "'", "''") & "'"
            strSQL = strSQL & ",Code_C_Semat =" & Z_Madrak.ID
            strSQL = strSQL & ",IS_M =" & IIf(CheckBox1.Checked, "1", "0")
            strSQL = strSQL & ",Code_User_M =" & IIf(CheckBox1.Checked, Z_Users.ID, "Null")
            ' The control ID value 100 is stored as Null instead of as a code.
            strSQL = strSQL & ",Code_SL_Vahed =" & IIf(Z_Select1.ID = 100, "Null", Z_Select1.ID)
            ' The Where clause uses TableCode rather than TextBox1, so editing TextBox1 changes
            ' the code of the same row.
            strSQL = strSQL & " Where Code_User = " & Val(TableCode)
        Else
            strSQL = "Insert into User_Setting (Code_User, Name_User, Pass, ID_S, En_H, EN_M, PLW, LVU,Tel_User,Mobile_User,Email_User,Date_User,Code_C_Semat,IS_M,Code_User_M,Code_SL_Vahed) "
            strSQL = strSQL & "values(" & Val(TextBox1.Text)
            strSQL = strSQL & ",'" & Replace(TextBox2.Text.Trim, "'", "''") & "'"
            strSQL = strSQL & ",'" & MdlsPoblic.RALVELIN_Public.MDL_EncryptStr(MdlsDate.MeDate, Now) & "'"
            strSQL = strSQL & ",'" & strPass & "'"
            strSQL = strSQL & ",'" & strH & "'"
            strSQL = strSQL & ",'" & strM & "'"
            strSQL = strSQL & ",'" & strU & "'"
            strSQL = strSQL & ",'" & strLVU & "'"

            strSQL = strSQL & ",'" & Replace(txtTel.Text.Trim, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(txtMobile.Text.Trim, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(txtEmail.Text.Trim, "'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(Z_Date1.Text, "'", "''") & "'"
            strSQL = strSQL & "," & Z_Madrak.ID
            strSQL = strSQL & "," & IIf(CheckBox1.Checked, "1", "0")
            strSQL = strSQL & "," & IIf(CheckBox1.Checked, Z_Users.ID, "Null")
            strSQL = strSQL & "," & IIf(Z_Select1.ID = 100, "Null", Z_Select1.ID)


            strSQL = strSQL & ")"
        End If
        ' Returns True only when Sql_Command reports success; any other path leaves the default
        ' False, so CmdSave_Click stops.
        If MdlsPoblic.RALVELIN_Data.Sql_Command(Me, strSQL, True) = True Then Return True : Exit Function


        Exit Function
' Reports the error and falls through with False.
L0: Call MdlsPoblic.RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)

    End Function

    ''' <summary>
    ''' TextBox1 key presses first go to MDL_Num_Adad. Enter then moves focus along a fixed chain
    ''' that ends on CmdSave; the Z_ controls join through their Z_KeyLost events.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, txtPass.KeyPress, txtPass2.KeyPress, Z_Madrak.Z_KeyLost, Z_Date1.Z_KeyLost, Z_Users.Z_KeyLost, cmbUser.KeyPress, txtMobile.KeyPress, txtTel.KeyPress, CheckBox1.KeyPress, txtEmail.KeyPress

        If sender.Name = TextBox1.Name Then Call MdlsPoblic.RALVELIN_Public.MDL_Num_Adad(e)
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub

        Select Case sender.Name
            Case TextBox1.Name : Call MouseKeybord.Focus_(TextBox2)
            Case TextBox2.Name : Call MouseKeybord.Focus_(cmbUser)
            Case cmbUser.Name : Call MouseKeybord.Focus_(txtPass)
            Case txtPass.Name : Call MouseKeybord.Focus_(txtPass2)
            Case txtPass2.Name : Call MouseKeybord.Focus_(Z_Madrak)
            Case Z_Madrak.Name : Call MouseKeybord.Focus_(Z_Date1)
            Case Z_Date1.Name : Call MouseKeybord.Focus_(txtTel)
            Case txtTel.Name : Call MouseKeybord.Focus_(txtMobile)
            Case txtMobile.Name : Call MouseKeybord.Focus_(txtEmail)
            Case txtEmail.Name : Call MouseKeybord.Focus_(CheckBox1)
            Case CheckBox1.Name : Call MouseKeybord.Focus_(Z_Users)
            Case Z_Users.Name : Call MouseKeybord.Focus_(CmdSave)
        End Select

    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox1.GotFocus, TextBox2.GotFocus, txtEmail.Enter, txtMobile.Enter, txtTel.Enter
        ' Entry and exit of these boxes are routed to MdlsGraphic so they can be highlighted.
        Call MdlsGraphic.Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles TextBox1.LostFocus, TextBox2.LostFocus, txtEmail.Leave, txtMobile.Leave, txtTel.Leave
        Call MdlsGraphic.Mdl_LostFocus(sender, True)
    End Sub

    ''' <summary>
    ''' Keeps Z_Users editable only while CheckBox1 is checked, the same condition under which its
    ''' ID is saved.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Z_Users.Enabled = CheckBox1.Checked
    End Sub
End Class
