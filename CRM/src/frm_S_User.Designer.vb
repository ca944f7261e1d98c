<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S_User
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
        Me.components = New System.ComponentModel.Container()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_User = New RALVELIN.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.txtPass1 = New RALVELIN.Tools.Textbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CHB_Pass = New RALVELIN.Tools.Checkbox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.txtPass2 = New RALVELIN.Tools.Textbox()
        Me.Code_G_Vahed = New RALVELIN.Tools.Z_Groh()
        Me.Z_Pic1 = New RALVELIN.Tools.Z_Pic()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Mobile_User = New RALVELIN.Tools.Textbox()
        Me.CMB_Sath = New RALVELIN.Tools.ComboBox()
        Me.Email_User = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Internal_User = New RALVELIN.Tools.Textbox()
        Me.Tab_Control = New System.Windows.Forms.TabControl()
        Me.TP_Khayer1 = New System.Windows.Forms.TabPage()
        Me.TP_Andikator = New System.Windows.Forms.TabPage()
        Me.TP_Modir = New System.Windows.Forms.TabPage()
        Me.TP_SMS = New System.Windows.Forms.TabPage()
        Me.TP_User = New System.Windows.Forms.TabPage()
        Me.CHB_Sandogh = New RALVELIN.Tools.Checkbox()
        Me.Z_Code_F_Sandogh = New CRM.Z_SH()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Tab_Control.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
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
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(761, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلا" & _
        "عاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.Color.White
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number_
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(704, 28)
        Me.txtCode.MaxLength = 8
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(80, 36)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Text = "0"
        Me.txtCode.Value = 0L
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 583)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(868, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(208, 24)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(453, 37)
        Me.Z_User_Combo1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(788, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد کاربر:"
        '
        'Name_User
        '
        Me.Name_User.BackColor = System.Drawing.Color.White
        Me.Name_User.IS_NextFocus = True
        Me.Name_User.IS_No_Clear = False
        Me.Name_User.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Character
        Me.Name_User.IS_Validate = True
        Me.Name_User.Location = New System.Drawing.Point(295, 28)
        Me.Name_User.MaxLength = 50
        Me.Name_User.Name = "Name_User"
        Me.Name_User.Size = New System.Drawing.Size(142, 36)
        Me.Name_User.TabIndex = 2
        Me.Name_User.Value = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(652, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "سطح:"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Location = New System.Drawing.Point(607, 137)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(76, 29)
        Me.lbl1.TabIndex = 4
        Me.lbl1.Text = "کلمه عبور:"
        '
        'txtPass1
        '
        Me.txtPass1.BackColor = System.Drawing.Color.White
        Me.txtPass1.IS_NextFocus = True
        Me.txtPass1.IS_No_Clear = False
        Me.txtPass1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Character
        Me.txtPass1.IS_Validate = True
        Me.txtPass1.Location = New System.Drawing.Point(440, 133)
        Me.txtPass1.MaxLength = 50
        Me.txtPass1.Name = "txtPass1"
        Me.txtPass1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass1.Size = New System.Drawing.Size(161, 36)
        Me.txtPass1.TabIndex = 8
        Me.txtPass1.Value = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CHB_Pass)
        Me.GroupBox3.Controls.Add(Me.lbl2)
        Me.GroupBox3.Controls.Add(Me.txtPass2)
        Me.GroupBox3.Controls.Add(Me.Code_G_Vahed)
        Me.GroupBox3.Controls.Add(Me.Z_Pic1)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Mobile_User)
        Me.GroupBox3.Controls.Add(Me.CMB_Sath)
        Me.GroupBox3.Controls.Add(Me.Email_User)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Name_User)
        Me.GroupBox3.Controls.Add(Me.txtCode)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Internal_User)
        Me.GroupBox3.Controls.Add(Me.lbl1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtPass1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(868, 178)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'CHB_Pass
        '
        Me.CHB_Pass.AutoSize = True
        Me.CHB_Pass.Checked = True
        Me.CHB_Pass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_Pass.Enabled = False
        Me.CHB_Pass.IS_NextFocus = True
        Me.CHB_Pass.Location = New System.Drawing.Point(694, 135)
        Me.CHB_Pass.Name = "CHB_Pass"
        Me.CHB_Pass.Size = New System.Drawing.Size(160, 33)
        Me.CHB_Pass.TabIndex = 7
        Me.CHB_Pass.Text = "کلمه عبور تغییر کند؟"
        Me.CHB_Pass.UseVisualStyleBackColor = True
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Location = New System.Drawing.Point(324, 137)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(110, 29)
        Me.lbl2.TabIndex = 13
        Me.lbl2.Text = "تکرار کلمه عبور:"
        '
        'txtPass2
        '
        Me.txtPass2.BackColor = System.Drawing.Color.White
        Me.txtPass2.IS_NextFocus = True
        Me.txtPass2.IS_No_Clear = False
        Me.txtPass2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Character
        Me.txtPass2.IS_Validate = True
        Me.txtPass2.Location = New System.Drawing.Point(157, 133)
        Me.txtPass2.MaxLength = 50
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(161, 36)
        Me.txtPass2.TabIndex = 9
        Me.txtPass2.Value = ""
        '
        'Code_G_Vahed
        '
        Me.Code_G_Vahed.BackColor = System.Drawing.Color.Transparent
        Me.Code_G_Vahed.Caption = "واحد:"
        Me.Code_G_Vahed.Caption_Visible = True
        Me.Code_G_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_G_Vahed.Get_Funtcion = "Get_G_Vahed(@)"
        Me.Code_G_Vahed.ID = ""
        Me.Code_G_Vahed.IS_NextFocus = True
        Me.Code_G_Vahed.Location = New System.Drawing.Point(158, 80)
        Me.Code_G_Vahed.Name = "Code_G_Vahed"
        Me.Code_G_Vahed.Noe_List = CRM.Z_MVC.MDL_MVC.Li_List_Noe.Code_Name
        Me.Code_G_Vahed.Size = New System.Drawing.Size(251, 36)
        Me.Code_G_Vahed.TabIndex = 6
        Me.Code_G_Vahed.Value = ""
        Me.Code_G_Vahed.zCode_C_GH = "Code_GH"
        Me.Code_G_Vahed.zName_Table = "G_Vahed"
        '
        'Z_Pic1
        '
        Me.Z_Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Pic1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.Z_Pic1.Image = Nothing
        Me.Z_Pic1.Location = New System.Drawing.Point(7, 28)
        Me.Z_Pic1.Name = "Z_Pic1"
        Me.Z_Pic1.Scan_Visible = True
        Me.Z_Pic1.Size = New System.Drawing.Size(145, 141)
        Me.Z_Pic1.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(790, 84)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 29)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "همراه:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(574, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 29)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "ایمیل:"
        '
        'Mobile_User
        '
        Me.Mobile_User.BackColor = System.Drawing.Color.White
        Me.Mobile_User.IS_NextFocus = True
        Me.Mobile_User.IS_No_Clear = False
        Me.Mobile_User.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Character
        Me.Mobile_User.IS_Validate = True
        Me.Mobile_User.Location = New System.Drawing.Point(623, 80)
        Me.Mobile_User.MaxLength = 50
        Me.Mobile_User.Name = "Mobile_User"
        Me.Mobile_User.Size = New System.Drawing.Size(161, 36)
        Me.Mobile_User.TabIndex = 4
        Me.Mobile_User.Value = ""
        '
        'CMB_Sath
        '
        Me.CMB_Sath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Sath.FormattingEnabled = True
        Me.CMB_Sath.IS_NextFocus = True
        Me.CMB_Sath.Items.AddRange(New Object() {"جناب آقای", "سرکار خانم", "مدیریت محترم", "جناب آقای دکتر", "سرکار خانم دکتر"})
        Me.CMB_Sath.Location = New System.Drawing.Point(513, 28)
        Me.CMB_Sath.Name = "CMB_Sath"
        Me.CMB_Sath.Size = New System.Drawing.Size(135, 37)
        Me.CMB_Sath.TabIndex = 1
        Me.CMB_Sath.Value = -1
        '
        'Email_User
        '
        Me.Email_User.BackColor = System.Drawing.Color.White
        Me.Email_User.IS_NextFocus = True
        Me.Email_User.IS_No_Clear = False
        Me.Email_User.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Character
        Me.Email_User.IS_Validate = True
        Me.Email_User.Location = New System.Drawing.Point(411, 80)
        Me.Email_User.MaxLength = 50
        Me.Email_User.Name = "Email_User"
        Me.Email_User.Size = New System.Drawing.Size(161, 36)
        Me.Email_User.TabIndex = 5
        Me.Email_User.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(440, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نام کاربر:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(239, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 29)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "داخلی:"
        '
        'Internal_User
        '
        Me.Internal_User.BackColor = System.Drawing.Color.White
        Me.Internal_User.IS_NextFocus = True
        Me.Internal_User.IS_No_Clear = False
        Me.Internal_User.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Numeric_5
        Me.Internal_User.IS_Validate = True
        Me.Internal_User.Location = New System.Drawing.Point(157, 28)
        Me.Internal_User.MaxLength = 8
        Me.Internal_User.Name = "Internal_User"
        Me.Internal_User.Size = New System.Drawing.Size(80, 36)
        Me.Internal_User.TabIndex = 3
        Me.Internal_User.Value = ""
        '
        'Tab_Control
        '
        Me.Tab_Control.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Control.Controls.Add(Me.TP_Khayer1)
        Me.Tab_Control.Controls.Add(Me.TP_Andikator)
        Me.Tab_Control.Controls.Add(Me.TP_Modir)
        Me.Tab_Control.Controls.Add(Me.TP_SMS)
        Me.Tab_Control.Controls.Add(Me.TP_User)
        Me.Tab_Control.Location = New System.Drawing.Point(12, 256)
        Me.Tab_Control.Name = "Tab_Control"
        Me.Tab_Control.RightToLeftLayout = True
        Me.Tab_Control.SelectedIndex = 0
        Me.Tab_Control.Size = New System.Drawing.Size(869, 332)
        Me.Tab_Control.TabIndex = 1
        '
        'TP_Khayer1
        '
        Me.TP_Khayer1.Location = New System.Drawing.Point(4, 38)
        Me.TP_Khayer1.Name = "TP_Khayer1"
        Me.TP_Khayer1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Khayer1.Size = New System.Drawing.Size(861, 290)
        Me.TP_Khayer1.TabIndex = 2
        Me.TP_Khayer1.Text = "ارتباط با مشتریان"
        Me.TP_Khayer1.UseVisualStyleBackColor = True
        '
        'TP_Andikator
        '
        Me.TP_Andikator.Location = New System.Drawing.Point(4, 38)
        Me.TP_Andikator.Name = "TP_Andikator"
        Me.TP_Andikator.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Andikator.Size = New System.Drawing.Size(861, 290)
        Me.TP_Andikator.TabIndex = 7
        Me.TP_Andikator.Text = "دبیرخانه"
        Me.TP_Andikator.UseVisualStyleBackColor = True
        '
        'TP_Modir
        '
        Me.TP_Modir.Location = New System.Drawing.Point(4, 38)
        Me.TP_Modir.Name = "TP_Modir"
        Me.TP_Modir.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Modir.Size = New System.Drawing.Size(861, 290)
        Me.TP_Modir.TabIndex = 3
        Me.TP_Modir.Text = "مديريت"
        Me.TP_Modir.UseVisualStyleBackColor = True
        '
        'TP_SMS
        '
        Me.TP_SMS.Location = New System.Drawing.Point(4, 38)
        Me.TP_SMS.Name = "TP_SMS"
        Me.TP_SMS.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_SMS.Size = New System.Drawing.Size(861, 290)
        Me.TP_SMS.TabIndex = 5
        Me.TP_SMS.Text = "مدیریت ارتباطات"
        Me.TP_SMS.UseVisualStyleBackColor = True
        '
        'TP_User
        '
        Me.TP_User.Location = New System.Drawing.Point(4, 38)
        Me.TP_User.Name = "TP_User"
        Me.TP_User.Size = New System.Drawing.Size(861, 290)
        Me.TP_User.TabIndex = 4
        Me.TP_User.Text = "اختيارات"
        Me.TP_User.UseVisualStyleBackColor = True
        '
        'CHB_Sandogh
        '
        Me.CHB_Sandogh.AutoSize = True
        Me.CHB_Sandogh.IS_NextFocus = True
        Me.CHB_Sandogh.Location = New System.Drawing.Point(739, 206)
        Me.CHB_Sandogh.Name = "CHB_Sandogh"
        Me.CHB_Sandogh.Size = New System.Drawing.Size(138, 33)
        Me.CHB_Sandogh.TabIndex = 8
        Me.CHB_Sandogh.Text = "اتصال به صندوق:"
        Me.CHB_Sandogh.UseVisualStyleBackColor = True
        '
        'Z_Code_F_Sandogh
        '
        Me.Z_Code_F_Sandogh.BackColor = System.Drawing.Color.Transparent
        Me.Z_Code_F_Sandogh.Caption = ""
        Me.Z_Code_F_Sandogh.Enabled = False
        Me.Z_Code_F_Sandogh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Code_F_Sandogh.ID = "0"
        Me.Z_Code_F_Sandogh.IS_NextFocus = True
        Me.Z_Code_F_Sandogh.Kala_NoeCode = 0
        Me.Z_Code_F_Sandogh.Location = New System.Drawing.Point(375, 204)
        Me.Z_Code_F_Sandogh.Name = "Z_Code_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Code = "Code_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Name = "Name_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Table = "TM_F_Sandogh"
        Me.Z_Code_F_Sandogh.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.ZZZ___TM_SH
        Me.Z_Code_F_Sandogh.NoeCode = 0
        Me.Z_Code_F_Sandogh.Size = New System.Drawing.Size(362, 36)
        Me.Z_Code_F_Sandogh.SQL = Nothing
        Me.Z_Code_F_Sandogh.TabIndex = 9
        Me.Z_Code_F_Sandogh.Value = 0L
        '
        'frm_S_User
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(894, 659)
        Me.Controls.Add(Me.Z_Code_F_Sandogh)
        Me.Controls.Add(Me.CHB_Sandogh)
        Me.Controls.Add(Me.Tab_Control)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_S_User"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Tab_Control.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_User As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents txtPass1 As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CMB_Sath As RALVELIN.Tools.ComboBox
    Friend WithEvents Tab_Control As System.Windows.Forms.TabControl
    Friend WithEvents TP_Khayer1 As System.Windows.Forms.TabPage
    Friend WithEvents TP_Andikator As System.Windows.Forms.TabPage
    Friend WithEvents TP_Modir As System.Windows.Forms.TabPage
    Friend WithEvents TP_SMS As System.Windows.Forms.TabPage
    Friend WithEvents TP_User As System.Windows.Forms.TabPage
    Friend WithEvents Code_G_Vahed As RALVELIN.Tools.Z_Groh
    Friend WithEvents Z_Pic1 As RALVELIN.Tools.Z_Pic
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Internal_User As RALVELIN.Tools.Textbox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Mobile_User As RALVELIN.Tools.Textbox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Email_User As RALVELIN.Tools.Textbox
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents txtPass2 As RALVELIN.Tools.Textbox
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents CHB_Pass As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Sandogh As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Code_F_Sandogh As CRM.Z_SH
End Class
