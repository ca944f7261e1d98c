Imports RALVELIN.Public
Imports RALVELIN.Error
Imports RALVELIN.Data
Imports RALVELIN.Tools
Imports System.Data.SqlClient
Public Class frm_C_Contact
    Inherits RALVELIN.Tools.Form
    Public TableCode, TableName As String
    Dim EditMode As Boolean = False
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Dispose()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            Call L_data()
        Else
            txtCode.Text = Mid(RALVELIN_Data.Max_Data(Me, "C_Contact Where Left(Code_CRM,2) =10", "Code_CRM", 1), 3)
            ComboBox1.SelectedIndex = 0
        End If
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click


        If Val(txtCode.Text) < 1 Then
            RALVELIN_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        End If


        If txtFame.Text = "" Then
            RALVELIN_Error.EmptyError(txtFame, Label3.Text, "")
            Exit Sub
        End If
        If Z_Madrak.ID = Nothing Then Z_Madrak.ID = 1
        If Z_Groh1.ID = Nothing Then Z_Groh1.ID = 1
        If z_City.ID = Nothing Then z_City.ID = 1
        If z_Start.ID = Nothing Then z_Start.ID = 1
        If z_Tamas.ID = Nothing Then z_Tamas.ID = 1
        If Z_Noe.ID = Nothing Then Z_Noe.ID = 1
        If Z_Madrak.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Madrak, Z_Madrak.Caption, "")
            Exit Sub
        End If
        If Z_Groh1.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Groh1, Z_Groh1.Caption, "")
            Exit Sub
        End If
        If z_City.Text = "" Then
            RALVELIN_Error.EmptyError(z_City, z_City.Caption, "")
            Exit Sub
        End If
        If z_Start.Text = "" Then
            RALVELIN_Error.EmptyError(z_Start, z_Start.Caption, "")
            Exit Sub
        End If
        If z_Tamas.Text = "" Then
            RALVELIN_Error.EmptyError(z_Tamas, z_Tamas.Caption, "")
            Exit Sub
        End If
        If Z_Noe.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Noe, Z_Noe.Caption, "")
            Exit Sub
        End If
        If CheckBox1.Checked Then
            If Z_Company.Text = "" Then
                RALVELIN_Error.EmptyError(Z_Company, CheckBox1.Text, "")
                Exit Sub
            End If
        End If
        Call S_Data()


        txtCode.Focus()

    End Sub
    Sub L_data()
        On Error GoTo ErrHandler
        Dim Data As New DataSet
        If RALVELIN_Data.Open_Data(Me, Data, "Select * from C_Contact Where Code_CRM = " & TableCode, Nothing, "DB") = False Then Exit Sub

        With Data.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True

            txtCode.Text = Mid(.Rows(0).Item(0).ToString(), 3)
            txtPish.Text = Mid(.Rows(0).Item(0).ToString(), 1, 2)

            ComboBox1.Text = .Rows(0).Item(1).ToString()
            txtName.Text = .Rows(0).Item(2).ToString()
            txtFame.Text = .Rows(0).Item(3).ToString()
            Z_Date1.Text = .Rows(0).Item(4).ToString()
            Z_Madrak.ID = (.Rows(0).Item(5))
            Z_Groh1.ID = (.Rows(0).Item(6))
            txtTel1.Text = .Rows(0).Item(7).ToString()
            txtTel2.Text = .Rows(0).Item(8).ToString()
            txtFax.Text = .Rows(0).Item(9).ToString()
            txtMobile.Text = .Rows(0).Item(10).ToString()
            z_City.ID = (.Rows(0).Item(11))
            txtAdd.Text = .Rows(0).Item(12).ToString()
            txtEmail.Text = .Rows(0).Item(13).ToString()
            txtSite.Text = .Rows(0).Item(14).ToString()
            z_Start.ID = (.Rows(0).Item(15))
            z_Tamas.ID = (.Rows(0).Item(16))
            txtMatn.Text = .Rows(0).Item(17).ToString()
            Z_Company.ID = RALVELIN_Public.Null_Load(.Rows(0).Item(18))
            If Val(RALVELIN_Public.Null_Load(.Rows(0).Item(18))) > 0 Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            Z_Noe.ID = (.Rows(0).Item(19))

        End With
        Exit Sub
