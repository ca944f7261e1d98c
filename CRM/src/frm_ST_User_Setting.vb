Imports RALVELIN.Public

Public Class frm_ST_User_Setting

    Private TableCode As Long
    Private EditMode As Boolean = False

    Public Sub New(Optional ByVal TableCode As Long = 0)

        Me.TableCode = TableCode

        Me.InitializeComponent()

        ' This runs after InitializeComponent because the controls it styles must already exist.
        MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0)

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        L_data()
    End Sub
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click

        Me.Close()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If TextBox1.Text = "" Then RALVELIN_Error.EmptyError(TextBox1, Me.Label1.Text, "") : Exit Sub
        If TextBox2.Text = "" Then RALVELIN_Error.EmptyError(TextBox2, Me.Label2.Text, "") : Exit Sub
        If txtPass.Text = "" Then RALVELIN_Error.EmptyError(txtPass, Me.Label5.Text, "") : Exit Sub


        If txtPass.Text <> txtPass2.Text Then
            RALVELIN_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Ok_Only, "")
            MouseKeybord.Focus_(txtPass)
            Exit Sub
        End If

        If S_Data() = True Then

            ' Setting DialogResult closes a modally shown form and tells the caller the save
            ' worked.
            Me.DialogResult = DialogResult.Yes
        Else
            MouseKeybord.Focus_(TextBox1)
        End If

    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        Dim DT As DataTable
        If RALVELIN_Data.Open_Data(Me, DS, "Select * from User_Setting Where Code_User = '" & RALVELIN_User.z_User.Code_User & "'", Nothing, "DB") = False Then Exit Sub
        DT = DS.Tables(0)
        ' With no row, EditMode stays False, so S_Data will not write anything.
        If DT.Rows.Count = 0 Then Exit Sub
        EditMode = True


        ' Columns 0 and 1 are read by position, so the column order of User_Setting matters here.
        TextBox1.Text = DT.Rows(0).Item(0).ToString
        TextBox2.Text = DT.Rows(0).Item(1).ToString

        ' The CRM keeps only a hash of the password (ID_S), so the box shows the one the user
        ' logged in with.
        txtPass.Text = RALVELIN_User.z_User.Pass_User

        ' Filling the repeat box lets Save pass the match check when the password is left
        ' unchanged.
        txtPass2.Text = txtPass.Text
        txtTel.Text = DT.Rows(0).Item("Tel_User").ToString
        txtMobile.Text = DT.Rows(0).Item("Mobile_User").ToString
        txtEmail.Text = DT.Rows(0).Item("Email_User").ToString
        Z_Date1.Text = DT.Rows(0).Item("Date_User").ToString

        DT = Nothing

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Writes only when L_data found a row. With no row, or when an error is caught, the function
    ''' returns False and nothing is saved.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0


        Dim SQL As String = ""
        ' The password is hashed the way frm_S_User stores it, over the user's own GUID (Pass),
        ' which stays: the user's rights are encrypted under it.
        Dim Params As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim xUser As New CRM.Z_MVC.Cls_User_Setting
        xUser.ID_S.Set_Param(Params, txtPass.Text)
        If EditMode = True Then


            SQL = "Update User_Setting Set "
            SQL = SQL & "ID_S = HASHBYTES('SHA1', Pass + @ID_S)"
            ' Single quotes are doubled so the typed text cannot end the SQL string literal.
            SQL = SQL & ",Tel_User ='" & txtTel.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ",Mobile_User ='" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ",Email_User ='" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ",Date_User ='" & Z_Date1.Text.Replace("'", "''") & "'"
            SQL = SQL & " Where Code_User = " & RALVELIN_User.z_User.Code_User

            If Not RALVELIN_Data.ExecuteNonquery(Me, SQL, CommandType.Text, Params.Params, True) Then Return False
            RALVELIN_User.z_User.Pass_User = txtPass.Text
            Return True

        End If
        Exit Function
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEmail.KeyPress, _
                                                                                                            txtMobile.KeyPress, _
                                                                                                            txtTel.KeyPress, _
                                                                                                            Z_Date1.Z_KeyLost, _
                                                                                                            txtPass2.KeyPress, _
                                                                                                            txtPass.KeyPress, _
                                                                                                             TextBox2.KeyPress, _
                                                                                                             TextBox1.KeyPress

        ' Digit filtering runs before the Enter check, so every key typed into TextBox1 is
        ' filtered.
        If sender.Name = TextBox1.Name Then RALVELIN_Public.MDL_Num_Adad(e, "")

        ' Enter moves focus down the fields in order and stops at CmdSave. Z_Date1 comes through
        ' Z_KeyLost, so its sender must expose Name.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name

            Case TextBox1.Name : MouseKeybord.Focus_(TextBox2)
            Case TextBox2.Name : MouseKeybord.Focus_(txtPass)
            Case txtPass.Name : MouseKeybord.Focus_(txtPass2)
            Case txtPass2.Name : MouseKeybord.Focus_(Z_Date1)
            Case Z_Date1.Name : MouseKeybord.Focus_(txtTel)
            Case txtTel.Name : MouseKeybord.Focus_(txtMobile)
            Case txtMobile.Name : MouseKeybord.Focus_(txtEmail)
            Case txtEmail.Name : MouseKeybord.Focus_(CmdSave)


        End Select
    End Sub


    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus, TextBox1.GotFocus, txtEmail.GotFocus, txtTel.GotFocus, txtMobile.GotFocus
        MdlsGraphic.Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus, TextBox1.LostFocus, txtEmail.LostFocus, txtTel.LostFocus, txtMobile.LostFocus
        MdlsGraphic.Mdl_LostFocus(sender, True)
    End Sub


End Class
