Namespace RALVELIN.Email
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_ST_User_Email
    Inherits RALVELIN.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_Email_Add = New System.Windows.Forms.Label()
        Me.Email_Add = New System.Windows.Forms.TextBox()
        Me.lbl_Email_Server = New System.Windows.Forms.Label()
        Me.Email_Server = New System.Windows.Forms.TextBox()
        Me.lbl_Email_Port = New System.Windows.Forms.Label()
        Me.Email_Port = New System.Windows.Forms.TextBox()
        Me.lbl_Email_Server_pop3 = New System.Windows.Forms.Label()
        Me.Email_Server_pop3 = New System.Windows.Forms.TextBox()
        Me.lbl_Email_Port_pop3 = New System.Windows.Forms.Label()
        Me.Email_Port_pop3 = New System.Windows.Forms.TextBox()
        Me.lbl_Email_User = New System.Windows.Forms.Label()
        Me.Email_User = New System.Windows.Forms.TextBox()
        Me.lbl_Email_Pass = New System.Windows.Forms.Label()
        Me.Email_Pass = New System.Windows.Forms.TextBox()
        Me.Email_SSL = New System.Windows.Forms.CheckBox()
        Me.Email_Read = New System.Windows.Forms.CheckBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl_Email_Add.Location = New System.Drawing.Point(12, 12)
        Me.lbl_Email_Add.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Email_Add.Text = "آدرس ایمیل:"
        Me.Email_Add.Location = New System.Drawing.Point(158, 12)
        Me.Email_Add.Name = "Email_Add"
        Me.Email_Add.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Email_Add.Size = New System.Drawing.Size(240, 22)
        Me.Email_Add.MaxLength = 50
        Me.lbl_Email_Server.Location = New System.Drawing.Point(12, 42)
        Me.lbl_Email_Server.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Email_Server.Text = "سرور ارسال (SMTP):"
        Me.Email_Server.Location = New System.Drawing.Point(158, 42)
        Me.Email_Server.Name = "Email_Server"
        Me.Email_Server.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Email_Server.Size = New System.Drawing.Size(240, 22)
        Me.Email_Server.MaxLength = 50
        Me.lbl_Email_Port.Location = New System.Drawing.Point(12, 72)
        Me.lbl_Email_Port.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Email_Port.Text = "پورت ارسال:"
        Me.Email_Port.Location = New System.Drawing.Point(158, 72)
        Me.Email_Port.Name = "Email_Port"
        Me.Email_Port.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Email_Port.Size = New System.Drawing.Size(240, 22)
        Me.Email_Port.MaxLength = 50
        Me.lbl_Email_Server_pop3.Location = New System.Drawing.Point(12, 102)
        Me.lbl_Email_Server_pop3.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Email_Server_pop3.Text = "سرور دریافت (POP3):"
        Me.Email_Server_pop3.Location = New System.Drawing.Point(158, 102)
        Me.Email_Server_pop3.Name = "Email_Server_pop3"
        Me.Email_Server_pop3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Email_Server_pop3.Size = New System.Drawing.Size(240, 22)
        Me.Email_Server_pop3.MaxLength = 50
        Me.lbl_Email_Port_pop3.Location = New System.Drawing.Point(12, 132)
        Me.lbl_Email_Port_pop3.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Email_Port_pop3.Text = "پورت دریافت:"
        Me.Email_Port_pop3.Location = New System.Drawing.Point(158, 132)
        Me.Email_Port_pop3.Name = "Email_Port_pop3"
        Me.Email_Port_pop3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Email_Port_pop3.Size = New System.Drawing.Size(240, 22)
        Me.Email_Port_pop3.MaxLength = 50
        Me.lbl_Email_User.Location = New System.Drawing.Point(12, 162)
        Me.lbl_Email_User.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Email_User.Text = "نام کاربری:"
        Me.Email_User.Location = New System.Drawing.Point(158, 162)
        Me.Email_User.Name = "Email_User"
        Me.Email_User.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Email_User.Size = New System.Drawing.Size(240, 22)
        Me.Email_User.MaxLength = 50
        Me.lbl_Email_Pass.Location = New System.Drawing.Point(12, 192)
        Me.lbl_Email_Pass.Size = New System.Drawing.Size(140, 20)
        Me.lbl_Email_Pass.Text = "کلمه عبور:"
        Me.Email_Pass.Location = New System.Drawing.Point(158, 192)
        Me.Email_Pass.Name = "Email_Pass"
        Me.Email_Pass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Email_Pass.Size = New System.Drawing.Size(240, 22)
        Me.Email_Pass.MaxLength = 50
        Me.Email_Pass.UseSystemPasswordChar = True
        Me.Email_SSL.Location = New System.Drawing.Point(158, 222)
        Me.Email_SSL.Name = "Email_SSL"
        Me.Email_SSL.Size = New System.Drawing.Size(240, 24)
        Me.Email_SSL.Text = "اتصال امن (SSL)"
        Me.Email_Read.Location = New System.Drawing.Point(158, 250)
        Me.Email_Read.Name = "Email_Read"
        Me.Email_Read.Size = New System.Drawing.Size(240, 24)
        Me.Email_Read.Text = "دریافت خودکار ایمیلها"
        Me.CmdSave.Location = New System.Drawing.Point(198, 286)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 32)
        Me.CmdSave.Text = "ذخیره"
        Me.CmdExit.Location = New System.Drawing.Point(304, 286)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(94, 32)
        Me.CmdExit.Text = "خروج"
        '
        'frm_ST_User_Email
        '
        Me.ClientSize = New System.Drawing.Size(410, 330)
        Me.Controls.Add(Me.lbl_Email_Add)
        Me.Controls.Add(Me.Email_Add)
        Me.Controls.Add(Me.lbl_Email_Server)
        Me.Controls.Add(Me.Email_Server)
        Me.Controls.Add(Me.lbl_Email_Port)
        Me.Controls.Add(Me.Email_Port)
        Me.Controls.Add(Me.lbl_Email_Server_pop3)
        Me.Controls.Add(Me.Email_Server_pop3)
        Me.Controls.Add(Me.lbl_Email_Port_pop3)
        Me.Controls.Add(Me.Email_Port_pop3)
        Me.Controls.Add(Me.lbl_Email_User)
        Me.Controls.Add(Me.Email_User)
        Me.Controls.Add(Me.lbl_Email_Pass)
        Me.Controls.Add(Me.Email_Pass)
        Me.Controls.Add(Me.Email_SSL)
        Me.Controls.Add(Me.Email_Read)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_ST_User_Email"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظيمات ايميل كاربر"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lbl_Email_Add As System.Windows.Forms.Label
    Friend WithEvents Email_Add As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email_Server As System.Windows.Forms.Label
    Friend WithEvents Email_Server As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email_Port As System.Windows.Forms.Label
    Friend WithEvents Email_Port As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email_Server_pop3 As System.Windows.Forms.Label
    Friend WithEvents Email_Server_pop3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email_Port_pop3 As System.Windows.Forms.Label
    Friend WithEvents Email_Port_pop3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email_User As System.Windows.Forms.Label
    Friend WithEvents Email_User As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email_Pass As System.Windows.Forms.Label
    Friend WithEvents Email_Pass As System.Windows.Forms.TextBox
    Friend WithEvents Email_SSL As System.Windows.Forms.CheckBox
    Friend WithEvents Email_Read As System.Windows.Forms.CheckBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
End Namespace