ErrHandler:
        Call RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo ErrHandler
        Dim SQLStr As String = ""
        If EditMode Then
            SQLStr = " Update C_Contact Set "
            SQLStr &= " Code_CRM = " & Me.txtPish.Text & Val(txtCode.Text)
            SQLStr &= ",Onvan ='" & ComboBox1.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Name_CRM ='" & txtName.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Fame_CRM ='" & txtFame.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Date_T ='" & Z_Date1.Text.Replace("'", "''") & "'"

            SQLStr &= ",Code_C_Madrak =" & Z_Madrak.ID
            SQLStr &= ",Code_C_Groh =" & Z_Groh1.ID
            SQLStr &= ",Tel ='" & txtTel1.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Tel2 ='" & txtTel2.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Fax ='" & txtFax.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Mobile ='" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Code_C_City =" & z_City.ID
            SQLStr &= ",Add_CRM ='" & txtAdd.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Email ='" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Site ='" & txtSite.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Code_C_First =" & z_Start.ID
            SQLStr &= ",Code_C_Tamas =" & z_Tamas.ID
            SQLStr &= ",Matn ='" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",Code_Co =" & RALVELIN_Public.Null_Save(Val(Z_Company.ID))

            SQLStr &= ",Code_C_Noe =" & Z_Noe.ID
            SQLStr &= ",BGN = 1"
            SQLStr &= ",Code_C_Soft = Null"

            SQLStr &= ",Code_User =" & RALVELIN_User.z_User.Code_User

            SQLStr &= " Where Code_CRM =" & TableCode
        Else
            SQLStr = "Insert into C_Contact values("
            SQLStr &= " " & Me.txtPish.Text & Val(txtCode.Text)
            SQLStr &= ",'" & ComboBox1.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & txtFame.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & Z_Date1.Text.Replace("'", "''") & "'"
            SQLStr &= "," & Z_Madrak.ID
            SQLStr &= "," & Z_Groh1.ID
            SQLStr &= ",'" & txtTel1.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & txtTel2.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & txtFax.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & txtMobile.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= "," & z_City.ID
            SQLStr &= ",'" & txtAdd.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & txtEmail.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= ",'" & txtSite.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= "," & z_Start.ID
            SQLStr &= "," & z_Tamas.ID
            SQLStr &= ",'" & txtMatn.Text.Trim.Replace("'", "''") & "'"
            SQLStr &= "," & RALVELIN_Public.Null_Save(Val(Z_Company.ID))
            SQLStr &= "," & Z_Noe.ID
            SQLStr &= ", Null"
            SQLStr &= ",1"
            SQLStr &= "," & RALVELIN_User.z_User.Code_User
            SQLStr &= ")"
        End If
        If Not RALVELIN_Data.Sql_Command(Me, SQLStr, True, "", Nothing) Then
            Return False
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
ErrHandler:
        Call RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub Z_Company_Z_Change(ByVal sender As Object) Handles Z_Company.Z_Change
        If Z_Company.Text <> "" Then
            Call Company_L_data(Z_Company.ID)
        End If
    End Sub
    Public Sub Company_L_data(ByVal Code_Co As Long)
        On Error GoTo ErrHandler


        Dim Data As New DataSet
        If RALVELIN_Data.Open_Data(Me, Data, "Select * from C_Company Where Code_Co = " & Code_Co, Nothing, "DB") = False Then Exit Sub

        With Data.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub

            If txtTel1.Text = "" Then txtTel1.Text = .Rows(0).Item(3).ToString()
            If txtTel2.Text = "" Then txtTel2.Text = .Rows(0).Item(4).ToString()
            If txtFax.Text = "" Then txtFax.Text = .Rows(0).Item(5).ToString()
            If txtMobile.Text = "" Then txtMobile.Text = .Rows(0).Item(6).ToString()
            If z_City.Text = "" Then z_City.ID = (.Rows(0).Item(7))
            If txtAdd.Text = "" Then txtAdd.Text = .Rows(0).Item(8).ToString()
            If txtEmail.Text = "" Then txtEmail.Text = .Rows(0).Item(9).ToString()
            If txtSite.Text = "" Then txtSite.Text = .Rows(0).Item(10).ToString()

        End With
        Exit Sub
