Namespace RALVELIN.SMS

''' <summary>
''' Internet SMS settings (SMS_I_Setting row 1): the default panel, whether the main window's timer
''' sends the queue, reads the inbox and asks delivery by itself and every how many seconds; the
''' panels (SMS_Panel) are edited from here too, and the default one's credit is shown.
''' </summary>
Public Class frm_SMS_Internet
    Inherits System.Windows.Forms.Form

    Private ReadOnly Z As Z_SMS
    Private ReadOnly CR As New EMVC.Subs.Cls_SMS_I_Setting
    Private Exists As Boolean

    Public Sub New(Z As Z_SMS)
        Me.Z = Z
        InitializeComponent()
        Fill_Panel()
        Exists = Load_Record(Me, CR, 1)
        If Exists Then
            Dim Code As Long = Pub.Null_Load(CR.Code_IPn.Value)
            If Code > 0 AndAlso Code <= cmb_Panel.Items.Count Then cmb_Panel.SelectedIndex = CInt(Code) - 1
            chk_Timer.Checked = Val(Pub.Null_Load(CR.IS_Timer.Value) & "") <> 0
            num_Timer.Value = Math.Max(num_Timer.Minimum, Math.Min(num_Timer.Maximum, CDec(Val(Pub.Null_Load(CR.Timer.Value) & ""))))
        End If
    End Sub

    ''' <summary>The providers, with the name of each one's panel where it has one.</summary>
    Private Sub Fill_Panel()
        Dim I As Integer = cmb_Panel.SelectedIndex
        cmb_Panel.Items.Clear()
        For Each N As SMS_INT.Noe_Panel In [Enum].GetValues(GetType(SMS_INT.Noe_Panel))
            Dim Name As String = Get_Panel_Name(Me, N)
            cmb_Panel.Items.Add(SMS_INT.Panel_Name(N) & If(Name <> Nothing, " - " & Name, " (تعریف نشده)"))
        Next
        cmb_Panel.SelectedIndex = I
    End Sub

    Private Sub cmd_Panel_Click(sender As Object, e As EventArgs) Handles cmd_Panel.Click
        Dim f As New frm_SMS_Panel(cmb_Panel.SelectedIndex + 1)
        f.ShowDialog(Me)
        Fill_Panel()
    End Sub

    Private Sub cmd_Credit_Click(sender As Object, e As EventArgs) Handles cmd_Credit.Click
        lbl_Credit.Text = "اعتبار: " & Z.Get_Credit()
    End Sub

    Private Sub cmd_Save_Click(sender As Object, e As EventArgs) Handles cmd_Save.Click
        If cmb_Panel.SelectedIndex < 0 Then
            Err_Obj.MDL_MsgBox("پنل پیش فرض را انتخاب نمایید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Text)
            Exit Sub
        End If
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        prm.Add("@STID", SqlDbType.Int, 1)
        CR.Code_I_Setting.Set_Param(prm, 1)
        CR.Code_IPn.Set_Param(prm, cmb_Panel.SelectedIndex + 1)
        CR.Timer.Set_Param(prm, CInt(num_Timer.Value))
        CR.InterfaceDefault.Set_Param(prm, 1)
        CR.InterfaceGsm.Set_Param(prm, 0)
        CR.IS_Timer.Set_Param(prm, If(chk_Timer.Checked, 1, 0))
        If Not Run_SQL(Me, CR.Data_Save_SQL(If(Exists, 1, 0)), prm) Then Exit Sub
        Z.Load_Setting()
        DialogResult = DialogResult.Yes
    End Sub

#Region "Controls"
    Friend WithEvents cmb_Panel As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(100, 12), .Size = New Size(220, 22)}
    Friend WithEvents cmd_Panel As New Button With {.Text = "حساب پنل", .Location = New Point(12, 10), .Size = New Size(80, 26)}
    Friend WithEvents chk_Timer As New CheckBox With {.Text = "ارسال و دریافت خودکار هر", .Location = New Point(170, 46), .Size = New Size(240, 22)}
    Friend WithEvents num_Timer As New NumericUpDown With {.Minimum = 1, .Maximum = 3600, .Value = 60, .Location = New Point(100, 46), .Size = New Size(65, 22)}
    Friend WithEvents lbl_Credit As New Label With {.Location = New Point(100, 80), .Size = New Size(310, 22)}
    Friend WithEvents cmd_Credit As New Button With {.Text = "اعتبار", .Location = New Point(12, 78), .Size = New Size(80, 26)}
    Friend WithEvents cmd_Save As New Button With {.Text = "ذخیره", .Location = New Point(330, 116), .Size = New Size(80, 28)}
    Friend WithEvents cmd_Exit As New Button With {.Text = "خروج", .Location = New Point(12, 116), .Size = New Size(80, 28), .DialogResult = DialogResult.Cancel}

    Private Sub InitializeComponent()
        SuspendLayout()
        Controls.AddRange(New Control() {cmb_Panel, cmd_Panel, chk_Timer, num_Timer, lbl_Credit, cmd_Credit, cmd_Save, cmd_Exit,
                                         New Label With {.Text = "پنل پیش فرض:", .Location = New Point(325, 15), .Size = New Size(85, 20)},
                                         New Label With {.Text = "ثانیه", .Location = New Point(12, 48), .Size = New Size(80, 20)}})
        CancelButton = cmd_Exit
        ClientSize = New Size(422, 156)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Text = "تنظیمات سامانه پیامک اینترنتی"
        ResumeLayout(False)
    End Sub
#End Region

End Class
End Namespace
