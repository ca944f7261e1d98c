''' <summary>
''' A dialog that creates or edits one row of User_Setting: the user code, name, level, password,
''' contact details, date and three groups of permission checkboxes. On load it fills the level
''' list, builds the checkboxes from RALVELIN_User.Short_z_Obj, and then either reads the existing
''' row through L_data (TableCode &gt; 0) or proposes the next free code. CmdSave_Click validates
''' the fields and calls S_Data, which issues an Update when L_data found a row and an Insert
''' otherwise. Each permission group is kept as an encrypted, space-separated list of checkbox IDs,
''' so Save_Check and Load_Check depend on the "C" + ID naming that Load_CheckBox gives each box.
''' </summary>
Public Class frm_ST_User
    ''' <summary>
    ''' Code_User of the row being edited; 0 means a new user. It is also the key in the Update's
    ''' Where clause, so the code itself can be changed on save.
    ''' </summary>
    Private TableCode As Long
    ''' <summary>
    ''' Set only by L_data when the row exists; it decides between Update and Insert in S_Data.
    ''' </summary>
    Private EditMode As Boolean = False
    Public Sub New(Optional ByVal TableCode As Int64 = 0)
        Me.TableCode = TableCode
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "ENTER"
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RALVELIN_User.Mdl_Lelvel_Local(Me.cmbUser, True)
        ' Default level for a new user; L_data overwrites it when a row is loaded.
        Me.cmbUser.SelectedIndex = 2
        ' Each tab page receives its own slice of Short_z_Obj indices; a box is created only for
        ' indices whose zName is set.
        Call Load_CheckBox(Me.TP_Hesab, 1, 89)
        Call Load_CheckBox(Me.TP_Modir, 90, 150)
        Call Load_CheckBox(Me.TP_User, 200, 220)
        If Me.TableCode > 0 Then
            L_data()
        Else
            ' Proposes the next Code_User for a new record.
            TextBox1.Text = RALVELIN_Data.Max_Data(Me, "User_Setting", "Code_User", 1)
        End If
    End Sub
    ''' <summary>
    ''' j counts the boxes actually added and lays them out right to left in columns of 12. For
    ''' example, j = 13 falls in the second column at Top 15 + 1 × 25 × 1.1. At j = 36 or more, no
    ''' case matches and the box keeps its default position. Widths are taken from TP_Hesab for
    ''' every page.
    ''' </summary>
    Private Sub Load_CheckBox(ByVal xTp As Object, ByVal xMin As Integer, ByVal xMax As Integer, Optional ByVal j As Integer = 0)
        Dim chk As RALVELIN.Tools.Checkbox
        For i As Integer = xMin To xMax
            If RALVELIN_User.Short_z_Obj(i).zName <> Nothing Then
                chk = New RALVELIN.Tools.Checkbox
                Call xTp.Controls.Add(chk)
                chk.Tag = RALVELIN_User.Short_z_Obj(i).zName
                ' The "C" prefix plus ID is the key that Save_Check strips and Load_Check
                ' rebuilds.
                chk.Name = "C" & RALVELIN_User.Short_z_Obj(i).zID_Sc
                chk.Text = RALVELIN_User.Short_z_Obj(i).zCaption
                chk.Height = 25
                chk.Width = (Me.TP_Hesab.Width - 40) / 3
                chk.Font = New Drawing.Font(chk.Font.FontFamily, 10, Drawing.FontStyle.Bold)
                Select Case j
                    Case Is < 3 * 4
                        chk.Top = 15 + j * chk.Height * 1.1
                        chk.Left = Me.TP_Hesab.Width - chk.Width - 10
                    Case Is < 3 * 4 * 2
                        chk.Top = 15 + (j - 3 * 4) * chk.Height * 1.1
                        chk.Left = Me.TP_Hesab.Width - chk.Width * 2 - 20
                    Case Is < 3 * 4 * 3
                        chk.Top = 15 + (j - 3 * 4 * 2) * chk.Height * 1.1
                        chk.Left = Me.TP_Hesab.Width - chk.Width * 3 - 30
                End Select
                j += 1
            End If
        Next i

    End Sub
    ''' <summary>
    ''' Resetting TableCode and EditMode makes the next save an Insert.
    ''' </summary>
    Public Sub Empty()
        Me.TextBox1.Clear()
        Me.TextBox2.Clear()
        Me.txtPass.Clear()
        Me.txtPass2.Clear()
        Me.txtEmail.Clear()
        Me.txtMobile.Clear()
        Me.Z_Date1.Text = "1300/12/31"
        Me.cmbUser.Items.Clear()
        TableCode = 0
        EditMode = False
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks the fields in order and stops at the first failure: code, name, password, then a
    ''' matching confirmation.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If TextBox1.Text = "" Then
            RALVELIN_Error.EmptyError(Me.TextBox1, Me.Label1.Text, "")
        ElseIf TextBox2.Text = "" Then
            RALVELIN_Error.EmptyError(Me.TextBox2, Me.Label2.Text, "")
        ElseIf Me.txtPass.Text = "" Then
            RALVELIN_Error.EmptyError(Me.txtPass, Me.Label5.Text, "")
        ElseIf Me.txtPass.Text <> Me.txtPass2.Text Then
            RALVELIN_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد", 0, "", 0)
            Focus_(Me.txtPass)
        Else
            If S_Data() Then
                ' When the saved user is the one currently logged in, the session is checked again
                ' with the new password.
                If RALVELIN_User.z_User.Code_User = Val(TextBox1.Text) Then Mdl_UserCheck(Me, RALVELIN_User.z_User.Code_User, txtPass.Text, False)
                Empty()
                ' On a form opened with ShowDialog, setting DialogResult closes it and reports
                ' success to the caller.
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            Else
                Focus_(TextBox1)
            End If
        End If
    End Sub

