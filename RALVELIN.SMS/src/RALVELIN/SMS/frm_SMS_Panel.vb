Namespace RALVELIN.SMS

''' <summary>
''' One internet SMS panel (SMS_Panel row, Cls_SMS_Panel): the provider, its account, the line number
''' messages go out from, the longest text it takes in one message and the proxy to reach it by.
''' Code 0 adds a panel for a provider that has none yet. Saving answers DialogResult.Yes.
''' </summary>
Public Class frm_SMS_Panel
    Inherits System.Windows.Forms.Form

    Private Code As Long
    Private ReadOnly CR As New EMVC.Subs.Cls_SMS_Panel
    Private Exists As Boolean

    Public Sub New(Code As Long)
        Me.Code = Code
        InitializeComponent()
        For Each N As SMS_INT.Noe_Panel In [Enum].GetValues(GetType(SMS_INT.Noe_Panel))
            cmb_Noe.Items.Add(SMS_INT.Panel_Name(N))
        Next
        Exists = Code <> 0 AndAlso Load_Record(Me, CR, Code)
        If Exists Then
            cmb_Noe.SelectedIndex = CInt(Code) - 1
            cmb_Noe.Enabled = False
            txt_Name.Text = Pub.Null_Load(CR.Name_IPn.Value) & ""
            txt_User.Text = Pub.Null_Load(CR.User_IPn.Value) & ""
            txt_Pass.Text = Pub.Null_Load(CR.Pass_IPn.Value) & ""
            txt_Line.Text = Pub.Null_Load(CR.GidIp.Value) & ""
            txt_Len.Text = Val(Pub.Null_Load(CR.Len_Send.Value) & "")
            chk_Proxy.Checked = CBool(If(Pub.Null_Load(CR.IS_Proxy.Value), False))
            txt_Proxy_Add.Text = Pub.Null_Load(CR.Proxy_Add.Value) & ""
            txt_Proxy_Port.Text = Pub.Null_Load(CR.Proxy_Port.Value) & ""
            txt_Proxy_User.Text = Pub.Null_Load(CR.Proxy_User.Value) & ""
            txt_Proxy_Pass.Text = Pub.Null_Load(CR.Proxy_Pass.Value) & ""
            chk_BGN.Checked = CBool(If(Pub.Null_Load(CR.BgnSetting.Value), True))
        End If
    End Sub

    Private Sub cmd_Save_Click(sender As Object, e As EventArgs) Handles cmd_Save.Click
        If cmb_Noe.SelectedIndex < 0 OrElse txt_User.Text.Trim = "" OrElse txt_Line.Text.Trim = "" Then
            Err_Obj.MDL_MsgBox("سامانه، نام کاربری و شماره خط را وارد نمایید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Text)
            Exit Sub
        End If
        Code = cmb_Noe.SelectedIndex + 1
        If Not Exists Then Exists = Load_Record(Me, New EMVC.Subs.Cls_SMS_Panel, Code)
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        prm.Add("@STID", SqlDbType.Int, Code)
        CR.Code_IPn.Set_Param(prm, Code)
        CR.Name_IPn.Set_Param(prm, If(txt_Name.Text.Trim = "", cmb_Noe.Text, txt_Name.Text.Trim))
        CR.User_IPn.Set_Param(prm, txt_User.Text.Trim)
        CR.Pass_IPn.Set_Param(prm, txt_Pass.Text)
        CR.GidIp.Set_Param(prm, txt_Line.Text.Trim)
        CR.IS_Proxy.Set_Param(prm, chk_Proxy.Checked)
        CR.Proxy_Port.Set_Param(prm, CInt(Val(txt_Proxy_Port.Text)), True)
        CR.Proxy_Add.Set_Param(prm, txt_Proxy_Add.Text.Trim)
        CR.Proxy_User.Set_Param(prm, txt_Proxy_User.Text.Trim)
        CR.Proxy_Pass.Set_Param(prm, txt_Proxy_Pass.Text)
        CR.BgnSetting.Set_Param(prm, chk_BGN.Checked)
        CR.NoeSetting.Set_Param(prm, CBool(If(Pub.Null_Load(CR.NoeSetting.Value), False)))
        CR.Len_Send.Set_Param(prm, Val(txt_Len.Text))
        If Run_SQL(Me, CR.Data_Save_SQL(If(Exists, Code, 0)), prm) Then DialogResult = DialogResult.Yes
    End Sub

#Region "Controls"
    Friend WithEvents cmb_Noe As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents txt_Name As New TextBox
    Friend WithEvents txt_User As New TextBox
    Friend WithEvents txt_Pass As New TextBox With {.UseSystemPasswordChar = True}
    Friend WithEvents txt_Line As New TextBox
    Friend WithEvents txt_Len As New TextBox
    Friend WithEvents chk_Proxy As New CheckBox With {.Text = "از پراکسی"}
    Friend WithEvents txt_Proxy_Add As New TextBox
    Friend WithEvents txt_Proxy_Port As New TextBox
    Friend WithEvents txt_Proxy_User As New TextBox
    Friend WithEvents txt_Proxy_Pass As New TextBox With {.UseSystemPasswordChar = True}
    Friend WithEvents chk_BGN As New CheckBox With {.Text = "فعال", .Checked = True}
    Friend WithEvents cmd_Save As New Button With {.Text = "ذخیره", .Size = New Size(80, 28)}
    Friend WithEvents cmd_Exit As New Button With {.Text = "خروج", .Size = New Size(80, 28), .DialogResult = DialogResult.Cancel}

    Private Sub InitializeComponent()
        SuspendLayout()
        Dim Rows As New List(Of (String, Control)) From {("سامانه:", cmb_Noe), ("نام:", txt_Name), ("نام کاربری:", txt_User), ("کلمه عبور:", txt_Pass),
            ("شماره خط:", txt_Line), ("طول پیامک (0 بی حد):", txt_Len), ("", chk_Proxy), ("نشانی پراکسی:", txt_Proxy_Add),
            ("درگاه پراکسی:", txt_Proxy_Port), ("کاربر پراکسی:", txt_Proxy_User), ("کلمه عبور پراکسی:", txt_Proxy_Pass), ("", chk_BGN)}
        For i As Integer = 0 To Rows.Count - 1
            Controls.Add(New Label With {.Text = Rows(i).Item1, .Location = New Point(250, 12 + i * 28), .Size = New Size(130, 22)})
            Rows(i).Item2.Location = New Point(12, 12 + i * 28)
            Rows(i).Item2.Size = New Size(230, 22)
            Controls.Add(Rows(i).Item2)
        Next
        cmd_Save.Location = New Point(300, 12 + Rows.Count * 28)
        cmd_Exit.Location = New Point(12, 12 + Rows.Count * 28)
        Controls.AddRange(New Control() {cmd_Save, cmd_Exit})
        CancelButton = cmd_Exit
        ClientSize = New Size(392, 56 + Rows.Count * 28)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Text = "پنل پیامک اینترنتی"
        ResumeLayout(False)
    End Sub
#End Region

End Class
End Namespace
