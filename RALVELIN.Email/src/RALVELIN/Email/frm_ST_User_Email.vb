Imports RALVELIN.Data.Databank
Imports RALVELIN.EMVC.Subs

Namespace RALVELIN.Email
''' <summary>
''' The signed-in user's e-mail settings (menu "تنظيمات ايميل كاربران", 484 frm_ST_User_Email): the
''' address, the SMTP and POP3 servers and ports, SSL, the login, and whether mail is taken
''' automatically; one Email_User row per user (RALVELIN.EMVC.Subs Cls_Email_User).
''' </summary>
Public Class frm_ST_User_Email
    Private ReadOnly Z As Z_Email
    Private Setting As Cls_Email_User
    Private ID As Long

    Public Sub New(ByVal Z As Z_Email)
        InitializeComponent()
        Me.Z = Z
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Setting = Z.User_Setting(Me)
        If Setting Is Nothing Then
            Setting = New Cls_Email_User
            Exit Sub
        End If
        ID = CLng(Setting.ID_U_Email.Value)
        With Setting
            Email_Add.Text = .Email_Add.Value_NotNull
            Email_Server.Text = .Email_Server.Value_NotNull
            Email_Port.Text = .Email_Port.Value_NotNull & ""
            Email_SSL.Checked = CBool(.Email_SSL.Value_NotNull)
            Email_User.Text = .Email_User.Value_NotNull
            Email_Pass.Text = .Email_Pass.Value_NotNull
            Email_Server_pop3.Text = .Email_Server_pop3.Value_NotNull
            Email_Port_pop3.Text = .Email_Port_pop3.Value_NotNull & ""
            Email_Read.Checked = CBool(.Email_Read.Value_NotNull)
        End With
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        For Each Txt As TextBox In {Email_Add, Email_Server, Email_Port, Email_Server_pop3, Email_Port_pop3}
            If Txt.Text.Trim = "" Then
                Z.E_Error.MDL_MsgBox("لطفا مقدار را وارد نمایید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Me.Text)
                Txt.Focus()
                Exit Sub
            End If
        Next
        Dim Params As New RALVELIN_ParametrCollection
        With Setting
            .Code_User.Set_Param(Params, Z.E_User.z_User.Code_User)
            .Noe_Email.Set_Param(Params, CBool(.Noe_Email.Value_NotNull))
            .Email_Add.Set_Param(Params, Email_Add.Text.Trim)
            .Email_Server.Set_Param(Params, Email_Server.Text.Trim)
            .Email_Port.Set_Param(Params, CInt(Val(Email_Port.Text)))
            .Email_SSL.Set_Param(Params, Email_SSL.Checked)
            .Email_User.Set_Param(Params, Email_User.Text.Trim)
            .Email_Pass.Set_Param(Params, Email_Pass.Text)
            .Email_Read.Set_Param(Params, Email_Read.Checked)
            .Email_Server_pop3.Set_Param(Params, Email_Server_pop3.Text.Trim)
            .Email_Port_pop3.Set_Param(Params, CInt(Val(Email_Port_pop3.Text)))
        End With
        If ID > 0 Then Params.Add("@STID", SqlDbType.Int, ID)
        Dim New_ID As Long
        If Not Z.E_Data.ExecuteNonquery(Me, Setting.Data_Save_SQL(ID), CommandType.Text, Params.Params, True, New_ID) Then Exit Sub
        If ID = 0 Then ID = New_ID
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
End Namespace
