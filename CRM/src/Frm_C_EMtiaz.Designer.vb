<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Emtiaz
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
        Me.cmdProfile = New Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Code_Contacts = New CRM.Z_SH()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SN_C_Emtiaz = New RALVELIN.Tools.Textbox()
        Me.Date_C_Emtiaz = New CRM.Z_Date()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_1 = New System.Windows.Forms.TabPage()
        Me.Code_SL_Bon = New CRM.Z_Select()
        Me.CHB_Camp = New RALVELIN.Tools.Checkbox()
        Me.Code_Campaign = New CRM.Z_SH()
        Me.Noe_C_Emtiaz = New RALVELIN.Tools.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Matn_C_Emtiaz = New RALVELIN.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Price_C_Emtiaz = New RALVELIN.Tools.Z_Price()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Emtiaz_Masraf = New RALVELIN.Tools.Textbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Price_Jame = New RALVELIN.Tools.Z_Price()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Price_Etebar = New RALVELIN.Tools.Z_Price()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Textbox2 = New RALVELIN.Tools.Textbox()
        Me.Emtiaz_Mande = New RALVELIN.Tools.Textbox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Price_Mande = New RALVELIN.Tools.Z_Price()
        Me.TP_4 = New System.Windows.Forms.TabPage()
        Me.Z_Costume1 = New CRM.Z_Costume()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem()
        Me.Z_Star1 = New RALVELIN.Tools.Z_Star()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TP_4.SuspendLayout()
        Me.CMS.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(742, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاع" & _
        "ات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 365)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(849, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(181, 24)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(450, 37)
        Me.Z_User_Combo1.TabIndex = 9
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmdProfile)
        Me.GroupBox3.Controls.Add(Me.Code_Contacts)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.SN_C_Emtiaz)
        Me.GroupBox3.Controls.Add(Me.Date_C_Emtiaz)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(849, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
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
        Me.Code_Contacts.Noe_Form = CType(100, CRM.Z_MVC.MVC_Classes.Table_Type)
        Me.Code_Contacts.NoeCode = 0
        Me.Code_Contacts.Size = New System.Drawing.Size(332, 36)
        Me.Code_Contacts.SQL = Nothing
        Me.Code_Contacts.TabIndex = 1
        Me.Code_Contacts.Value = CType(0, Long)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(793, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 29)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "تاریخ:"
        '
        'SN_C_Emtiaz
        '
        Me.SN_C_Emtiaz.BackColor = System.Drawing.Color.White
        Me.SN_C_Emtiaz.IS_NextFocus = True
        Me.SN_C_Emtiaz.IS_No_Clear = False
        Me.SN_C_Emtiaz.IS_Number = CType(1, RALVELIN.Tools.Textbox.Noe_Text)
        Me.SN_C_Emtiaz.IS_Validate = True
        Me.SN_C_Emtiaz.Location = New System.Drawing.Point(381, 28)
        Me.SN_C_Emtiaz.MaxLength = 8
        Me.SN_C_Emtiaz.Name = "SN_C_Emtiaz"
        Me.SN_C_Emtiaz.Size = New System.Drawing.Size(122, 36)
        Me.SN_C_Emtiaz.TabIndex = 0
        Me.SN_C_Emtiaz.Text = "0"
        Me.SN_C_Emtiaz.Value = CType(0, Long)
        '
        'Date_C_Emtiaz
        '
        Me.Date_C_Emtiaz.BackColor = System.Drawing.SystemColors.Window
        Me.Date_C_Emtiaz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_C_Emtiaz.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_C_Emtiaz.IS_NextFocus = True
        Me.Date_C_Emtiaz.Location = New System.Drawing.Point(614, 28)
        Me.Date_C_Emtiaz.Name = "Date_C_Emtiaz"
        Me.Date_C_Emtiaz.Size = New System.Drawing.Size(177, 36)
        Me.Date_C_Emtiaz.TabIndex = 2
        Me.Date_C_Emtiaz.Value = "1387/01/01"
        Me.Date_C_Emtiaz.Z_IS_No_Roz = False
        Me.Date_C_Emtiaz.z_IS_No_Sale = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(505, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره سریال:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_1)
        Me.TabControl1.Controls.Add(Me.TP_4)
        Me.TabControl1.Location = New System.Drawing.Point(13, 86)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(849, 283)
        Me.TabControl1.TabIndex = 1
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.Code_SL_Bon)
        Me.TP_1.Controls.Add(Me.CHB_Camp)
        Me.TP_1.Controls.Add(Me.Code_Campaign)
        Me.TP_1.Controls.Add(Me.Noe_C_Emtiaz)
        Me.TP_1.Controls.Add(Me.Label9)
        Me.TP_1.Controls.Add(Me.Matn_C_Emtiaz)
        Me.TP_1.Controls.Add(Me.Label10)
        Me.TP_1.Controls.Add(Me.Price_C_Emtiaz)
        Me.TP_1.Controls.Add(Me.Label7)
        Me.TP_1.Controls.Add(Me.GroupBox4)
        Me.TP_1.Location = New System.Drawing.Point(4, 38)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(841, 241)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "امتیاز"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'Code_SL_Bon
        '
        Me.Code_SL_Bon.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Bon.Caption = "نوع بن:"
        Me.Code_SL_Bon.Caption_Visible = True
        Me.Code_SL_Bon.Code = CType(0, Long)
        Me.Code_SL_Bon.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Bon.ID = CType(107, Long)
        Me.Code_SL_Bon.IS_Check = False
        Me.Code_SL_Bon.IS_NextFocus = True
        Me.Code_SL_Bon.Location = New System.Drawing.Point(275, 63)
        Me.Code_SL_Bon.Name = "Code_SL_Bon"
        Me.Code_SL_Bon.Noe_Form = CType(107, CRM.Z_MVC.MVC_Classes.Noe_Child)
        Me.Code_SL_Bon.Size = New System.Drawing.Size(529, 36)
        Me.Code_SL_Bon.SQL_Filter = Nothing
        Me.Code_SL_Bon.TabIndex = 2
        Me.Code_SL_Bon.Value = CType(107, Long)
        '
        'CHB_Camp
        '
        Me.CHB_Camp.AutoSize = True
        Me.CHB_Camp.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Camp.IS_NextFocus = True
        Me.CHB_Camp.Location = New System.Drawing.Point(748, 111)
        Me.CHB_Camp.Name = "CHB_Camp"
        Me.CHB_Camp.Size = New System.Drawing.Size(73, 33)
        Me.CHB_Camp.TabIndex = 47
        Me.CHB_Camp.Text = "کمپین:"
        Me.CHB_Camp.UseVisualStyleBackColor = False
        '
        'Code_Campaign
        '
        Me.Code_Campaign.BackColor = System.Drawing.Color.Transparent
        Me.Code_Campaign.Caption = ""
        Me.Code_Campaign.Enabled = False
        Me.Code_Campaign.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_Campaign.ID = "0"
        Me.Code_Campaign.IS_NextFocus = True
        Me.Code_Campaign.Kala_NoeCode = 0
        Me.Code_Campaign.Location = New System.Drawing.Point(275, 109)
        Me.Code_Campaign.Name = "Code_Campaign"
        Me.Code_Campaign.Name_Code = "Code_Campaign"
        Me.Code_Campaign.Name_Name = "Name_Campaign"
        Me.Code_Campaign.Name_Table = "C_Campaign"
        Me.Code_Campaign.Noe_Form = CType(101, CRM.Z_MVC.MVC_Classes.Table_Type)
        Me.Code_Campaign.NoeCode = 0
        Me.Code_Campaign.Size = New System.Drawing.Size(472, 36)
        Me.Code_Campaign.SQL = Nothing
        Me.Code_Campaign.TabIndex = 3
        Me.Code_Campaign.Value = CType(0, Long)
        '
        'Noe_C_Emtiaz
        '
        Me.Noe_C_Emtiaz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Noe_C_Emtiaz.FormattingEnabled = True
        Me.Noe_C_Emtiaz.IS_NextFocus = True
        Me.Noe_C_Emtiaz.Items.AddRange(New Object() {"1 - از مجموع امتیاز کم شود", "2 - ار مجموع کم نشود"})
        Me.Noe_C_Emtiaz.Location = New System.Drawing.Point(536, 19)
        Me.Noe_C_Emtiaz.Name = "Noe_C_Emtiaz"
        Me.Noe_C_Emtiaz.Size = New System.Drawing.Size(211, 37)
        Me.Noe_C_Emtiaz.TabIndex = 0
        Me.Noe_C_Emtiaz.Value = -1
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(753, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(64, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "محاسبه:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Matn_C_Emtiaz
        '
        Me.Matn_C_Emtiaz.BackColor = System.Drawing.Color.White
        Me.Matn_C_Emtiaz.IS_NextFocus = True
        Me.Matn_C_Emtiaz.IS_No_Clear = False
        Me.Matn_C_Emtiaz.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.Matn_C_Emtiaz.IS_Validate = False
        Me.Matn_C_Emtiaz.Location = New System.Drawing.Point(275, 152)
        Me.Matn_C_Emtiaz.MaxLength = 200
        Me.Matn_C_Emtiaz.Multiline = True
        Me.Matn_C_Emtiaz.Name = "Matn_C_Emtiaz"
        Me.Matn_C_Emtiaz.Size = New System.Drawing.Size(472, 81)
        Me.Matn_C_Emtiaz.TabIndex = 4
        Me.Matn_C_Emtiaz.Value = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(753, 155)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 29)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "توضيحات:"
        '
        'Price_C_Emtiaz
        '
        Me.Price_C_Emtiaz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_C_Emtiaz.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_C_Emtiaz.IS_Focus_Format = True
        Me.Price_C_Emtiaz.IS_NextFocus = True
        Me.Price_C_Emtiaz.Location = New System.Drawing.Point(275, 20)
        Me.Price_C_Emtiaz.Name = "Price_C_Emtiaz"
        Me.Price_C_Emtiaz.Size = New System.Drawing.Size(135, 35)
        Me.Price_C_Emtiaz.TabIndex = 1
        Me.Price_C_Emtiaz.text = "0"
        Me.Price_C_Emtiaz.Value = 0.0R
        Me.Price_C_Emtiaz.z_Price = 0.0R
        Me.Price_C_Emtiaz.z_RedOnly = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(416, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(62, 29)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "مبلغ بن:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Emtiaz_Masraf)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Price_Jame)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Price_Etebar)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Textbox2)
        Me.GroupBox4.Controls.Add(Me.Emtiaz_Mande)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Price_Mande)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(263, 229)
        Me.GroupBox4.TabIndex = 42
        Me.GroupBox4.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(153, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 29)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "امتیاز مصرفی:"
        '
        'Emtiaz_Masraf
        '
        Me.Emtiaz_Masraf.BackColor = System.Drawing.Color.White
        Me.Emtiaz_Masraf.IS_NextFocus = True
        Me.Emtiaz_Masraf.IS_No_Clear = False
        Me.Emtiaz_Masraf.IS_Number = CType(5, RALVELIN.Tools.Textbox.Noe_Text)
        Me.Emtiaz_Masraf.IS_Validate = False
        Me.Emtiaz_Masraf.Location = New System.Drawing.Point(15, 146)
        Me.Emtiaz_Masraf.MaxLength = 50
        Me.Emtiaz_Masraf.Name = "Emtiaz_Masraf"
        Me.Emtiaz_Masraf.Size = New System.Drawing.Size(135, 36)
        Me.Emtiaz_Masraf.TabIndex = 43
        Me.Emtiaz_Masraf.Value = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(153, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(78, 29)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "جمع خرید:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Price_Jame
        '
        Me.Price_Jame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Jame.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Jame.ForeColor = System.Drawing.Color.Red
        Me.Price_Jame.IS_Focus_Format = True
        Me.Price_Jame.IS_NextFocus = True
        Me.Price_Jame.Location = New System.Drawing.Point(15, 66)
        Me.Price_Jame.Name = "Price_Jame"
        Me.Price_Jame.Size = New System.Drawing.Size(135, 35)
        Me.Price_Jame.TabIndex = 42
        Me.Price_Jame.text = "0"
        Me.Price_Jame.Value = 0.0R
        Me.Price_Jame.z_Price = 0.0R
        Me.Price_Jame.z_RedOnly = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(153, 29)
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
        Me.Price_Etebar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Etebar.ForeColor = System.Drawing.Color.Blue
        Me.Price_Etebar.IS_Focus_Format = True
        Me.Price_Etebar.IS_NextFocus = True
        Me.Price_Etebar.Location = New System.Drawing.Point(15, 26)
        Me.Price_Etebar.Name = "Price_Etebar"
        Me.Price_Etebar.Size = New System.Drawing.Size(135, 35)
        Me.Price_Etebar.TabIndex = 40
        Me.Price_Etebar.text = "0"
        Me.Price_Etebar.Value = 0.0R
        Me.Price_Etebar.z_Price = 0.0R
        Me.Price_Etebar.z_RedOnly = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(153, 191)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 29)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "مانده امتیاز:"
        '
        'Textbox2
        '
        Me.Textbox2.BackColor = System.Drawing.Color.White
        Me.Textbox2.IS_NextFocus = True
        Me.Textbox2.IS_No_Clear = False
        Me.Textbox2.IS_Number = CType(5, RALVELIN.Tools.Textbox.Noe_Text)
        Me.Textbox2.IS_Validate = False
        Me.Textbox2.Location = New System.Drawing.Point(15, 152)
        Me.Textbox2.MaxLength = 50
        Me.Textbox2.Name = "Textbox2"
        Me.Textbox2.Size = New System.Drawing.Size(135, 36)
        Me.Textbox2.TabIndex = 37
        Me.Textbox2.Value = ""
        '
        'Emtiaz_Mande
        '
        Me.Emtiaz_Mande.BackColor = System.Drawing.Color.White
        Me.Emtiaz_Mande.IS_NextFocus = True
        Me.Emtiaz_Mande.IS_No_Clear = False
        Me.Emtiaz_Mande.IS_Number = CType(5, RALVELIN.Tools.Textbox.Noe_Text)
        Me.Emtiaz_Mande.IS_Validate = False
        Me.Emtiaz_Mande.Location = New System.Drawing.Point(15, 187)
        Me.Emtiaz_Mande.MaxLength = 50
        Me.Emtiaz_Mande.Name = "Emtiaz_Mande"
        Me.Emtiaz_Mande.Size = New System.Drawing.Size(135, 36)
        Me.Emtiaz_Mande.TabIndex = 37
        Me.Emtiaz_Mande.Value = ""
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(153, 109)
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
        Me.Price_Mande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mande.ForeColor = System.Drawing.Color.Red
        Me.Price_Mande.IS_Focus_Format = True
        Me.Price_Mande.IS_NextFocus = True
        Me.Price_Mande.Location = New System.Drawing.Point(15, 106)
        Me.Price_Mande.Name = "Price_Mande"
        Me.Price_Mande.Size = New System.Drawing.Size(135, 35)
        Me.Price_Mande.TabIndex = 34
        Me.Price_Mande.text = "0"
        Me.Price_Mande.Value = 0.0R
        Me.Price_Mande.z_Price = 0.0R
        Me.Price_Mande.z_RedOnly = True
        '
        'TP_4
        '
        Me.TP_4.Controls.Add(Me.Z_Costume1)
        Me.TP_4.Location = New System.Drawing.Point(4, 38)
        Me.TP_4.Name = "TP_4"
        Me.TP_4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_4.Size = New System.Drawing.Size(841, 241)
        Me.TP_4.TabIndex = 2
        Me.TP_4.Text = "اطلاعات اختصاصی"
        Me.TP_4.UseVisualStyleBackColor = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(3, 3)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "C_Emtiaz"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(835, 235)
        Me.Z_Costume1.TabIndex = 0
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
        'Z_Star1
        '
        Me.Z_Star1.Location = New System.Drawing.Point(17, 82)
        Me.Z_Star1.Name = "Z_Star1"
        Me.Z_Star1.Size = New System.Drawing.Size(255, 36)
        Me.Z_Star1.Stars = 0
        Me.Z_Star1.TabIndex = 32
        '
        'frm_C_Emtiaz
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(875, 441)
        Me.Controls.Add(Me.Z_Star1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_C_Emtiaz"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TP_4.ResumeLayout(False)
        Me.CMS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents TP_4 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Costume1 As CRM.Z_Costume
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Date_C_Emtiaz As CRM.Z_Date
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Code_Contacts As CRM.Z_SH
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Price_C_Emtiaz As RALVELIN.Tools.Z_Price
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdProfile As Button
    Friend WithEvents Z_Star1 As RALVELIN.Tools.Z_Star
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents Price_Mande As RALVELIN.Tools.Z_Price
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents Emtiaz_Mande As RALVELIN.Tools.Textbox
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents Price_Etebar As RALVELIN.Tools.Z_Price
    Friend WithEvents GroupBox4 As Windows.Forms.GroupBox
    Friend WithEvents SN_C_Emtiaz As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents Price_Jame As RALVELIN.Tools.Z_Price
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Emtiaz_Masraf As RALVELIN.Tools.Textbox
    Friend WithEvents Textbox2 As RALVELIN.Tools.Textbox
    Friend WithEvents Matn_C_Emtiaz As RALVELIN.Tools.Textbox
    Friend WithEvents Label10 As Windows.Forms.Label
    Friend WithEvents Noe_C_Emtiaz As RALVELIN.Tools.ComboBox
    Friend WithEvents Label9 As Windows.Forms.Label
    Friend WithEvents CHB_Camp As RALVELIN.Tools.Checkbox
    Friend WithEvents Code_Campaign As CRM.Z_SH
    Friend WithEvents Code_SL_Bon As CRM.Z_Select
End Class
