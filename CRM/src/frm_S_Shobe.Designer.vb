<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S_Shobe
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
        Me.Code_Shobe = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Matn_Shobe = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_Shobe = New RALVELIN.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Name_Rais = New RALVELIN.Tools.Textbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Noe_Shobe = New RALVELIN.Tools.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_1 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Fax_Shobe = New RALVELIN.Tools.Textbox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Mobile_Shobe = New RALVELIN.Tools.Textbox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tel2_Shobe = New RALVELIN.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Tel1_Shobe = New RALVELIN.Tools.Textbox()
        Me.Z_ADD1 = New CRM.Z_ADD()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Code_SL_City = New CRM.Z_Select()
        Me.TP_3 = New System.Windows.Forms.TabPage()
        Me.Z_Costume1 = New CRM.Z_Costume()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Code_Ehgtasadi = New RALVELIN.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Code_Meli = New RALVELIN.Tools.Textbox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Code_Posti = New RALVELIN.Tools.Textbox()
        Me.Z_Pic1 = New RALVELIN.Tools.Z_Pic()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي " &
        "شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Code_Shobe
        '
        Me.Code_Shobe.BackColor = System.Drawing.Color.White
        Me.Code_Shobe.IS_NextFocus = True
        Me.Code_Shobe.IS_No_Clear = False
        Me.Code_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Int_Number
        Me.Code_Shobe.IS_Validate = True
        Me.Code_Shobe.Location = New System.Drawing.Point(688, 28)
        Me.Code_Shobe.MaxLength = 8
        Me.Code_Shobe.Name = "Code_Shobe"
        Me.Code_Shobe.Size = New System.Drawing.Size(80, 36)
        Me.Code_Shobe.TabIndex = 0
        Me.Code_Shobe.Text = "0"
        Me.Code_Shobe.Value = 0L
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 545)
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
        'Matn_Shobe
        '
        Me.Matn_Shobe.BackColor = System.Drawing.Color.White
        Me.Matn_Shobe.IS_NextFocus = True
        Me.Matn_Shobe.IS_No_Clear = False
        Me.Matn_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.None_Number
        Me.Matn_Shobe.IS_Validate = False
        Me.Matn_Shobe.Location = New System.Drawing.Point(7, 24)
        Me.Matn_Shobe.MaxLength = 200
        Me.Matn_Shobe.Name = "Matn_Shobe"
        Me.Matn_Shobe.Size = New System.Drawing.Size(775, 36)
        Me.Matn_Shobe.TabIndex = 10
        Me.Matn_Shobe.Value = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(774, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد شعبه:"
        '
        'Name_Shobe
        '
        Me.Name_Shobe.BackColor = System.Drawing.Color.White
        Me.Name_Shobe.IS_NextFocus = True
        Me.Name_Shobe.IS_No_Clear = False
        Me.Name_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.None_Number
        Me.Name_Shobe.IS_Validate = True
        Me.Name_Shobe.Location = New System.Drawing.Point(241, 28)
        Me.Name_Shobe.MaxLength = 50
        Me.Name_Shobe.Name = "Name_Shobe"
        Me.Name_Shobe.Size = New System.Drawing.Size(366, 36)
        Me.Name_Shobe.TabIndex = 1
        Me.Name_Shobe.Value = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(198, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نوع:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(737, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "نام مدیر شعبه:"
        '
        'Name_Rais
        '
        Me.Name_Rais.BackColor = System.Drawing.Color.White
        Me.Name_Rais.IS_NextFocus = True
        Me.Name_Rais.IS_No_Clear = False
        Me.Name_Rais.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.None_Number
        Me.Name_Rais.IS_Validate = True
        Me.Name_Rais.Location = New System.Drawing.Point(421, 20)
        Me.Name_Rais.MaxLength = 50
        Me.Name_Rais.Name = "Name_Rais"
        Me.Name_Rais.Size = New System.Drawing.Size(310, 36)
        Me.Name_Rais.TabIndex = 0
        Me.Name_Rais.Value = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Noe_Shobe)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Name_Shobe)
        Me.GroupBox3.Controls.Add(Me.Code_Shobe)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(868, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Noe_Shobe
        '
        Me.Noe_Shobe.FormattingEnabled = True
        Me.Noe_Shobe.IS_NextFocus = True
        Me.Noe_Shobe.Items.AddRange(New Object() {"دفتر مرکزی", "شعبه مجازی", "شعبه مستقل", "دفتر وابسته", "دفتر مشترک"})
        Me.Noe_Shobe.Location = New System.Drawing.Point(6, 28)
        Me.Noe_Shobe.Name = "Noe_Shobe"
        Me.Noe_Shobe.Size = New System.Drawing.Size(185, 37)
        Me.Noe_Shobe.TabIndex = 2
        Me.Noe_Shobe.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(612, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نام شعبه:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Matn_Shobe)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 480)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(868, 68)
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
        Me.TabControl1.Size = New System.Drawing.Size(868, 391)
        Me.TabControl1.TabIndex = 1
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.Z_Pic1)
        Me.TP_1.Controls.Add(Me.Label7)
        Me.TP_1.Controls.Add(Me.Code_Ehgtasadi)
        Me.TP_1.Controls.Add(Me.Label8)
        Me.TP_1.Controls.Add(Me.Code_Meli)
        Me.TP_1.Controls.Add(Me.Label14)
        Me.TP_1.Controls.Add(Me.Code_Posti)
        Me.TP_1.Controls.Add(Me.Label12)
        Me.TP_1.Controls.Add(Me.Fax_Shobe)
        Me.TP_1.Controls.Add(Me.Label13)
        Me.TP_1.Controls.Add(Me.Mobile_Shobe)
        Me.TP_1.Controls.Add(Me.Label9)
        Me.TP_1.Controls.Add(Me.Tel2_Shobe)
        Me.TP_1.Controls.Add(Me.Label11)
        Me.TP_1.Controls.Add(Me.Tel1_Shobe)
        Me.TP_1.Controls.Add(Me.Z_ADD1)
        Me.TP_1.Controls.Add(Me.Label6)
        Me.TP_1.Controls.Add(Me.Label3)
        Me.TP_1.Controls.Add(Me.Name_Rais)
        Me.TP_1.Controls.Add(Me.Code_SL_City)
        Me.TP_1.Location = New System.Drawing.Point(4, 38)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(860, 349)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "عمومی"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(477, 193)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 29)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = "فکس:"
        '
        'Fax_Shobe
        '
        Me.Fax_Shobe.BackColor = System.Drawing.Color.White
        Me.Fax_Shobe.IS_NextFocus = True
        Me.Fax_Shobe.IS_No_Clear = False
        Me.Fax_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.LTR
        Me.Fax_Shobe.IS_Validate = False
        Me.Fax_Shobe.Location = New System.Drawing.Point(308, 189)
        Me.Fax_Shobe.MaxLength = 50
        Me.Fax_Shobe.Name = "Fax_Shobe"
        Me.Fax_Shobe.Size = New System.Drawing.Size(163, 36)
        Me.Fax_Shobe.TabIndex = 5
        Me.Fax_Shobe.Value = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(756, 193)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 29)
        Me.Label13.TabIndex = 107
        Me.Label13.Text = "همراه:"
        '
        'Mobile_Shobe
        '
        Me.Mobile_Shobe.BackColor = System.Drawing.Color.White
        Me.Mobile_Shobe.IS_NextFocus = True
        Me.Mobile_Shobe.IS_No_Clear = False
        Me.Mobile_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.LTR
        Me.Mobile_Shobe.IS_Validate = True
        Me.Mobile_Shobe.Location = New System.Drawing.Point(574, 189)
        Me.Mobile_Shobe.MaxLength = 50
        Me.Mobile_Shobe.Name = "Mobile_Shobe"
        Me.Mobile_Shobe.Size = New System.Drawing.Size(174, 36)
        Me.Mobile_Shobe.TabIndex = 4
        Me.Mobile_Shobe.Value = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(477, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 29)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "تلفن:"
        '
        'Tel2_Shobe
        '
        Me.Tel2_Shobe.BackColor = System.Drawing.Color.White
        Me.Tel2_Shobe.IS_NextFocus = True
        Me.Tel2_Shobe.IS_No_Clear = False
        Me.Tel2_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.LTR
        Me.Tel2_Shobe.IS_Validate = False
        Me.Tel2_Shobe.Location = New System.Drawing.Point(308, 137)
        Me.Tel2_Shobe.MaxLength = 50
        Me.Tel2_Shobe.Name = "Tel2_Shobe"
        Me.Tel2_Shobe.Size = New System.Drawing.Size(163, 36)
        Me.Tel2_Shobe.TabIndex = 4
        Me.Tel2_Shobe.Value = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(756, 141)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 29)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "تلفن:"
        '
        'Tel1_Shobe
        '
        Me.Tel1_Shobe.BackColor = System.Drawing.Color.White
        Me.Tel1_Shobe.IS_NextFocus = True
        Me.Tel1_Shobe.IS_No_Clear = False
        Me.Tel1_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.LTR
        Me.Tel1_Shobe.IS_Validate = False
        Me.Tel1_Shobe.Location = New System.Drawing.Point(574, 137)
        Me.Tel1_Shobe.MaxLength = 50
        Me.Tel1_Shobe.Name = "Tel1_Shobe"
        Me.Tel1_Shobe.Size = New System.Drawing.Size(174, 36)
        Me.Tel1_Shobe.TabIndex = 3
        Me.Tel1_Shobe.Value = ""
        '
        'Z_ADD1
        '
        Me.Z_ADD1.ADD_Desc = ""
        Me.Z_ADD1.ADD_Pelak = 0.0R
        Me.Z_ADD1.ADD_Vahed = CType(0, Long)
        Me.Z_ADD1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_ADD1.ID = 0.0R
        Me.Z_ADD1.Location = New System.Drawing.Point(20, 75)
        Me.Z_ADD1.Name = "Z_ADD1"
        Me.Z_ADD1.Noe_List = 0
        Me.Z_ADD1.Noe_Map = CRM.Z_MVC.MVC_Classes.Table_Type.Contacts
        Me.Z_ADD1.Size = New System.Drawing.Size(758, 36)
        Me.Z_ADD1.TabIndex = 2
        Me.Z_ADD1.Value = 0.0R
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(785, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 29)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "آدرس:"
        '
        'Code_SL_City
        '
        Me.Code_SL_City.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_City.Caption = "شهر:"
        Me.Code_SL_City.Caption_Visible = True
        Me.Code_SL_City.Code = CType(0, Long)
        Me.Code_SL_City.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_City.ID = CType(100, Long)
        Me.Code_SL_City.IS_Check = False
        Me.Code_SL_City.IS_NextFocus = True
        Me.Code_SL_City.Location = New System.Drawing.Point(20, 20)
        Me.Code_SL_City.Name = "Code_SL_City"
        Me.Code_SL_City.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Che_Modi_Sharh
        Me.Code_SL_City.Size = New System.Drawing.Size(386, 36)
        Me.Code_SL_City.SQL_Filter = Nothing
        Me.Code_SL_City.TabIndex = 1
        Me.Code_SL_City.Value = CType(100, Long)
        '
        'TP_3
        '
        Me.TP_3.Controls.Add(Me.Z_Costume1)
        Me.TP_3.Location = New System.Drawing.Point(4, 38)
        Me.TP_3.Name = "TP_3"
        Me.TP_3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_3.Size = New System.Drawing.Size(860, 314)
        Me.TP_3.TabIndex = 2
        Me.TP_3.Text = "اطلاعات اختصاصی"
        Me.TP_3.UseVisualStyleBackColor = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(69, 9)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "C_Contacts"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(723, 297)
        Me.Z_Costume1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(756, 307)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 29)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "کد اقتصادی:"
        '
        'Code_Ehgtasadi
        '
        Me.Code_Ehgtasadi.BackColor = System.Drawing.Color.White
        Me.Code_Ehgtasadi.IS_NextFocus = True
        Me.Code_Ehgtasadi.IS_No_Clear = False
        Me.Code_Ehgtasadi.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.LTR
        Me.Code_Ehgtasadi.IS_Validate = True
        Me.Code_Ehgtasadi.Location = New System.Drawing.Point(573, 303)
        Me.Code_Ehgtasadi.MaxLength = 50
        Me.Code_Ehgtasadi.Name = "Code_Ehgtasadi"
        Me.Code_Ehgtasadi.Size = New System.Drawing.Size(174, 36)
        Me.Code_Ehgtasadi.TabIndex = 8
        Me.Code_Ehgtasadi.Value = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(477, 255)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 29)
        Me.Label8.TabIndex = 114
        Me.Label8.Text = "کد ملی/ثبت:"
        '
        'Code_Meli
        '
        Me.Code_Meli.BackColor = System.Drawing.Color.White
        Me.Code_Meli.IS_NextFocus = True
        Me.Code_Meli.IS_No_Clear = False
        Me.Code_Meli.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.LTR
        Me.Code_Meli.IS_Validate = False
        Me.Code_Meli.Location = New System.Drawing.Point(307, 251)
        Me.Code_Meli.MaxLength = 50
        Me.Code_Meli.Name = "Code_Meli"
        Me.Code_Meli.Size = New System.Drawing.Size(163, 36)
        Me.Code_Meli.TabIndex = 7
        Me.Code_Meli.Value = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(756, 255)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 29)
        Me.Label14.TabIndex = 113
        Me.Label14.Text = "کد پستی:"
        '
        'Code_Posti
        '
        Me.Code_Posti.BackColor = System.Drawing.Color.White
        Me.Code_Posti.IS_NextFocus = True
        Me.Code_Posti.IS_No_Clear = False
        Me.Code_Posti.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.LTR
        Me.Code_Posti.IS_Validate = False
        Me.Code_Posti.Location = New System.Drawing.Point(573, 251)
        Me.Code_Posti.MaxLength = 50
        Me.Code_Posti.Name = "Code_Posti"
        Me.Code_Posti.Size = New System.Drawing.Size(174, 36)
        Me.Code_Posti.TabIndex = 6
        Me.Code_Posti.Value = ""
        '
        'Z_Pic1
        '
        Me.Z_Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Pic1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.Z_Pic1.Image = Nothing
        Me.Z_Pic1.Location = New System.Drawing.Point(20, 125)
        Me.Z_Pic1.Margin = New System.Windows.Forms.Padding(24, 36, 24, 36)
        Me.Z_Pic1.Name = "Z_Pic1"
        Me.Z_Pic1.Scan_Visible = False
        Me.Z_Pic1.Size = New System.Drawing.Size(258, 208)
        Me.Z_Pic1.TabIndex = 116
        '
        'frm_S_Shobe
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(894, 621)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_S_Shobe"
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

    Friend WithEvents ToltHelp As ToolTip
    Friend WithEvents Code_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CmdExit As Button
    Friend WithEvents CmdSave As Button
    Friend WithEvents Label10 As Label
    Friend WithEvents Matn_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As Label
    Friend WithEvents Name_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Name_Rais As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Noe_Shobe As RALVELIN.Tools.ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TP_1 As TabPage
    Friend WithEvents Code_SL_City As Z_Select
    Friend WithEvents TP_3 As TabPage
    Friend WithEvents Z_Costume1 As Z_Costume
    Friend WithEvents Z_User_Combo1 As Z_User_Combo
    Friend WithEvents Label12 As Label
    Friend WithEvents Fax_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents Label13 As Label
    Friend WithEvents Mobile_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As Label
    Friend WithEvents Tel2_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents Label11 As Label
    Friend WithEvents Tel1_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents Z_ADD1 As Z_ADD
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Code_Ehgtasadi As RALVELIN.Tools.Textbox
    Friend WithEvents Label8 As Label
    Friend WithEvents Code_Meli As RALVELIN.Tools.Textbox
    Friend WithEvents Label14 As Label
    Friend WithEvents Code_Posti As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Pic1 As RALVELIN.Tools.Z_Pic
End Class
