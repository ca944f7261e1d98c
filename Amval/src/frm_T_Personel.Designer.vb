<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Personel
    Inherits RALVELIN.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.txtName = New RALVELIN.Tools.Textbox
        Me.txtCode_Personeli = New RALVELIN.Tools.Textbox
        Me.Z_Shobe = New Amval.Z_SH
        Me.Z_Date1 = New Amval.Z_Date
        Me.Z_Date2 = New Amval.Z_Date
        Me.Z_ACC1 = New RALVELIN.Tools.Z_ACC
        Me.User_Info1 = New Amval.User_Info
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.Text = "کد:" : Me.Label1.Location = New System.Drawing.Point(560, 15) : Me.Label1.Size = New System.Drawing.Size(100, 25)
        Me.Label2.Text = "نام جمعدار:" : Me.Label2.Location = New System.Drawing.Point(560, 50) : Me.Label2.Size = New System.Drawing.Size(100, 25)
        Me.Label3.Text = "کد پرسنلی:" : Me.Label3.Location = New System.Drawing.Point(560, 130) : Me.Label3.Size = New System.Drawing.Size(100, 25)
        Me.Label4.Text = "تاریخ شروع:" : Me.Label4.Location = New System.Drawing.Point(560, 165) : Me.Label4.Size = New System.Drawing.Size(100, 25)
        Me.Label5.Text = "تاریخ پایان:" : Me.Label5.Location = New System.Drawing.Point(250, 165) : Me.Label5.Size = New System.Drawing.Size(100, 25)
        Me.txtCode.Name = "txtCode" : Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number : Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(450, 12) : Me.txtCode.Size = New System.Drawing.Size(100, 27) : Me.txtCode.TabIndex = 0
        Me.txtName.Name = "txtName" : Me.txtName.IS_Validate = True : Me.txtName.MaxLength = 100
        Me.txtName.Location = New System.Drawing.Point(150, 47) : Me.txtName.Size = New System.Drawing.Size(400, 27) : Me.txtName.TabIndex = 1
        Me.Z_Shobe.Name = "Z_Shobe" : Me.Z_Shobe.Caption = "شعبه:" : Me.Z_Shobe.Noe_Form = Z_SH.Noe_RENMENO.T_Shobe
        Me.Z_Shobe.Location = New System.Drawing.Point(150, 85) : Me.Z_Shobe.Size = New System.Drawing.Size(510, 36) : Me.Z_Shobe.TabIndex = 2
        Me.txtCode_Personeli.Name = "txtCode_Personeli" : Me.txtCode_Personeli.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Code : Me.txtCode_Personeli.MaxLength = 20
        Me.txtCode_Personeli.Location = New System.Drawing.Point(400, 127) : Me.txtCode_Personeli.Size = New System.Drawing.Size(150, 27) : Me.txtCode_Personeli.TabIndex = 3
        Me.Z_Date1.Name = "Z_Date1" : Me.Z_Date1.Location = New System.Drawing.Point(400, 162) : Me.Z_Date1.Size = New System.Drawing.Size(150, 30) : Me.Z_Date1.TabIndex = 4
        Me.Z_Date2.Name = "Z_Date2" : Me.Z_Date2.Location = New System.Drawing.Point(90, 162) : Me.Z_Date2.Size = New System.Drawing.Size(150, 30) : Me.Z_Date2.TabIndex = 5
        Me.Z_ACC1.Name = "Z_ACC1" : Me.Z_ACC1.Caption = "ارتباط با حسابداری:" : Me.Z_ACC1.ID = "" : Me.Z_ACC1.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC1.Location = New System.Drawing.Point(10, 200) : Me.Z_ACC1.Size = New System.Drawing.Size(650, 39) : Me.Z_ACC1.TabIndex = 6
        Me.User_Info1.Name = "User_Info1" : Me.User_Info1.Location = New System.Drawing.Point(10, 12) : Me.User_Info1.Size = New System.Drawing.Size(203, 29)
        Me.CmdSave.Name = "CmdSave" : Me.CmdSave.Text = "ذخیره" : Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.Location = New System.Drawing.Point(560, 250) : Me.CmdSave.Size = New System.Drawing.Size(100, 35) : Me.CmdSave.TabIndex = 7
        Me.CmdExit.Name = "CmdExit" : Me.CmdExit.Text = "خروج" : Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor : Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(450, 250) : Me.CmdExit.Size = New System.Drawing.Size(100, 35) : Me.CmdExit.TabIndex = 8
        Me.ClientSize = New System.Drawing.Size(670, 295)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.txtCode, Me.txtName, Me.Z_Shobe, Me.txtCode_Personeli, Me.Z_Date1, Me.Z_Date2, Me.Z_ACC1, Me.User_Info1, Me.CmdSave, Me.CmdExit})
        Me.CancelButton = Me.CmdExit
        Me.Font = New System.Drawing.Font("B Traffic", 11.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_T_Personel"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعریف جمعدار"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1, Label2, Label3, Label4, Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCode, txtName, txtCode_Personeli As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Shobe As Amval.Z_SH
    Friend WithEvents Z_Date1, Z_Date2 As Amval.Z_Date
    Friend WithEvents Z_ACC1 As RALVELIN.Tools.Z_ACC
    Friend WithEvents User_Info1 As Amval.User_Info
    Friend WithEvents CmdSave, CmdExit As System.Windows.Forms.Button
End Class