ErrHandler:
        Call RALVELIN_Error.Error_Box(Err, Me, "L_Data_Co_" & Me.Text, True, "")
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles txtCode.KeyPress, txtName.KeyPress, txtFame.KeyPress _
                , Z_Date1.Z_KeyLost, Z_Groh1.Z_KeyLost, Z_Madrak.Z_KeyLost, txtTel1.KeyPress, txtTel2.KeyPress, txtFax.KeyPress _
                , txtMobile.KeyPress, z_City.Z_KeyLost, txtAdd.KeyPress, txtEmail.KeyPress, txtSite.KeyPress, txtMatn.KeyPress _
                , z_Start.Z_KeyLost, z_Tamas.Z_KeyLost _
                , Z_Company.Z_KeyLost, Z_Noe.Z_KeyLost, CheckBox1.KeyPress, ComboBox1.KeyPress


        Select Case sender.Name()
            Case txtCode.Name, txtTel1.Name, txtTel2.Name, txtFax.Name, txtMobile.Name
                RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select

        If Not e.KeyChar = ChrW(Keys.Return) Then Exit Sub

        Select Case sender.Name()
            Case txtCode.Name : ComboBox1.Focus()
            Case ComboBox1.Name : txtName.Focus()
            Case txtName.Name : txtFame.Focus()
            Case txtFame.Name : Z_Date1.Focus()
            Case Z_Date1.Name : Z_Madrak.Focus()
            Case Z_Madrak.Name : Z_Groh1.Focus()
            Case Z_Groh1.Name : CheckBox1.Focus()
            Case CheckBox1.Name
                If Z_Company.Enabled Then
                    Z_Company.Focus()
                Else
                    Z_Noe.Focus()
                End If
            Case Z_Company.Name : Z_Noe.Focus()
            Case Z_Noe.Name : txtTel1.Focus()
            Case txtTel1.Name : txtTel2.Focus()
            Case txtTel2.Name : txtFax.Focus()
            Case txtFax.Name : txtMobile.Focus()
            Case txtMobile.Name : Call Mdls_RCRM.Mdl_Find_Mobile(Me, txtMobile.Text, txtPish.Text & Val(txtCode.Text)) : z_City.Focus()
            Case z_City.Name : txtAdd.Focus()
            Case txtAdd.Name : txtEmail.Focus()
            Case txtEmail.Name : txtSite.Focus()
            Case txtSite.Name : z_Start.Focus()
            Case z_Start.Name : z_Tamas.Focus()
            Case z_Tamas.Name : txtMatn.Focus()
            Case txtMatn.Name : CmdSave.Focus()


        End Select
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtCode.GotFocus, txtName.GotFocus, txtCode.Enter, txtName.Enter, txtFame.Enter _
                , txtTel1.Enter, txtTel2.Enter, txtFax.Enter, txtMobile.Enter _
                , txtAdd.Enter, txtMatn.Enter
        Call Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles txtCode.LostFocus, txtName.LostFocus, txtCode.Leave, txtName.Leave, txtFame.Leave _
                , txtTel1.Leave, txtTel2.Leave, txtFax.Leave, txtMobile.Leave _
                , txtAdd.Leave, txtMatn.Leave
        Call Mdl_LostFocus(sender, True)
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Z_Company.Enabled = CheckBox1.Checked
        If CheckBox1.Checked = False Then
            Z_Company.Clear()
        End If
    End Sub
End Class
