Imports RALVELIN
''' <summary>
''' A form that creates or edits one row of the User_Setting table, including the user's permission
''' checkboxes. A TableCode above zero makes the Load handler fill the form from that row through
''' L_data; otherwise the form proposes the next Code_User. The Load handler builds checkboxes on
''' three tab pages from ranges of RALVELIN_User.Short_z_Obj and must run before L_data, because
''' Load_Check finds boxes by the name "C" plus an ID. Save_Check turns the checked boxes into a
''' space-separated ID list, which is encrypted into the En_H, En_M and PLW columns. EditMode, set
''' by L_data, decides whether S_Data builds an UPDATE or an INSERT.
''' </summary>
Public Class frm_ST_User
#Region " Declare  " 
    ''' <summary>
    ''' Code_User of the row being edited; 0 means a new user. The Update statement's Where clause
    ''' matches on it.
    ''' </summary>
    Private TableCode As Long
    ''' <summary>
    ''' Becomes True only when L_data finds the row, so a TableCode with no matching row still saves
    ''' as an insert.
    ''' </summary>
    Private EditMode As Boolean = False
#End Region

#Region " Proccess  "
    Sub New(Optional ByVal TableCode As Long = 0)
        MyBase.New()
        ' Stored before InitializeComponent so that the Load handler, which runs later, sees it.
        Me.TableCode = TableCode
        InitializeComponent()
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Call RALVELIN_User.Mdl_Lelvel_Local(cmbUser, True)
        ' Default level is the third entry, which S_Data saves as level 3 because it stores
        ' SelectedIndex + 1. L_data overwrites it for an existing user.
        cmbUser.SelectedIndex = 2
        Call Load_CheckBox(TP_Hesab, 1, 89)
        Call Load_CheckBox(TP_Modir, 90, 150)
        Call Load_CheckBox(TP_User, 200, 220)
        ' Checkboxes are built first so that L_data can tick them by name.
        If TableCode > 0 Then Call L_data() Else TextBox1.Text = RALVELIN_Data.Max_Data(Me, "User_Setting", "Code_User", 1)
    End Sub
    ''' <summary>
    ''' j counts only the boxes actually placed, not i, so entries skipped in the range leave no
    ''' gaps in the grid.
    ''' </summary>
    Private Sub Load_CheckBox(ByVal xTp As Object, ByVal xMin As Integer, ByVal xMax As Integer, Optional ByVal j As Integer = 0)
        For i As Integer = xMin To xMax
            ' Reads as (zName = Nothing) = False, so entries whose zName compares equal to Nothing
            ' get no checkbox.
            If RALVELIN_User.Short_z_Obj(i).zName = Nothing = False Then
                Dim CheckX As New CheckBox
                xTp.Controls.Add(CheckX)
                CheckX.Tag = RALVELIN_User.Short_z_Obj(i).zName
                ' The leading "C" is the prefix that Save_Check strips and Load_Check adds back.
                CheckX.Name = "C" & RALVELIN_User.Short_z_Obj(i).zID_Sc
                CheckX.Text = RALVELIN_User.Short_z_Obj(i).zCaption
                CheckX.Height = 25
                ' Every tab uses TP_Hesab's width. For a width of 640, each box is (640 - 40) / 3
                ' = 200 wide.
                CheckX.Width = ((TP_Hesab.Width - 40) / 3)
                CheckX.Font = New Font(CheckX.Font.FontFamily, 10, FontStyle.Bold)
                ' Columns fill right to left, 12 boxes each. For j = 13: Top = 15 + 1 * 25 * 1.1 =
                ' 42.5, and Left = width - 400 - 20. A box with j of 36 or more matches no case
                ' and keeps its default position.
                Select Case j
                    Case Is < 12
                        CheckX.Top = 15 + (j * CheckX.Height * 1.1)
                        CheckX.Left = TP_Hesab.Width - CheckX.Width - 10
                    Case Is < 24
                        CheckX.Top = 15 + ((j - 12) * CheckX.Height * 1.1)
                        CheckX.Left = TP_Hesab.Width - (CheckX.Width * 2) - 20
                    Case Is < 36
                        CheckX.Top = 15 + ((j - 24) * CheckX.Height * 1.1)
                        CheckX.Left = TP_Hesab.Width - (CheckX.Width * 3) - 30
                End Select
                j += 1
            End If
        Next
    End Sub
    Public Sub Empty()
        TextBox1.Clear()
        TextBox2.Clear()
        txtPass.Clear()
        txtPass2.Clear()
        txtEmail.Clear()
        txtMobile.Clear()
        Z_Date1.Text = "1300/12/31"
        cmbUser.Items.Clear()
        ' Returning to TableCode 0 and EditMode False makes the next save an insert.
        TableCode = 0
        EditMode = False
    End Sub
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks run in order, and the first failure focuses its field and stops the save.
        If TextBox1.Text = "" Then
            RALVELIN_Error.EmptyError(TextBox1, Label1.Text, "")
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            RALVELIN_Error.EmptyError(TextBox2, Label2.Text, "")
            Exit Sub
        End If
        If txtPass.Text = "" Then
            RALVELIN_Error.EmptyError(txtPass, Label5.Text, "")
            Exit Sub
        End If
        If txtPass.Text <> txtPass2.Text Then
            RALVELIN_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "")
            Call Focus_(txtPass)
            Exit Sub
        End If

        If S_Data() = True Then
            ' If the saved user is the logged-in user, Mdl_UserCheck is re-run with the new
            ' password.
            If RALVELIN_User.z_User.Code_User = Val(TextBox1.Text) Then Call Mdl_UserCheck(Me, RALVELIN_User.z_User.Code_User, txtPass.Text, False)
            Empty()
            ' Setting DialogResult closes the form when it was shown modally.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Call Focus_(TextBox1)
        End If
    End Sub
    Sub L_data()
        ' Any runtime error jumps to L0, and the fields already filled keep their values.
        On Error GoTo L0
        Dim ds_L As New DataSet
        Dim str_L As String = "Select * from User_Setting Where Code_User = '" & TableCode & "'"
        If RALVELIN_Data.Open_Data(Me, ds_L, str_L, Nothing, "DB") = False Then Exit Sub
        Dim dt_L As DataTable = ds_L.Tables(0)
        ' No row leaves EditMode False.
        If dt_L.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' Columns 0 and 1 are read by position as the code and the name.
        TextBox1.Text = dt_L.Rows(0).Item(0).ToString
        TextBox2.Text = dt_L.Rows(0).Item(1).ToString
        txtPass.Text = RALVELIN_Public.Mdl_DecryptStr(dt_L.Rows(0).Item("ID_S").ToString, MdlsLock.Encript_Pass)
        txtPass2.Text = txtPass.Text
        ' LVU decrypts to a 1-based level, so "3" selects index 2.
        cmbUser.SelectedIndex = CInt(Val(RALVELIN_Public.Mdl_DecryptStr(dt_L.Rows(0).Item("LVU").ToString, MdlsLock.Encript_Level)) - 1)
        txtTel.Text = dt_L.Rows(0).Item("Tel_User").ToString
        txtMobile.Text = dt_L.Rows(0).Item("Mobile_User").ToString
        txtEmail.Text = dt_L.Rows(0).Item("Email_User").ToString
        Z_Date1.Text = dt_L.Rows(0).Item("Date_User").ToString
        ' Each permission column decrypts to a space-separated ID list such as "5 12 ".
        Call Load_Check(TP_Hesab, RALVELIN_Public.Mdl_DecryptStr(dt_L.Rows(0).Item("EN_H").ToString, MdlsLock.Encript_Level))
        Call Load_Check(TP_Modir, RALVELIN_Public.Mdl_DecryptStr(dt_L.Rows(0).Item("EN_M").ToString, MdlsLock.Encript_Level))
        Call Load_Check(TP_User, RALVELIN_Public.Mdl_DecryptStr(dt_L.Rows(0).Item("PLW").ToString, MdlsLock.Encript_Level))
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Walks every control on the tab through late binding and appends each checked box's name
    ''' without its first character, followed by a space. It returns Nothing when no box is checked.
    ''' </summary>
    Private Function Save_Check(ByVal xTP As Object) As Object
        Dim ID_L As String = Nothing
        For i2 As Object = 0 To xTP.Controls.Count - 1
            If xTP.Controls.Item(i2).Checked = True Then _
            ID_L &= Mid(xTP.Controls.Item(i2).Name, 2) & " "
        Next
        Return ID_L
    End Function
    Private Sub Load_Check(ByVal xTP As Object, ByVal xSTR As String)
        ' Resume Next skips IDs with no matching box, such as the empty item that follows the
        ' trailing space.
        On Error Resume Next
        Dim ID_L() As String = Nothing
        ID_L = Split(xSTR, " ")
        For i As Integer = LBound(ID_L) To UBound(ID_L)
            xTP.Controls.Item("C" & ID_L(i)).Checked = True
        Next
    End Sub
    Private Function S_Data() As Boolean
        Dim pass_S, En_H, En_M, En_A As String
        ' These encryptions run before On Error is set, so their errors are not routed to L0.
        Dim Lvu As String = RALVELIN_Public.Mdl_EncryptStr(cmbUser.SelectedIndex + 1, MdlsLock.Encript_Level)
        En_H = RALVELIN_Public.Mdl_EncryptStr(Save_Check(TP_Hesab), MdlsLock.Encript_Level)
        En_M = RALVELIN_Public.Mdl_EncryptStr(Save_Check(TP_Modir), MdlsLock.Encript_Level)
        En_A = RALVELIN_Public.Mdl_EncryptStr(Save_Check(TP_User), MdlsLock.Encript_Level)
        On Error GoTo L0
        Dim str_B As String = ""
        pass_S = RALVELIN_Public.Mdl_EncryptStr(txtPass.Text, MdlsLock.Encript_Pass)
        If EditMode = True Then
            str_B = "Update User_Setting Set "
            ' Code_User itself can change, because the Where clause uses the original TableCode.
            str_B &= "Code_User = " & Val(TextBox1.Text)
            str_B &= ",Name_User ='" & Me.TextBox2.Text.Trim.Replace("'", "''") & "'"
            ' The Pass column receives MdlsDate.MeDate encrypted with Now, while the user's
            ' password goes into ID_S.
            str_B &= ",Pass='" & RALVELIN_Public.Mdl_EncryptStr(MdlsDate.MeDate, Now) & "'"
            str_B &= ",ID_S ='" & pass_S & "'"
            str_B &= ",LVU ='" & Lvu & "'"
            str_B &= ",En_H ='" & En_H & "'"
            str_B &= ",En_M ='" & En_M & "'"
            str_B &= ",PLW ='" & En_A & "'"
            str_B &= ",Tel_User ='" & txtTel.Text.Trim.Replace("'", "''") & "'"
            str_B &= ",Mobile_User ='" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            str_B &= ",Email_User ='" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            str_B &= ",Date_User ='" & Z_Date1.Text.Replace("'", "''") & "'"
            str_B &= " Where Code_User = " & Me.TableCode
        Else
            ' The value order below must follow this column list, in which LVU comes after PLW.
            str_B = "Insert into User_Setting (Code_User, Name_User, Pass, ID_S, En_H, EN_M, PLW, LVU,Tel_User,Mobile_User,Email_User,Date_User) "
            str_B &= "values(" & Val(TextBox1.Text)
            str_B &= ",'" & Me.TextBox2.Text.Trim.Replace("'", "''") & "'"
            str_B &= ",'" & RALVELIN_Public.Mdl_EncryptStr(MdlsDate.MeDate, Now) & "'"
            str_B &= ",'" & pass_S & "'"
            str_B &= ",'" & En_H & "'"
            str_B &= ",'" & En_M & "'"
            str_B &= ",'" & En_A & "'"
            str_B &= ",'" & Lvu & "'"
            str_B &= ",'" & txtTel.Text.Trim.Replace("'", "''") & "'"
            str_B &= ",'" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            str_B &= ",'" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            str_B &= ",'" & Z_Date1.Text.Replace("'", "''") & "'"
            str_B &= ")"
        End If
        If RALVELIN_Data.Sql_Command(Me, str_B, True, "", Nothing) = True Then
            Return True
        Else
            Return False
        End If
L0:
        ' After the error box the function returns the default False, so CmdSave_Click focuses
        ' TextBox1.
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

#End Region

#Region " Event "  
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    TextBox1.KeyPress, TextBox2.KeyPress, txtPass.KeyPress, txtPass2.KeyPress, Z_Date1.Z_KeyLost _
        , txtTel.KeyPress, txtMobile.KeyPress, txtEmail.KeyPress, cmbUser.KeyPress
        ' Only TextBox1 passes its keys through MDL_Num_Adad.
        Select Case sender.Name
            Case TextBox1.Name : Call RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus along a fixed chain of fields that ends at CmdSave. Z_Date1 joins the
        ' chain through its Z_KeyLost event.
        If e.KeyChar <> Chr(Keys.Enter) Then
            Exit Sub
        Else
            Select Case sender.Name
                Case TextBox1.Name : Call Focus_(TextBox2)
                Case TextBox2.Name : Call Focus_(cmbUser)
                Case cmbUser.Name : Call Focus_(txtPass)
                Case txtPass.Name : Call Focus_(txtPass2)
                Case txtPass2.Name : Call Focus_(Z_Date1)
                Case Z_Date1.Name : Call Focus_(txtTel)
                Case txtTel.Name : Call Focus_(txtMobile)
                Case txtMobile.Name : Call Focus_(txtEmail)
                Case txtEmail.Name : Call Focus_(CmdSave)
            End Select
        End If
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.GotFocus, txtMobile.GotFocus, txtTel.GotFocus, TextBox2.GotFocus, TextBox1.GotFocus
        ' Only the five boxes listed in Handles receive this focus styling and the matching
        ' LostFocus call.
        Call Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.LostFocus, txtMobile.LostFocus, txtTel.LostFocus, TextBox2.LostFocus, TextBox1.LostFocus
        Call Mdl_LostFocus(sender, True)
    End Sub
#End Region

End Class
