<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_KH_T_Vizitor
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.CmdExit = New System.Windows.Forms.Button
    Me.Label2 = New System.Windows.Forms.Label
    Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
    Me.CmdSave = New System.Windows.Forms.Button
    Me.txtName = New RALVELIN.Tools.Textbox
    Me.Label1 = New System.Windows.Forms.Label
    Me.txtCode = New RALVELIN.Tools.Textbox
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.Z_Users = New CRM.Z_SH
    Me.Z_SH1 = New CRM.Z_SH
    Me.RadioButton1 = New System.Windows.Forms.RadioButton
    Me.RadioButton2 = New System.Windows.Forms.RadioButton
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'CmdExit
    '
    Me.CmdExit.BackColor = MdlsGraphic.G_Cmd_BackColor
    Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmdExit.Location = New System.Drawing.Point(7, 24)
    Me.CmdExit.Name = "CmdExit"
    Me.CmdExit.Size = New System.Drawing.Size(100, 35)
    Me.CmdExit.TabIndex = 1
    Me.CmdExit.Text = "خروج"
    Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
    Me.CmdExit.UseVisualStyleBackColor = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Location = New System.Drawing.Point(400, 49)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(79, 29)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "نام واسطه:"
    '
    'ToltHelp
    '
    Me.ToltHelp.AutoPopDelay = 5000
    Me.ToltHelp.InitialDelay = 1000
    Me.ToltHelp.ReshowDelay = 100
    Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    '
    'CmdSave
    '
    Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CmdSave.BackColor = MdlsGraphic.G_Cmd_BackColor
    Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmdSave.Location = New System.Drawing.Point(553, 24)
    Me.CmdSave.Name = "CmdSave"
    Me.CmdSave.Size = New System.Drawing.Size(100, 35)
    Me.CmdSave.TabIndex = 0
    Me.CmdSave.Text = "ذخیره"
    Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطل" & _
            "اعاتي ذخيره مي شوند")
    Me.CmdSave.UseVisualStyleBackColor = False
    '
    'txtName
    '
    Me.txtName.Location = New System.Drawing.Point(13, 45)
    Me.txtName.MaxLength = 50
    Me.txtName.Name = "txtName"
    Me.txtName.Size = New System.Drawing.Size(381, 36)
    Me.txtName.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Location = New System.Drawing.Point(602, 49)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Label1.Size = New System.Drawing.Size(80, 29)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "كد واسطه:"
    '
    'txtCode
    '
    Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtCode.Location = New System.Drawing.Point(491, 45)
    Me.txtCode.MaxLength = 7
    Me.txtCode.Name = "txtCode"
    Me.txtCode.Size = New System.Drawing.Size(108, 36)
    Me.txtCode.TabIndex = 1
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.CmdExit)
    Me.GroupBox1.Controls.Add(Me.CmdSave)
    Me.GroupBox1.Location = New System.Drawing.Point(13, 219)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(660, 68)
    Me.GroupBox1.TabIndex = 7
    Me.GroupBox1.TabStop = False
    '
    'Z_Users
    '
    Me.Z_Users.BackColor = System.Drawing.Color.Transparent
    Me.Z_Users.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Z_Users.Location = New System.Drawing.Point(10, 26)
    Me.Z_Users.Name = "Z_Users"
    Me.Z_Users.Size = New System.Drawing.Size(546, 36)
    Me.Z_Users.TabIndex = 2
    Me.Z_Users.Caption = ""
    Me.Z_Users.Name_Table = "User_Setting"
    Me.Z_Users.ID = "0"
    Me.Z_Users.Name_Code = "Code_User"
    Me.Z_Users.Name_Name = "Name_User"
    Me.Z_Users.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_ST_User
    Me.Z_Users.NoeCode = 0
    Me.Z_Users.SQL = Nothing
    Me.Z_Users.Text = ""
    '
    'Z_SH1
    '
    Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
    Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Z_SH1.Location = New System.Drawing.Point(10, 75)
    Me.Z_SH1.Name = "Z_SH1"
    Me.Z_SH1.Size = New System.Drawing.Size(546, 36)
    Me.Z_SH1.TabIndex = 8
    Me.Z_SH1.Caption = ""
    Me.Z_SH1.Name_Table = "C_Contact"
    Me.Z_SH1.ID = "0"
    Me.Z_SH1.Name_Code = "Code_CRM"
    Me.Z_SH1.Name_Name = "Name_CRM  + ' ' + Fame_CRM"
    Me.Z_SH1.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_C_Contact
    Me.Z_SH1.NoeCode = 0
    Me.Z_SH1.SQL = Nothing
    Me.Z_SH1.Text = ""
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Location = New System.Drawing.Point(566, 28)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(65, 17)
    Me.RadioButton1.TabIndex = 9
    Me.RadioButton1.TabStop = True
    Me.RadioButton1.Text = "از پرسنل"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'RadioButton2
    '
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Location = New System.Drawing.Point(553, 77)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(74, 17)
    Me.RadioButton2.TabIndex = 10
    Me.RadioButton2.TabStop = True
    Me.RadioButton2.Text = "از مخاطبين"
    Me.RadioButton2.UseVisualStyleBackColor = True
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.RadioButton2)
    Me.GroupBox2.Controls.Add(Me.RadioButton1)
    Me.GroupBox2.Controls.Add(Me.Z_SH1)
    Me.GroupBox2.Controls.Add(Me.Z_Users)
    Me.GroupBox2.Location = New System.Drawing.Point(13, 94)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(660, 123)
    Me.GroupBox2.TabIndex = 11
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "ماهيت"
    '
    'frm_KH_T_Vizitor
    '
    Me.BackColor = MdlsGraphic.G_Form_BackColor
    Me.CancelButton = Me.CmdExit
    Me.ClientSize = New System.Drawing.Size(686, 299)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.txtName)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.txtCode)
    Me.Name = "frm_KH_T_Vizitor"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "تعريف واسطه هاي فروش"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtName As RALVELIN.Tools.Textbox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents txtCode As RALVELIN.Tools.Textbox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents CmdExit As System.Windows.Forms.Button
  Friend WithEvents CmdSave As System.Windows.Forms.Button
  Friend WithEvents Z_Users As CRM.Z_SH
  Friend WithEvents Z_SH1 As CRM.Z_SH
  Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
