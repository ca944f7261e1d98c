<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Campaign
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
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.Code_Campaign = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Matn_Campaign = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_Campaign = New RALVELIN.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Date_Campaign = New CRM.Z_Date()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_1 = New System.Windows.Forms.TabPage()
        Me.Hazine_Campaign = New RALVELIN.Tools.Z_Price()
        Me.Bodje_Campaign = New RALVELIN.Tools.Z_Price()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.List_Hadaf = New CRM.Z_Select_List()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Hadaf_Campaign = New RALVELIN.Tools.Textbox()
        Me.Code_User_Eghdam = New CRM.Z_SH()
        Me.Code_SL_Ejra = New CRM.Z_Select()
        Me.TP_3 = New System.Windows.Forms.TabPage()
        Me.Z_Campaign = New CRM.Z_Costume()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Darsad_Takhfif = New RALVELIN.Tools.Textbox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_1.SuspendLayout()
        Me.TP_3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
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
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(761, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخي" & _
        "ره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Code_Campaign
        '
        Me.Code_Campaign.BackColor = System.Drawing.Color.White
        Me.Code_Campaign.IS_NextFocus = True
        Me.Code_Campaign.IS_No_Clear = False
        Me.Code_Campaign.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Intger
        Me.Code_Campaign.IS_Validate = True
        Me.Code_Campaign.Location = New System.Drawing.Point(688, 28)
        Me.Code_Campaign.MaxLength = 8
        Me.Code_Campaign.Name = "Code_Campaign"
        Me.Code_Campaign.Size = New System.Drawing.Size(80, 36)
        Me.Code_Campaign.TabIndex = 0
        Me.Code_Campaign.Text = "0"
        Me.Code_Campaign.Value = CType(0, Long)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 510)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(868, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(208, 24)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(453, 37)
        Me.Z_User_Combo1.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(788, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 29)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "توضيحات:"
        '
        'Matn_Campaign
        '
        Me.Matn_Campaign.BackColor = System.Drawing.Color.White
        Me.Matn_Campaign.IS_NextFocus = True
        Me.Matn_Campaign.IS_No_Clear = False
        Me.Matn_Campaign.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.String1
        Me.Matn_Campaign.IS_Validate = False
        Me.Matn_Campaign.Location = New System.Drawing.Point(7, 24)
        Me.Matn_Campaign.MaxLength = 250
        Me.Matn_Campaign.Multiline = True
        Me.Matn_Campaign.Name = "Matn_Campaign"
        Me.Matn_Campaign.Size = New System.Drawing.Size(775, 71)
        Me.Matn_Campaign.TabIndex = 10
        Me.Matn_Campaign.Value = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(774, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد کمپین:"
        '
        'Name_Campaign
        '
        Me.Name_Campaign.BackColor = System.Drawing.Color.White
        Me.Name_Campaign.IS_NextFocus = True
        Me.Name_Campaign.IS_No_Clear = False
        Me.Name_Campaign.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.String1
        Me.Name_Campaign.IS_Validate = True
        Me.Name_Campaign.Location = New System.Drawing.Point(287, 28)
        Me.Name_Campaign.MaxLength = 50
        Me.Name_Campaign.Name = "Name_Campaign"
        Me.Name_Campaign.Size = New System.Drawing.Size(316, 36)
        Me.Name_Campaign.TabIndex = 1
        Me.Name_Campaign.Value = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(607, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام کمپین:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Name_Campaign)
        Me.GroupBox3.Controls.Add(Me.Code_Campaign)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Date_Campaign)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(868, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Date_Campaign
        '
        Me.Date_Campaign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Date_Campaign.BackColor = System.Drawing.SystemColors.Window
        Me.Date_Campaign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_Campaign.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_Campaign.IS_NextFocus = True
        Me.Date_Campaign.Location = New System.Drawing.Point(7, 29)
        Me.Date_Campaign.Name = "Date_Campaign"
        Me.Date_Campaign.Size = New System.Drawing.Size(187, 35)
        Me.Date_Campaign.TabIndex = 2
        Me.Date_Campaign.Value = "1387/01/01"
        Me.Date_Campaign.Z_IS_No_Roz = False
        Me.Date_Campaign.z_IS_No_Sale = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(197, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 29)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "تاریخ شروع:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Matn_Campaign)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 409)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(868, 104)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_1)
        Me.TabControl1.Controls.Add(Me.TP_3)
        Me.TabControl1.Location = New System.Drawing.Point(13, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 322)
        Me.TabControl1.TabIndex = 1
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.Darsad_Takhfif)
        Me.TP_1.Controls.Add(Me.Label6)
        Me.TP_1.Controls.Add(Me.Hazine_Campaign)
        Me.TP_1.Controls.Add(Me.Bodje_Campaign)
        Me.TP_1.Controls.Add(Me.Label4)
        Me.TP_1.Controls.Add(Me.Label3)
        Me.TP_1.Controls.Add(Me.List_Hadaf)
        Me.TP_1.Controls.Add(Me.Label7)
        Me.TP_1.Controls.Add(Me.Hadaf_Campaign)
        Me.TP_1.Controls.Add(Me.Code_User_Eghdam)
        Me.TP_1.Controls.Add(Me.Code_SL_Ejra)
        Me.TP_1.Location = New System.Drawing.Point(4, 38)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(860, 280)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "عمومی"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'Hazine_Campaign
        '
        Me.Hazine_Campaign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Hazine_Campaign.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Hazine_Campaign.IS_Focus_Format = True
        Me.Hazine_Campaign.IS_NextFocus = True
        Me.Hazine_Campaign.Location = New System.Drawing.Point(283, 230)
        Me.Hazine_Campaign.Name = "Hazine_Campaign"
        Me.Hazine_Campaign.Size = New System.Drawing.Size(176, 35)
        Me.Hazine_Campaign.TabIndex = 5
        Me.Hazine_Campaign.text = "0"
        Me.Hazine_Campaign.Value = 0R
        Me.Hazine_Campaign.z_Price = 0R
        Me.Hazine_Campaign.z_RedOnly = False
        '
        'Bodje_Campaign
        '
        Me.Bodje_Campaign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bodje_Campaign.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Bodje_Campaign.IS_Focus_Format = True
        Me.Bodje_Campaign.IS_NextFocus = True
        Me.Bodje_Campaign.Location = New System.Drawing.Point(553, 230)
        Me.Bodje_Campaign.Name = "Bodje_Campaign"
        Me.Bodje_Campaign.Size = New System.Drawing.Size(176, 35)
        Me.Bodje_Campaign.TabIndex = 4
        Me.Bodje_Campaign.text = "0"
        Me.Bodje_Campaign.Value = 0R
        Me.Bodje_Campaign.z_Price = 0R
        Me.Bodje_Campaign.z_RedOnly = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(465, 233)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 29)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "مبلغ هزینه:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(739, 233)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 29)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "مبلغ بودجه:"
        '
        'List_Hadaf
        '
        Me.List_Hadaf.BackColor = System.Drawing.Color.Transparent
        Me.List_Hadaf.Caption = "گروه های هدف:"
        Me.List_Hadaf.Caption_Visible = True
        Me.List_Hadaf.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.List_Hadaf.ID = ""
        Me.List_Hadaf.ID_Full = ""
        Me.List_Hadaf.Location = New System.Drawing.Point(15, 79)
        Me.List_Hadaf.Name = "List_Hadaf"
        Me.List_Hadaf.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.CRM_C_Campaign_Grop
        Me.List_Hadaf.Noe_SC = CRM.Z_MVC.MVC_Classes.Noe_Child.CRM_C_Campaign_Grop
        Me.List_Hadaf.Size = New System.Drawing.Size(830, 36)
        Me.List_Hadaf.TabIndex = 2
        Me.List_Hadaf.Value = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(739, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 29)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "هدف کمپین:"
        '
        'Hadaf_Campaign
        '
        Me.Hadaf_Campaign.BackColor = System.Drawing.Color.White
        Me.Hadaf_Campaign.IS_NextFocus = True
        Me.Hadaf_Campaign.IS_No_Clear = False
        Me.Hadaf_Campaign.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.String1
        Me.Hadaf_Campaign.IS_Validate = True
        Me.Hadaf_Campaign.Location = New System.Drawing.Point(15, 131)
        Me.Hadaf_Campaign.MaxLength = 250
        Me.Hadaf_Campaign.Multiline = True
        Me.Hadaf_Campaign.Name = "Hadaf_Campaign"
        Me.Hadaf_Campaign.Size = New System.Drawing.Size(714, 88)
        Me.Hadaf_Campaign.TabIndex = 3
        Me.Hadaf_Campaign.Value = ""
        '
        'Code_User_Eghdam
        '
        Me.Code_User_Eghdam.BackColor = System.Drawing.Color.Transparent
        Me.Code_User_Eghdam.Caption = "مسئول اقدام:"
        Me.Code_User_Eghdam.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_User_Eghdam.ID = "0"
        Me.Code_User_Eghdam.IS_NextFocus = True
        Me.Code_User_Eghdam.Kala_NoeCode = 0
        Me.Code_User_Eghdam.Location = New System.Drawing.Point(15, 23)
        Me.Code_User_Eghdam.Name = "Code_User_Eghdam"
        Me.Code_User_Eghdam.Name_Code = "Code_User"
        Me.Code_User_Eghdam.Name_Name = "Name_User"
        Me.Code_User_Eghdam.Name_Table = "S_User_Setting"
        Me.Code_User_Eghdam.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.S_User_Setting
        Me.Code_User_Eghdam.NoeCode = CRM.Z_MVC.Code_Cls.MyNoe.Number
        Me.Code_User_Eghdam.Size = New System.Drawing.Size(408, 36)
        Me.Code_User_Eghdam.SQL = Nothing
        Me.Code_User_Eghdam.TabIndex = 1
        Me.Code_User_Eghdam.Value = CType(0, Long)
        '
        'Code_SL_Ejra
        '
        Me.Code_SL_Ejra.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Ejra.Caption = "نحوه اجرا:"
        Me.Code_SL_Ejra.Caption_Visible = True
        Me.Code_SL_Ejra.Code = CType(0, Long)
        Me.Code_SL_Ejra.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Ejra.ID = CType(110, Long)
        Me.Code_SL_Ejra.IS_Check = False
        Me.Code_SL_Ejra.IS_NextFocus = True
        Me.Code_SL_Ejra.Location = New System.Drawing.Point(437, 23)
        Me.Code_SL_Ejra.Name = "Code_SL_Ejra"
        Me.Code_SL_Ejra.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.CRM_C_Campaign_SL_Ejra
        Me.Code_SL_Ejra.Size = New System.Drawing.Size(408, 36)
        Me.Code_SL_Ejra.SQL_Filter = Nothing
        Me.Code_SL_Ejra.TabIndex = 0
        Me.Code_SL_Ejra.Value = CType(110, Long)
        '
        'TP_3
        '
        Me.TP_3.Controls.Add(Me.Z_Campaign)
        Me.TP_3.Location = New System.Drawing.Point(4, 38)
        Me.TP_3.Name = "TP_3"
        Me.TP_3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_3.Size = New System.Drawing.Size(860, 280)
        Me.TP_3.TabIndex = 2
        Me.TP_3.Text = "اطلاعات اختصاصی"
        Me.TP_3.UseVisualStyleBackColor = True
        '
        'Z_Campaign
        '
        Me.Z_Campaign.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Campaign.AutoScroll = True
        Me.Z_Campaign.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Campaign.Location = New System.Drawing.Point(69, 9)
        Me.Z_Campaign.Name = "Z_Campaign"
        Me.Z_Campaign.Name_Table = "C_Campaign"
        Me.Z_Campaign.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Campaign.Size = New System.Drawing.Size(723, 262)
        Me.Z_Campaign.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(101, 233)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 29)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "درصد تخفیف:"
        '
        'Darsad_Takhfif
        '
        Me.Darsad_Takhfif.BackColor = System.Drawing.Color.White
        Me.Darsad_Takhfif.IS_NextFocus = True
        Me.Darsad_Takhfif.IS_No_Clear = False
        Me.Darsad_Takhfif.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Intger
        Me.Darsad_Takhfif.IS_Validate = True
        Me.Darsad_Takhfif.Location = New System.Drawing.Point(15, 229)
        Me.Darsad_Takhfif.MaxLength = 2
        Me.Darsad_Takhfif.Name = "Darsad_Takhfif"
        Me.Darsad_Takhfif.Size = New System.Drawing.Size(80, 36)
        Me.Darsad_Takhfif.TabIndex = 14
        Me.Darsad_Takhfif.Text = "0"
        Me.Darsad_Takhfif.Value = CType(0, Long)
        '
        'frm_C_Campaign
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(894, 586)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_C_Campaign"
        Me.Text = "تعریف مخاطبین"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.TP_3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Code_Campaign As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Matn_Campaign As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_Campaign As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Code_User_Eghdam As Z_SH
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Date_Campaign As Z_Date
    Friend WithEvents Code_SL_Ejra As Z_Select
    Friend WithEvents TP_3 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Campaign As Z_Costume
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents List_Hadaf As CRM.Z_Select_List
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Hadaf_Campaign As RALVELIN.Tools.Textbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Hazine_Campaign As RALVELIN.Tools.Z_Price
    Friend WithEvents Bodje_Campaign As RALVELIN.Tools.Z_Price
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Darsad_Takhfif As RALVELIN.Tools.Textbox
End Class
