<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_F_Naghd_Daryaft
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
        Me.Code_F_Naghd = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Matn_F_Naghd = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SN_F_Naghd = New RALVELIN.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Tavasot = New RALVELIN.Tools.Textbox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_2 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmb_Naghd = New RALVELIN.Tools.ComboBox()
        Me.Z_Price_F_Naghd = New RALVELIN.Tools.Z_Price()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GRP_Variz = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Code_Peygiri = New RALVELIN.Tools.Textbox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Code_Erja = New RALVELIN.Tools.Textbox()
        Me.GRP_Naghd = New System.Windows.Forms.GroupBox()
        Me.CHB_Khadamat = New RALVELIN.Tools.Checkbox()
        Me.GRP_Check = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CH_Shobe = New RALVELIN.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CH_Code = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CH_Hesab = New RALVELIN.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CHB_Faktor = New RALVELIN.Tools.Checkbox()
        Me.TP_4 = New System.Windows.Forms.TabPage()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Price_Mande = New RALVELIN.Tools.Z_Price()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Mande_Emtiaz = New RALVELIN.Tools.Textbox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Price_Etebar = New RALVELIN.Tools.Z_Price()
        Me.Z_Star1 = New RALVELIN.Tools.Z_Star()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Z_Date_Variz = New Z_Date()
        Me.Z_Code_Hesab = New Z_SH()
        Me.Z_Code_F_Sandogh_Naghd = New Z_SH()
        Me.Z_Code_K_Khadamat = New Z_SH()
        Me.Date_CH_Sarrsid = New Z_Date()
        Me.Z_Code_F_Sandogh = New Z_SH()
        Me.Z_CH_Code_Bank = New Z_SH()
        Me.Z_Code_F_Faktor = New Z_SH()
        Me.Z_Costume1 = New Z_Costume()
        Me.cmdProfile = New Button()
        Me.Code_Contacts = New Z_SH()
        Me.Date_F_Naghd = New Z_Date()
        Me.Z_Dore1 = New Z_Dore()
        Me.Z_User_Combo1 = New Z_User_Combo()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_2.SuspendLayout()
        Me.GRP_Variz.SuspendLayout()
        Me.GRP_Naghd.SuspendLayout()
        Me.GRP_Check.SuspendLayout()
        Me.TP_4.SuspendLayout()
        Me.CMS.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(893, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر" & _
        " روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Code_F_Naghd
        '
        Me.Code_F_Naghd.BackColor = System.Drawing.Color.White
        Me.Code_F_Naghd.IS_NextFocus = True
        Me.Code_F_Naghd.IS_No_Clear = False
        Me.Code_F_Naghd.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Int
        Me.Code_F_Naghd.IS_Validate = True
        Me.Code_F_Naghd.Location = New System.Drawing.Point(802, 28)
        Me.Code_F_Naghd.MaxLength = 8
        Me.Code_F_Naghd.Name = "Code_F_Naghd"
        Me.Code_F_Naghd.Size = New System.Drawing.Size(95, 36)
        Me.Code_F_Naghd.TabIndex = 0
        Me.Code_F_Naghd.Text = "0"
        Me.Code_F_Naghd.Value = 0L
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_Dore1)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 463)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(935, 434)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 29)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "توضيحات:"
        '
        'Matn_F_Naghd
        '
        Me.Matn_F_Naghd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Matn_F_Naghd.BackColor = System.Drawing.Color.White
        Me.Matn_F_Naghd.IS_NextFocus = True
        Me.Matn_F_Naghd.IS_No_Clear = False
        Me.Matn_F_Naghd.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Txt
        Me.Matn_F_Naghd.IS_Validate = False
        Me.Matn_F_Naghd.Location = New System.Drawing.Point(12, 430)
        Me.Matn_F_Naghd.MaxLength = 200
        Me.Matn_F_Naghd.Name = "Matn_F_Naghd"
        Me.Matn_F_Naghd.Size = New System.Drawing.Size(917, 36)
        Me.Matn_F_Naghd.TabIndex = 2
        Me.Matn_F_Naghd.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(899, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره رسید:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmdProfile)
        Me.GroupBox3.Controls.Add(Me.Code_Contacts)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.SN_F_Naghd)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Code_F_Naghd)
        Me.GroupBox3.Controls.Add(Me.Date_F_Naghd)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1000, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(484, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 29)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "سریال:"
        '
        'SN_F_Naghd
        '
        Me.SN_F_Naghd.BackColor = System.Drawing.Color.White
        Me.SN_F_Naghd.IS_NextFocus = True
        Me.SN_F_Naghd.IS_No_Clear = False
        Me.SN_F_Naghd.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Eng_Int
        Me.SN_F_Naghd.IS_Validate = False
        Me.SN_F_Naghd.Location = New System.Drawing.Point(386, 28)
        Me.SN_F_Naghd.MaxLength = 50
        Me.SN_F_Naghd.Name = "SN_F_Naghd"
        Me.SN_F_Naghd.Size = New System.Drawing.Size(95, 36)
        Me.SN_F_Naghd.TabIndex = 2
        Me.SN_F_Naghd.Value = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(710, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 29)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "تاریخ رسید:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(474, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 29)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "توسط:"
        '
        'Tavasot
        '
        Me.Tavasot.BackColor = System.Drawing.Color.White
        Me.Tavasot.IS_NextFocus = True
        Me.Tavasot.IS_No_Clear = False
        Me.Tavasot.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Txt
        Me.Tavasot.IS_Validate = False
        Me.Tavasot.Location = New System.Drawing.Point(255, 18)
        Me.Tavasot.MaxLength = 50
        Me.Tavasot.Name = "Tavasot"
        Me.Tavasot.Size = New System.Drawing.Size(217, 36)
        Me.Tavasot.TabIndex = 1
        Me.Tavasot.Value = ""
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_2)
        Me.TabControl1.Controls.Add(Me.TP_4)
        Me.TabControl1.Location = New System.Drawing.Point(270, 86)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(743, 338)
        Me.TabControl1.TabIndex = 1
        '
        'TP_2
        '
        Me.TP_2.Controls.Add(Me.Label11)
        Me.TP_2.Controls.Add(Me.cmb_Naghd)
        Me.TP_2.Controls.Add(Me.Label5)
        Me.TP_2.Controls.Add(Me.Tavasot)
        Me.TP_2.Controls.Add(Me.Z_Price_F_Naghd)
        Me.TP_2.Controls.Add(Me.Label8)
        Me.TP_2.Controls.Add(Me.GRP_Variz)
        Me.TP_2.Controls.Add(Me.GRP_Naghd)
        Me.TP_2.Controls.Add(Me.CHB_Khadamat)
        Me.TP_2.Controls.Add(Me.Z_Code_K_Khadamat)
        Me.TP_2.Controls.Add(Me.GRP_Check)
        Me.TP_2.Controls.Add(Me.GroupBox2)
        Me.TP_2.Controls.Add(Me.CHB_Faktor)
        Me.TP_2.Controls.Add(Me.Z_Code_F_Faktor)
        Me.TP_2.Location = New System.Drawing.Point(4, 38)
        Me.TP_2.Name = "TP_2"
        Me.TP_2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_2.Size = New System.Drawing.Size(735, 296)
        Me.TP_2.TabIndex = 3
        Me.TP_2.Text = "سایر هزینه ها"
        Me.TP_2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(196, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 29)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "نوع:"
        '
        'cmb_Naghd
        '
        Me.cmb_Naghd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb_Naghd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Naghd.FormattingEnabled = True
        Me.cmb_Naghd.IS_NextFocus = False
        Me.cmb_Naghd.Items.AddRange(New Object() {"دریافت نقد", "دریافت چک", "کارتخوان", "واریز به بانک", "کارت به کارت"})
        Me.cmb_Naghd.Location = New System.Drawing.Point(21, 18)
        Me.cmb_Naghd.Name = "cmb_Naghd"
        Me.cmb_Naghd.Size = New System.Drawing.Size(173, 37)
        Me.cmb_Naghd.TabIndex = 2
        Me.cmb_Naghd.Value = -1
        '
        'Z_Price_F_Naghd
        '
        Me.Z_Price_F_Naghd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_F_Naghd.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_F_Naghd.ForeColor = System.Drawing.Color.Blue
        Me.Z_Price_F_Naghd.IS_Focus_Format = True
        Me.Z_Price_F_Naghd.IS_NextFocus = True
        Me.Z_Price_F_Naghd.Location = New System.Drawing.Point(541, 19)
        Me.Z_Price_F_Naghd.Name = "Z_Price_F_Naghd"
        Me.Z_Price_F_Naghd.Size = New System.Drawing.Size(135, 35)
        Me.Z_Price_F_Naghd.TabIndex = 0
        Me.Z_Price_F_Naghd.text = "0"
        Me.Z_Price_F_Naghd.Value = 0R
        Me.Z_Price_F_Naghd.z_Price = 0R
        Me.Z_Price_F_Naghd.z_RedOnly = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(679, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(42, 29)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "مبلغ:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GRP_Variz
        '
        Me.GRP_Variz.Controls.Add(Me.Label12)
        Me.GRP_Variz.Controls.Add(Me.Z_Date_Variz)
        Me.GRP_Variz.Controls.Add(Me.Label15)
        Me.GRP_Variz.Controls.Add(Me.Code_Peygiri)
        Me.GRP_Variz.Controls.Add(Me.Label18)
        Me.GRP_Variz.Controls.Add(Me.Code_Erja)
        Me.GRP_Variz.Controls.Add(Me.Z_Code_Hesab)
        Me.GRP_Variz.Location = New System.Drawing.Point(13, 165)
        Me.GRP_Variz.Name = "GRP_Variz"
        Me.GRP_Variz.Size = New System.Drawing.Size(713, 125)
        Me.GRP_Variz.TabIndex = 4
        Me.GRP_Variz.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(232, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 29)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "تاریخ واریز:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(611, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 29)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "شماره پیگیری:"
        '
        'Code_Peygiri
        '
        Me.Code_Peygiri.BackColor = System.Drawing.Color.White
        Me.Code_Peygiri.IS_NextFocus = True
        Me.Code_Peygiri.IS_No_Clear = False
        Me.Code_Peygiri.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Eng_Int
        Me.Code_Peygiri.IS_Validate = False
        Me.Code_Peygiri.Location = New System.Drawing.Point(335, 80)
        Me.Code_Peygiri.MaxLength = 15
        Me.Code_Peygiri.Name = "Code_Peygiri"
        Me.Code_Peygiri.Size = New System.Drawing.Size(248, 36)
        Me.Code_Peygiri.TabIndex = 2
        Me.Code_Peygiri.Value = ""
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(232, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 29)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "شماره ارجاع:"
        '
        'Code_Erja
        '
        Me.Code_Erja.BackColor = System.Drawing.Color.White
        Me.Code_Erja.IS_NextFocus = True
        Me.Code_Erja.IS_No_Clear = False
        Me.Code_Erja.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Eng_Int
        Me.Code_Erja.IS_Validate = False
        Me.Code_Erja.Location = New System.Drawing.Point(9, 80)
        Me.Code_Erja.MaxLength = 15
        Me.Code_Erja.Name = "Code_Erja"
        Me.Code_Erja.Size = New System.Drawing.Size(218, 36)
        Me.Code_Erja.TabIndex = 3
        Me.Code_Erja.Value = ""
        '
        'GRP_Naghd
        '
        Me.GRP_Naghd.Controls.Add(Me.Z_Code_F_Sandogh_Naghd)
        Me.GRP_Naghd.Location = New System.Drawing.Point(16, 208)
        Me.GRP_Naghd.Name = "GRP_Naghd"
        Me.GRP_Naghd.Size = New System.Drawing.Size(713, 73)
        Me.GRP_Naghd.TabIndex = 5
        Me.GRP_Naghd.TabStop = False
        '
        'CHB_Khadamat
        '
        Me.CHB_Khadamat.AutoSize = True
        Me.CHB_Khadamat.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Khadamat.IS_NextFocus = True
        Me.CHB_Khadamat.Location = New System.Drawing.Point(604, 254)
        Me.CHB_Khadamat.Name = "CHB_Khadamat"
        Me.CHB_Khadamat.Size = New System.Drawing.Size(124, 33)
        Me.CHB_Khadamat.TabIndex = 41
        Me.CHB_Khadamat.Text = "فاکتور خدمات:"
        Me.CHB_Khadamat.UseVisualStyleBackColor = False
        '
        'GRP_Check
        '
        Me.GRP_Check.Controls.Add(Me.Label9)
        Me.GRP_Check.Controls.Add(Me.Date_CH_Sarrsid)
        Me.GRP_Check.Controls.Add(Me.Label7)
        Me.GRP_Check.Controls.Add(Me.CH_Shobe)
        Me.GRP_Check.Controls.Add(Me.Z_Code_F_Sandogh)
        Me.GRP_Check.Controls.Add(Me.Label6)
        Me.GRP_Check.Controls.Add(Me.CH_Code)
        Me.GRP_Check.Controls.Add(Me.Label4)
        Me.GRP_Check.Controls.Add(Me.CH_Hesab)
        Me.GRP_Check.Controls.Add(Me.Z_CH_Code_Bank)
        Me.GRP_Check.Location = New System.Drawing.Point(13, 51)
        Me.GRP_Check.Name = "GRP_Check"
        Me.GRP_Check.Size = New System.Drawing.Size(713, 151)
        Me.GRP_Check.TabIndex = 3
        Me.GRP_Check.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(229, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 29)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "تاریخ سررسید:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(625, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 29)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "شعبه:"
        '
        'CH_Shobe
        '
        Me.CH_Shobe.BackColor = System.Drawing.Color.White
        Me.CH_Shobe.IS_NextFocus = True
        Me.CH_Shobe.IS_No_Clear = False
        Me.CH_Shobe.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Txt
        Me.CH_Shobe.IS_Validate = False
        Me.CH_Shobe.Location = New System.Drawing.Point(335, 66)
        Me.CH_Shobe.MaxLength = 50
        Me.CH_Shobe.Name = "CH_Shobe"
        Me.CH_Shobe.Size = New System.Drawing.Size(244, 36)
        Me.CH_Shobe.TabIndex = 2
        Me.CH_Shobe.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(625, 114)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 29)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "شماره چک:"
        '
        'CH_Code
        '
        Me.CH_Code.BackColor = System.Drawing.Color.White
        Me.CH_Code.IS_NextFocus = True
        Me.CH_Code.IS_No_Clear = False
        Me.CH_Code.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Eng_Int
        Me.CH_Code.IS_Validate = False
        Me.CH_Code.Location = New System.Drawing.Point(335, 110)
        Me.CH_Code.MaxLength = 15
        Me.CH_Code.Name = "CH_Code"
        Me.CH_Code.Size = New System.Drawing.Size(244, 36)
        Me.CH_Code.TabIndex = 4
        Me.CH_Code.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(230, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 29)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "شماره حساب:"
        '
        'CH_Hesab
        '
        Me.CH_Hesab.BackColor = System.Drawing.Color.White
        Me.CH_Hesab.IS_NextFocus = True
        Me.CH_Hesab.IS_No_Clear = False
        Me.CH_Hesab.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Eng_Int
        Me.CH_Hesab.IS_Validate = False
        Me.CH_Hesab.Location = New System.Drawing.Point(8, 66)
        Me.CH_Hesab.MaxLength = 15
        Me.CH_Hesab.Name = "CH_Hesab"
        Me.CH_Hesab.Size = New System.Drawing.Size(218, 36)
        Me.CH_Hesab.TabIndex = 3
        Me.CH_Hesab.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(10, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(11, 16)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'CHB_Faktor
        '
        Me.CHB_Faktor.AutoSize = True
        Me.CHB_Faktor.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Faktor.IS_NextFocus = True
        Me.CHB_Faktor.Location = New System.Drawing.Point(609, 210)
        Me.CHB_Faktor.Name = "CHB_Faktor"
        Me.CHB_Faktor.Size = New System.Drawing.Size(118, 33)
        Me.CHB_Faktor.TabIndex = 5
        Me.CHB_Faktor.Text = "فاکتور فروش:"
        Me.CHB_Faktor.UseVisualStyleBackColor = False
        '
        'TP_4
        '
        Me.TP_4.Controls.Add(Me.Z_Costume1)
        Me.TP_4.Location = New System.Drawing.Point(4, 38)
        Me.TP_4.Name = "TP_4"
        Me.TP_4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_4.Size = New System.Drawing.Size(735, 296)
        Me.TP_4.TabIndex = 2
        Me.TP_4.Text = "اطلاعات اختصاصی"
        Me.TP_4.UseVisualStyleBackColor = True
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.TMI_Delet})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(126, 70)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.Size = New System.Drawing.Size(125, 22)
        Me.TMI_New.Text = "ثبت جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.Size = New System.Drawing.Size(125, 22)
        Me.TMI_Edit.Text = "اصلاح ثبت"
        '
        'TMI_Delet
        '
        Me.TMI_Delet.Name = "TMI_Delet"
        Me.TMI_Delet.Size = New System.Drawing.Size(125, 22)
        Me.TMI_Delet.Text = "حذف ثبت"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(149, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(97, 29)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "مانده حساب:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Price_Mande
        '
        Me.Price_Mande.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mande.Enabled = False
        Me.Price_Mande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mande.ForeColor = System.Drawing.Color.Red
        Me.Price_Mande.IS_Focus_Format = True
        Me.Price_Mande.IS_NextFocus = True
        Me.Price_Mande.Location = New System.Drawing.Point(11, 22)
        Me.Price_Mande.Name = "Price_Mande"
        Me.Price_Mande.Size = New System.Drawing.Size(135, 35)
        Me.Price_Mande.TabIndex = 34
        Me.Price_Mande.text = "0"
        Me.Price_Mande.Value = 0R
        Me.Price_Mande.z_Price = 0R
        Me.Price_Mande.z_RedOnly = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(149, 76)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 29)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "مانده امتیاز:"
        '
        'Mande_Emtiaz
        '
        Me.Mande_Emtiaz.BackColor = System.Drawing.Color.White
        Me.Mande_Emtiaz.Enabled = False
        Me.Mande_Emtiaz.IS_NextFocus = True
        Me.Mande_Emtiaz.IS_No_Clear = False
        Me.Mande_Emtiaz.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Eng_Int
        Me.Mande_Emtiaz.IS_Validate = False
        Me.Mande_Emtiaz.Location = New System.Drawing.Point(11, 72)
        Me.Mande_Emtiaz.MaxLength = 50
        Me.Mande_Emtiaz.Name = "Mande_Emtiaz"
        Me.Mande_Emtiaz.Size = New System.Drawing.Size(135, 36)
        Me.Mande_Emtiaz.TabIndex = 37
        Me.Mande_Emtiaz.Value = ""
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(149, 128)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(98, 29)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "اعتبار مشتری:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Price_Etebar
        '
        Me.Price_Etebar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Etebar.Enabled = False
        Me.Price_Etebar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Etebar.ForeColor = System.Drawing.Color.Blue
        Me.Price_Etebar.IS_Focus_Format = True
        Me.Price_Etebar.IS_NextFocus = True
        Me.Price_Etebar.Location = New System.Drawing.Point(11, 125)
        Me.Price_Etebar.Name = "Price_Etebar"
        Me.Price_Etebar.Size = New System.Drawing.Size(135, 35)
        Me.Price_Etebar.TabIndex = 40
        Me.Price_Etebar.text = "0"
        Me.Price_Etebar.Value = 0R
        Me.Price_Etebar.z_Price = 0R
        Me.Price_Etebar.z_RedOnly = True
        '
        'Z_Star1
        '
        Me.Z_Star1.Location = New System.Drawing.Point(17, 82)
        Me.Z_Star1.Name = "Z_Star1"
        Me.Z_Star1.Size = New System.Drawing.Size(247, 36)
        Me.Z_Star1.Stars = 0
        Me.Z_Star1.TabIndex = 32
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Price_Etebar)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Mande_Emtiaz)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Price_Mande)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 124)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(253, 255)
        Me.GroupBox4.TabIndex = 41
        Me.GroupBox4.TabStop = False
        '
        'Z_Date_Variz
        '
        Me.Z_Date_Variz.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Variz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Variz.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Variz.IS_NextFocus = True
        Me.Z_Date_Variz.Location = New System.Drawing.Point(9, 26)
        Me.Z_Date_Variz.Name = "Z_Date_Variz"
        Me.Z_Date_Variz.Size = New System.Drawing.Size(218, 36)
        Me.Z_Date_Variz.TabIndex = 1
        Me.Z_Date_Variz.Value = "1387/01/01"
        Me.Z_Date_Variz.Z_IS_No_Roz = False
        Me.Z_Date_Variz.z_IS_No_Sale = True
        '
        'Z_Code_Hesab
        '
        Me.Z_Code_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.Z_Code_Hesab.Caption = "حساب:"
        Me.Z_Code_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Code_Hesab.ID = "0"
        Me.Z_Code_Hesab.IS_NextFocus = True
        Me.Z_Code_Hesab.Kala_NoeCode = 0
        Me.Z_Code_Hesab.Location = New System.Drawing.Point(335, 28)
        Me.Z_Code_Hesab.Name = "Z_Code_Hesab"
        Me.Z_Code_Hesab.Name_Code = "Code_F_Hesab"
        Me.Z_Code_Hesab.Name_Name = "SN_F_Hesab"
        Me.Z_Code_Hesab.Name_Table = "TM_F_Hesab"
        Me.Z_Code_Hesab.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.F_Hesab
        Me.Z_Code_Hesab.NoeCode = 0
        Me.Z_Code_Hesab.Size = New System.Drawing.Size(372, 36)
        Me.Z_Code_Hesab.SQL = Nothing
        Me.Z_Code_Hesab.TabIndex = 0
        Me.Z_Code_Hesab.Value = 0L
        '
        'Z_Code_F_Sandogh_Naghd
        '
        Me.Z_Code_F_Sandogh_Naghd.BackColor = System.Drawing.Color.Transparent
        Me.Z_Code_F_Sandogh_Naghd.Caption = "صندوق:"
        Me.Z_Code_F_Sandogh_Naghd.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Code_F_Sandogh_Naghd.ID = "0"
        Me.Z_Code_F_Sandogh_Naghd.IS_NextFocus = True
        Me.Z_Code_F_Sandogh_Naghd.Kala_NoeCode = 0
        Me.Z_Code_F_Sandogh_Naghd.Location = New System.Drawing.Point(335, 25)
        Me.Z_Code_F_Sandogh_Naghd.Name = "Z_Code_F_Sandogh_Naghd"
        Me.Z_Code_F_Sandogh_Naghd.Name_Code = "Code_F_Sandogh"
        Me.Z_Code_F_Sandogh_Naghd.Name_Name = "Name_F_Sandogh"
        Me.Z_Code_F_Sandogh_Naghd.Name_Table = "TM_F_Sandogh"
        Me.Z_Code_F_Sandogh_Naghd.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.F_Sandogh
        Me.Z_Code_F_Sandogh_Naghd.NoeCode = 0
        Me.Z_Code_F_Sandogh_Naghd.Size = New System.Drawing.Size(372, 36)
        Me.Z_Code_F_Sandogh_Naghd.SQL = Nothing
        Me.Z_Code_F_Sandogh_Naghd.TabIndex = 1
        Me.Z_Code_F_Sandogh_Naghd.Value = 0L
        '
        'Z_Code_K_Khadamat
        '
        Me.Z_Code_K_Khadamat.BackColor = System.Drawing.Color.Transparent
        Me.Z_Code_K_Khadamat.Caption = ""
        Me.Z_Code_K_Khadamat.Enabled = False
        Me.Z_Code_K_Khadamat.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Code_K_Khadamat.ID = "0"
        Me.Z_Code_K_Khadamat.IS_NextFocus = True
        Me.Z_Code_K_Khadamat.Kala_NoeCode = 0
        Me.Z_Code_K_Khadamat.Location = New System.Drawing.Point(21, 252)
        Me.Z_Code_K_Khadamat.Name = "Z_Code_K_Khadamat"
        Me.Z_Code_K_Khadamat.Name_Code = "Code_K_Khadamat"
        Me.Z_Code_K_Khadamat.Name_Name = "'فاکتور شماره ' + LTrim(Code_K_Khadamat)"
        Me.Z_Code_K_Khadamat.Name_Table = "K_Khadamat"
        Me.Z_Code_K_Khadamat.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.K_Faktor_Khadamat
        Me.Z_Code_K_Khadamat.NoeCode = 0
        Me.Z_Code_K_Khadamat.Size = New System.Drawing.Size(571, 36)
        Me.Z_Code_K_Khadamat.SQL = Nothing
        Me.Z_Code_K_Khadamat.TabIndex = 42
        Me.Z_Code_K_Khadamat.Value = 0L
        '
        'Date_CH_Sarrsid
        '
        Me.Date_CH_Sarrsid.BackColor = System.Drawing.SystemColors.Window
        Me.Date_CH_Sarrsid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_CH_Sarrsid.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_CH_Sarrsid.IS_NextFocus = True
        Me.Date_CH_Sarrsid.Location = New System.Drawing.Point(8, 110)
        Me.Date_CH_Sarrsid.Name = "Date_CH_Sarrsid"
        Me.Date_CH_Sarrsid.Size = New System.Drawing.Size(218, 36)
        Me.Date_CH_Sarrsid.TabIndex = 5
        Me.Date_CH_Sarrsid.Value = "1387/01/01"
        Me.Date_CH_Sarrsid.Z_IS_No_Roz = False
        Me.Date_CH_Sarrsid.z_IS_No_Sale = True
        '
        'Z_Code_F_Sandogh
        '
        Me.Z_Code_F_Sandogh.BackColor = System.Drawing.Color.Transparent
        Me.Z_Code_F_Sandogh.Caption = "صندوق:"
        Me.Z_Code_F_Sandogh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Code_F_Sandogh.ID = "0"
        Me.Z_Code_F_Sandogh.IS_NextFocus = True
        Me.Z_Code_F_Sandogh.Kala_NoeCode = 0
        Me.Z_Code_F_Sandogh.Location = New System.Drawing.Point(335, 21)
        Me.Z_Code_F_Sandogh.Name = "Z_Code_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Code = "Code_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Name = "Name_F_Sandogh"
        Me.Z_Code_F_Sandogh.Name_Table = "TM_F_Sandogh"
        Me.Z_Code_F_Sandogh.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.F_Sandogh
        Me.Z_Code_F_Sandogh.NoeCode = 0
        Me.Z_Code_F_Sandogh.Size = New System.Drawing.Size(372, 36)
        Me.Z_Code_F_Sandogh.SQL = Nothing
        Me.Z_Code_F_Sandogh.TabIndex = 0
        Me.Z_Code_F_Sandogh.Value = 0L
        '
        'Z_CH_Code_Bank
        '
        Me.Z_CH_Code_Bank.BackColor = System.Drawing.Color.Transparent
        Me.Z_CH_Code_Bank.Caption = "بانک:"
        Me.Z_CH_Code_Bank.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_CH_Code_Bank.ID = "0"
        Me.Z_CH_Code_Bank.IS_NextFocus = True
        Me.Z_CH_Code_Bank.Kala_NoeCode = 0
        Me.Z_CH_Code_Bank.Location = New System.Drawing.Point(8, 21)
        Me.Z_CH_Code_Bank.Name = "Z_CH_Code_Bank"
        Me.Z_CH_Code_Bank.Name_Code = "Code_F_Bank"
        Me.Z_CH_Code_Bank.Name_Name = "Name_F_Bank"
        Me.Z_CH_Code_Bank.Name_Table = "TM_F_Bank"
        Me.Z_CH_Code_Bank.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.F_Bank
        Me.Z_CH_Code_Bank.NoeCode = 0
        Me.Z_CH_Code_Bank.Size = New System.Drawing.Size(321, 36)
        Me.Z_CH_Code_Bank.SQL = Nothing
        Me.Z_CH_Code_Bank.TabIndex = 1
        Me.Z_CH_Code_Bank.Value = 0L
        '
        'Z_Code_F_Faktor
        '
        Me.Z_Code_F_Faktor.BackColor = System.Drawing.Color.Transparent
        Me.Z_Code_F_Faktor.Caption = ""
        Me.Z_Code_F_Faktor.Enabled = False
        Me.Z_Code_F_Faktor.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Code_F_Faktor.ID = "0"
        Me.Z_Code_F_Faktor.IS_NextFocus = True
        Me.Z_Code_F_Faktor.Kala_NoeCode = 0
        Me.Z_Code_F_Faktor.Location = New System.Drawing.Point(21, 208)
        Me.Z_Code_F_Faktor.Name = "Z_Code_F_Faktor"
        Me.Z_Code_F_Faktor.Name_Code = "Code_F_Faktor"
        Me.Z_Code_F_Faktor.Name_Name = "'فاکتور شماره ' + LTrim(Code_F_Faktor)"
        Me.Z_Code_F_Faktor.Name_Table = "F_Faktor"
        Me.Z_Code_F_Faktor.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.F_Faktor_Foroosh
        Me.Z_Code_F_Faktor.NoeCode = 0
        Me.Z_Code_F_Faktor.Size = New System.Drawing.Size(571, 36)
        Me.Z_Code_F_Faktor.SQL = Nothing
        Me.Z_Code_F_Faktor.TabIndex = 6
        Me.Z_Code_F_Faktor.Value = 0L
        '
        'Z_Costume1
        '
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(3, 3)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "F_Naghd"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(729, 290)
        Me.Z_Costume1.TabIndex = 0
        '
        'cmdProfile
        '
        Me.cmdProfile.BackgroundImage = My.Resources.Resources.Profile
        Me.cmdProfile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProfile.Location = New System.Drawing.Point(11, 28)
        Me.cmdProfile.Name = "cmdProfile"
        Me.cmdProfile.ShortKey = Nothing
        Me.cmdProfile.Size = New System.Drawing.Size(36, 36)
        Me.cmdProfile.TabIndex = 12
        Me.ToltHelp.SetToolTip(Me.cmdProfile, "پروفایل مخاطب")
        Me.cmdProfile.UseVisualStyleBackColor = True
        '
        'Code_Contacts
        '
        Me.Code_Contacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Code_Contacts.BackColor = System.Drawing.Color.Transparent
        Me.Code_Contacts.Caption = "مشتری:"
        Me.Code_Contacts.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_Contacts.ID = "0"
        Me.Code_Contacts.IS_NextFocus = True
        Me.Code_Contacts.Kala_NoeCode = 0
        Me.Code_Contacts.Location = New System.Drawing.Point(48, 28)
        Me.Code_Contacts.Name = "Code_Contacts"
        Me.Code_Contacts.Name_Code = "Code_Contacts"
        Me.Code_Contacts.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Code_Contacts.Name_Table = "C_Contacts"
        Me.Code_Contacts.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contact
        Me.Code_Contacts.NoeCode = 0
        Me.Code_Contacts.Size = New System.Drawing.Size(332, 36)
        Me.Code_Contacts.SQL = Nothing
        Me.Code_Contacts.TabIndex = 3
        Me.Code_Contacts.Value = 0L
        '
        'Date_F_Naghd
        '
        Me.Date_F_Naghd.BackColor = System.Drawing.SystemColors.Window
        Me.Date_F_Naghd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_F_Naghd.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_F_Naghd.IS_NextFocus = True
        Me.Date_F_Naghd.Location = New System.Drawing.Point(547, 28)
        Me.Date_F_Naghd.Name = "Date_F_Naghd"
        Me.Date_F_Naghd.Size = New System.Drawing.Size(161, 36)
        Me.Date_F_Naghd.TabIndex = 1
        Me.Date_F_Naghd.Value = "1387/01/01"
        Me.Date_F_Naghd.Z_IS_No_Roz = False
        Me.Date_F_Naghd.z_IS_No_Sale = True
        '
        'Z_Dore1
        '
        Me.Z_Dore1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Dore1.Location = New System.Drawing.Point(569, 23)
        Me.Z_Dore1.Name = "Z_Dore1"
        Me.Z_Dore1.Size = New System.Drawing.Size(186, 37)
        Me.Z_Dore1.TabIndex = 25
        Me.Z_Dore1.Value = 0L
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(113, 23)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(450, 37)
        Me.Z_User_Combo1.TabIndex = 9
        '
        'frm_F_Naghd_Daryaft
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1026, 539)
        Me.Controls.Add(Me.Matn_F_Naghd)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Z_Star1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_F_Naghd_Daryaft"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_2.ResumeLayout(False)
        Me.TP_2.PerformLayout()
        Me.GRP_Variz.ResumeLayout(False)
        Me.GRP_Variz.PerformLayout()
        Me.GRP_Naghd.ResumeLayout(False)
        Me.GRP_Check.ResumeLayout(False)
        Me.GRP_Check.PerformLayout()
        Me.TP_4.ResumeLayout(False)
        Me.CMS.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Code_F_Naghd As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Matn_F_Naghd As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_4 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Costume1 As Z_Costume
    Friend WithEvents Z_User_Combo1 As Z_User_Combo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Tavasot As RALVELIN.Tools.Textbox
    Friend WithEvents Date_F_Naghd As Z_Date
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SN_F_Naghd As RALVELIN.Tools.Textbox
    Friend WithEvents Code_Contacts As Z_SH
    Friend WithEvents TP_2 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Z_Price_F_Naghd As RALVELIN.Tools.Z_Price
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdProfile As Button
    Friend WithEvents Z_Dore1 As Z_Dore
    Friend WithEvents Label14 As Label
    Friend WithEvents Price_Mande As RALVELIN.Tools.Z_Price
    Friend WithEvents Label16 As Label
    Friend WithEvents Mande_Emtiaz As RALVELIN.Tools.Textbox
    Friend WithEvents Label17 As Label
    Friend WithEvents Price_Etebar As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Star1 As RALVELIN.Tools.Z_Star
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Z_Code_F_Sandogh As Z_SH
    Friend WithEvents Z_CH_Code_Bank As Z_SH
    Friend WithEvents Z_Code_F_Faktor As Z_SH
    Friend WithEvents CHB_Faktor As RALVELIN.Tools.Checkbox
    Friend WithEvents Label4 As Label
    Friend WithEvents CH_Hesab As RALVELIN.Tools.Textbox
    Friend WithEvents Label6 As Label
    Friend WithEvents CH_Code As RALVELIN.Tools.Textbox
    Friend WithEvents Label7 As Label
    Friend WithEvents CH_Shobe As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As Label
    Friend WithEvents Date_CH_Sarrsid As Z_Date
    Friend WithEvents GRP_Check As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CHB_Khadamat As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Code_K_Khadamat As Z_SH
    Friend WithEvents cmb_Naghd As RALVELIN.Tools.ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents GRP_Naghd As GroupBox
    Friend WithEvents Z_Code_F_Sandogh_Naghd As Z_SH
    Friend WithEvents GRP_Variz As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Z_Date_Variz As Z_Date
    Friend WithEvents Label15 As Label
    Friend WithEvents Code_Peygiri As RALVELIN.Tools.Textbox
    Friend WithEvents Label18 As Label
    Friend WithEvents Code_Erja As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Code_Hesab As Z_SH
End Class