#End Region

#Region "Fuction RALVELIN"
    Public Sub L_data()
        On Error GoTo L0
        Dim dt As DataTable
        Dim MyDt As New DataSet
        ' Returns silently when the query fails or finds no row, leaving EditMode False so a later
        ' save inserts.
        If RALVELIN_Data.Open_Data(Me, MyDt, "Select * from User_Setting Where Code_User = '" & CStr(TableCode) & "'", Nothing, "DB") = False Then Exit Sub
        dt = MyDt.Tables(0)
        If dt.Rows.Count = 0 Then Exit Sub
        EditMode = True
        TextBox1.Text = dt.Rows(0).Item(0).ToString
        TextBox2.Text = dt.Rows(0).Item(1).ToString
        Me.txtPass.Text = RALVELIN_Public.Mdl_DecryptStr(dt.Rows(0).Item("ID_S").ToString, Encript_Pass)
        Me.txtPass2.Text = Me.txtPass.Text
        ' The level is stored 1-based and the combo is 0-based; a stored "3" selects index 2,
        ' matching the +1 in S_Data.
        Me.cmbUser.SelectedIndex = Val(RALVELIN_Public.Mdl_DecryptStr(dt.Rows(0).Item("LVU").ToString, Encript_Level)) - 1
        txtTel.Text = dt.Rows(0).Item("Tel_User").ToString
        txtMobile.Text = dt.Rows(0).Item("Mobile_User").ToString
        txtEmail.Text = dt.Rows(0).Item("Email_User").ToString
        Me.Z_Date1.Text = dt.Rows(0).Item("Date_User").ToString
        ' Each permission column is decrypted and then ticked box by box on its tab page.
        Call Load_Check(Me.TP_Hesab, RALVELIN_Public.Mdl_DecryptStr(dt.Rows(0).Item("EN_H").ToString, Encript_Level))
        Call Load_Check(Me.TP_Modir, RALVELIN_Public.Mdl_DecryptStr(dt.Rows(0).Item("EN_M").ToString, Encript_Level))
        Call Load_Check(Me.TP_User, RALVELIN_Public.Mdl_DecryptStr(dt.Rows(0).Item("PLW").ToString, Encript_Level))
        dt = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    ''' <summary>
    ''' Builds a list of the IDs of every checked control with the leading "C" removed. Checked C5
    ''' and C12 give "5 12 "; with nothing checked the result is Nothing.
    ''' </summary>
    Private Function Save_Check(ByVal xTP As Object)
        Dim j As String = Nothing
        For i = 0 To xTP.Controls.Count - 1
            If xTP.Controls.Item(i).Checked = True Then j = j & Mid(xTP.Controls.Item(i).Name, 2) & " "
        Next
        Return j
    End Function

    ''' <summary>
    ''' Splitting "5 12 " yields a trailing empty item whose lookup "C" finds no control. On Error
    ''' Resume Next skips it, and it also skips IDs that no longer have a box.
    ''' </summary>
    Private Sub Load_Check(ByVal xTP As Object, ByVal xSTR As String)
        On Error Resume Next
        Dim j As String = Nothing
        Dim s() As String = Split(xSTR, " ")
        For i = LBound(s) To UBound(s)
            xTP.controls.item("C" & s(i)).Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Returns True only after Sql_Command succeeds. A failed command exits with the default False,
    ''' and an error is reported at L0 and also returns False.
    ''' </summary>
    Private Function S_Data() As Boolean
        ' The permission strings are encrypted before the error handler is set, so a failure here
        ' is not caught by L0.
        Dim LogL As String = RALVELIN_Public.Mdl_EncryptStr(Me.cmbUser.SelectedIndex + 1, Encript_Level)
        Dim LogH As String = RALVELIN_Public.Mdl_EncryptStr(Save_Check(Me.TP_Hesab), Encript_Level)
        Dim LogM As String = RALVELIN_Public.Mdl_EncryptStr(Save_Check(Me.TP_Modir), Encript_Level)
        Dim LogU As String = RALVELIN_Public.Mdl_EncryptStr(Save_Check(Me.TP_User), Encript_Level)
        On Error GoTo L0
        Dim SqlCmd As String = ""
        Dim enpass As String = RALVELIN_Public.Mdl_EncryptStr(txtPass.Text, Encript_Pass)
        If EditMode Then
            SqlCmd = "Update User_Setting Set "
            SqlCmd = SqlCmd & "Code_User = " & (Val(TextBox1.Text))
            SqlCmd = SqlCmd & ",Name_User ='" & TextBox2.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",Pass='" & RALVELIN_Public.Mdl_EncryptStr(MeDate, Now()) & "'"
            SqlCmd = SqlCmd & ",ID_S ='" & enpass & "'"
            SqlCmd = SqlCmd & ",LVU ='" & LogL & "'"
            SqlCmd = SqlCmd & ",En_H ='" & LogH & "'"
            SqlCmd = SqlCmd & ",En_M ='" & LogM & "'"
            SqlCmd = SqlCmd & ",PLW ='" & LogU & "'"
            SqlCmd = SqlCmd & ",Tel_User ='" & txtTel.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",Mobile_User ='" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",Email_User ='" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",Date_User ='" & Z_Date1.Text.Replace("'", "''") & "'"
            ' Uses the original TableCode rather than TextBox1, so the row is found even when its
            ' code was edited.
            SqlCmd = SqlCmd & " Where Code_User = " & CStr(Me.TableCode)
        Else
            ' The Insert column list puts LVU last among the permission fields, and the values
            ' below follow the same order.
            SqlCmd = "Insert into User_Setting (Code_User, Name_User, Pass, ID_S, En_H, EN_M, PLW, LVU,Tel_User,Mobile_User,Email_User,Date_User) "
            SqlCmd = SqlCmd & "values(" & (Val(TextBox1.Text))
            SqlCmd = SqlCmd & ",'" & TextBox2.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",'" & RALVELIN_Public.Mdl_EncryptStr(MeDate, Now()) & "'"
            SqlCmd = SqlCmd & ",'" & enpass & "'"
            SqlCmd = SqlCmd & ",'" & LogH & "'"
            SqlCmd = SqlCmd & ",'" & LogM & "'"
            SqlCmd = SqlCmd & ",'" & LogU & "'"
            SqlCmd = SqlCmd & ",'" & LogL & "'"
            SqlCmd = SqlCmd & ",'" & txtTel.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",'" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",'" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            SqlCmd = SqlCmd & ",'" & Z_Date1.Text.Replace("'", "''") & "'"

            SqlCmd = SqlCmd & ")"
        End If
        If RALVELIN_Data.Sql_Command(Me, SqlCmd, True, "", Nothing) = False Then Exit Function
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, txtPass.KeyPress, _
        cmbUser.KeyPress, txtPass2.KeyPress, txtEmail.KeyPress, txtMobile.KeyPress, Z_Date1.Z_KeyLost, txtTel.KeyPress
        Select Case sender.Name
            Case TextBox1.Name
                ' Filters the keys typed into the code box through MDL_Num_Adad.
                RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus along the entry order and ends on the Save button.
        If e.KeyChar = Chr(Keys.Enter) Then
            Select Case sender.Name
                Case TextBox1.Name
                    Focus_(TextBox2)
                Case TextBox2.Name
                    Focus_(cmbUser)
                Case Me.cmbUser.Name
                    Focus_(txtPass)
                Case Me.txtPass.Name
                    Focus_(txtPass2)
                Case Me.txtPass2.Name
                    Focus_(Z_Date1)
                Case Me.Z_Date1.Name
                    Focus_(txtTel)
                Case Me.txtTel.Name
                    Focus_(txtMobile)
                Case Me.txtMobile.Name
                    Focus_(txtEmail)
                Case Me.txtEmail.Name
                    Focus_(CmdSave)
            End Select
        End If
    End Sub
#End Region

End Class
