<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Meeting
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Z_Time1 = New RALVELIN.Tools.Z_Time()
        Me.Z_Time2 = New RALVELIN.Tools.Z_Time()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Code_Contacts = New CRM.Z_SH()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Date_C_Meeting = New CRM.Z_Date()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_1 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Fori_C_Meeting = New RALVELIN.Tools.ComboBox()
        Me.Code_User_Meeting = New CRM.Z_SH()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ADD_C_Meeting = New RALVELIN.Tools.Textbox()
        Me.Code_SL_Meeting = New CRM.Z_Select()
        Me.CHB_Camp = New RALVELIN.Tools.Checkbox()
        Me.Code_Campaign = New CRM.Z_SH()
        Me.Noe_Makan = New RALVELIN.Tools.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Matn_C_Meeting = New RALVELIN.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعات" & _
        "ي ذخيره مي شوند")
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
        Me.GroupBox1.Location = New System.Drawing.Point(13, 417)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(849, 68)
        Me.GroupBox1.TabIndex = 1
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
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Z_Time1)
        Me.GroupBox3.Controls.Add(Me.Z_Time2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.cmdProfile)
        Me.GroupBox3.Controls.Add(Me.Code_Contacts)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Date_C_Meeting)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(849, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(539, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 29)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "ساعت:"
        '
        'Z_Time1
        '
        Me.Z_Time1.BackColor = System.Drawing.Color.White
        Me.Z_Time1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Time1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Time1.IS_NextFocus = True
        Me.Z_Time1.Location = New System.Drawing.Point(480, 29)
        Me.Z_Time1.Name = "Z_Time1"
        Me.Z_Time1.Size = New System.Drawing.Size(56, 35)
        Me.Z_Time1.TabIndex = 1
        '
        'Z_Time2
        '
        Me.Z_Time2.BackColor = System.Drawing.Color.White
        Me.Z_Time2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Time2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Time2.IS_NextFocus = True
        Me.Z_Time2.Location = New System.Drawing.Point(390, 29)
        Me.Z_Time2.Name = "Z_Time2"
        Me.Z_Time2.Size = New System.Drawing.Size(56, 35)
        Me.Z_Time2.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(445, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 29)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "الی:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Code_Contacts
        '
        Me.Code_Contacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Code_Contacts.BackColor = System.Drawing.Color.Transparent
        Me.Code_Contacts.Caption = "مخاطب:"
        Me.Code_Contacts.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_Contacts.ID = "0"
        Me.Code_Contacts.IS_NextFocus = True
        Me.Code_Contacts.Kala_NoeCode = 0
        Me.Code_Contacts.Location = New System.Drawing.Point(48, 28)
        Me.Code_Contacts.Name = "Code_Contacts"
        Me.Code_Contacts.Name_Code = "Code_Contacts"
        Me.Code_Contacts.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Code_Contacts.Name_Table = "C_Contacts"
        Me.Code_Contacts.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contact
        Me.Code_Contacts.NoeCode = 0
        Me.Code_Contacts.Size = New System.Drawing.Size(332, 36)
        Me.Code_Contacts.SQL = Nothing
        Me.Code_Contacts.TabIndex = 3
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
        'Date_C_Meeting
        '
        Me.Date_C_Meeting.BackColor = System.Drawing.SystemColors.Window
        Me.Date_C_Meeting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_C_Meeting.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_C_Meeting.IS_NextFocus = True
        Me.Date_C_Meeting.Location = New System.Drawing.Point(614, 28)
        Me.Date_C_Meeting.Name = "Date_C_Meeting"
        Me.Date_C_Meeting.Size = New System.Drawing.Size(177, 36)
        Me.Date_C_Meeting.TabIndex = 0
        Me.Date_C_Meeting.Value = "1387/01/01"
        Me.Date_C_Meeting.Z_IS_No_Roz = False
        Me.Date_C_Meeting.z_IS_No_Sale = True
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
        Me.TabControl1.Size = New System.Drawing.Size(849, 335)
        Me.TabControl1.TabIndex = 0
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.Label4)
        Me.TP_1.Controls.Add(Me.Fori_C_Meeting)
        Me.TP_1.Controls.Add(Me.Code_User_Meeting)
        Me.TP_1.Controls.Add(Me.Label1)
        Me.TP_1.Controls.Add(Me.ADD_C_Meeting)
        Me.TP_1.Controls.Add(Me.Code_SL_Meeting)
        Me.TP_1.Controls.Add(Me.CHB_Camp)
        Me.TP_1.Controls.Add(Me.Code_Campaign)
        Me.TP_1.Controls.Add(Me.Noe_Makan)
        Me.TP_1.Controls.Add(Me.Label9)
        Me.TP_1.Controls.Add(Me.Matn_C_Meeting)
        Me.TP_1.Controls.Add(Me.Label10)
        Me.TP_1.Location = New System.Drawing.Point(4, 38)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(841, 293)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "امتیاز"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(196, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 29)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "فوريت:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fori_C_Meeting
        '
        Me.Fori_C_Meeting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fori_C_Meeting.FormattingEnabled = True
        Me.Fori_C_Meeting.IS_NextFocus = True
        Me.Fori_C_Meeting.Items.AddRange(New Object() {"عادي", "مهم", "فوري", "بسيار فوري"})
        Me.Fori_C_Meeting.Location = New System.Drawing.Point(7, 59)
        Me.Fori_C_Meeting.Name = "Fori_C_Meeting"
        Me.Fori_C_Meeting.Size = New System.Drawing.Size(183, 37)
        Me.Fori_C_Meeting.TabIndex = 2
        Me.Fori_C_Meeting.Value = -1
        '
        'Code_User_Meeting
        '
        Me.Code_User_Meeting.BackColor = System.Drawing.Color.Transparent
        Me.Code_User_Meeting.Caption = "كاربر مربوطه:"
        Me.Code_User_Meeting.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_User_Meeting.ID = "0"
        Me.Code_User_Meeting.IS_NextFocus = True
        Me.Code_User_Meeting.Kala_NoeCode = 0
        Me.Code_User_Meeting.Location = New System.Drawing.Point(275, 15)
        Me.Code_User_Meeting.Name = "Code_User_Meeting"
        Me.Code_User_Meeting.Name_Code = "Code_User"
        Me.Code_User_Meeting.Name_Name = "Name_User"
        Me.Code_User_Meeting.Name_Table = "S_User_Setting"
        Me.Code_User_Meeting.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.User_Setting
        Me.Code_User_Meeting.NoeCode = 0
        Me.Code_User_Meeting.Size = New System.Drawing.Size(556, 36)
        Me.Code_User_Meeting.SQL = Nothing
        Me.Code_User_Meeting.TabIndex = 0
        Me.Code_User_Meeting.Value = CType(0, Long)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(484, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 29)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "آدرس:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ADD_C_Meeting
        '
        Me.ADD_C_Meeting.BackColor = System.Drawing.Color.White
        Me.ADD_C_Meeting.IS_NextFocus = True
        Me.ADD_C_Meeting.IS_No_Clear = False
        Me.ADD_C_Meeting.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.ADD_C_Meeting.IS_Validate = False
        Me.ADD_C_Meeting.Location = New System.Drawing.Point(7, 106)
        Me.ADD_C_Meeting.MaxLength = 200
        Me.ADD_C_Meeting.Name = "ADD_C_Meeting"
        Me.ADD_C_Meeting.Size = New System.Drawing.Size(472, 36)
        Me.ADD_C_Meeting.TabIndex = 4
        Me.ADD_C_Meeting.Value = ""
        '
        'Code_SL_Meeting
        '
        Me.Code_SL_Meeting.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Meeting.Caption = "نوع قرار:"
        Me.Code_SL_Meeting.Caption_Visible = True
        Me.Code_SL_Meeting.Code = CType(0, Long)
        Me.Code_SL_Meeting.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Meeting.ID = CType(183, Long)
        Me.Code_SL_Meeting.IS_Check = False
        Me.Code_SL_Meeting.IS_NextFocus = True
        Me.Code_SL_Meeting.Location = New System.Drawing.Point(275, 60)
        Me.Code_SL_Meeting.Name = "Code_SL_Meeting"
        Me.Code_SL_Meeting.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.C_Meeting
        Me.Code_SL_Meeting.Size = New System.Drawing.Size(509, 36)
        Me.Code_SL_Meeting.SQL_Filter = Nothing
        Me.Code_SL_Meeting.TabIndex = 1
        Me.Code_SL_Meeting.Value = CType(183, Long)
        '
        'CHB_Camp
        '
        Me.CHB_Camp.AutoSize = True
        Me.CHB_Camp.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Camp.IS_NextFocus = True
        Me.CHB_Camp.Location = New System.Drawing.Point(725, 247)
        Me.CHB_Camp.Name = "CHB_Camp"
        Me.CHB_Camp.Size = New System.Drawing.Size(73, 33)
        Me.CHB_Camp.TabIndex = 6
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
        Me.Code_Campaign.Location = New System.Drawing.Point(275, 244)
        Me.Code_Campaign.Name = "Code_Campaign"
        Me.Code_Campaign.Name_Code = "Code_Campaign"
        Me.Code_Campaign.Name_Name = "Name_Campaign"
        Me.Code_Campaign.Name_Table = "C_Campaign"
        Me.Code_Campaign.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Campaign
        Me.Code_Campaign.NoeCode = 0
        Me.Code_Campaign.Size = New System.Drawing.Size(442, 36)
        Me.Code_Campaign.SQL = Nothing
        Me.Code_Campaign.TabIndex = 7
        Me.Code_Campaign.Value = CType(0, Long)
        '
        'Noe_Makan
        '
        Me.Noe_Makan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Noe_Makan.FormattingEnabled = True
        Me.Noe_Makan.IS_NextFocus = True
        Me.Noe_Makan.Items.AddRange(New Object() {"1 - در محل شرکت ما", "2 - در محل مخاطب", "3 - در مکان دیگر"})
        Me.Noe_Makan.Location = New System.Drawing.Point(546, 106)
        Me.Noe_Makan.Name = "Noe_Makan"
        Me.Noe_Makan.Size = New System.Drawing.Size(171, 37)
        Me.Noe_Makan.TabIndex = 3
        Me.Noe_Makan.Value = -1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(725, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(46, 29)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "مکان:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Matn_C_Meeting
        '
        Me.Matn_C_Meeting.BackColor = System.Drawing.Color.White
        Me.Matn_C_Meeting.IS_NextFocus = True
        Me.Matn_C_Meeting.IS_No_Clear = False
        Me.Matn_C_Meeting.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Matn_C_Meeting.IS_Validate = False
        Me.Matn_C_Meeting.Location = New System.Drawing.Point(7, 152)
        Me.Matn_C_Meeting.MaxLength = 200
        Me.Matn_C_Meeting.Multiline = True
        Me.Matn_C_Meeting.Name = "Matn_C_Meeting"
        Me.Matn_C_Meeting.Size = New System.Drawing.Size(710, 81)
        Me.Matn_C_Meeting.TabIndex = 5
        Me.Matn_C_Meeting.Value = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(725, 156)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 29)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "موضوع قرار:"
        '
        'TP_4
        '
        Me.TP_4.Controls.Add(Me.Z_Costume1)
        Me.TP_4.Location = New System.Drawing.Point(4, 38)
        Me.TP_4.Name = "TP_4"
        Me.TP_4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_4.Size = New System.Drawing.Size(841, 293)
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
        Me.Z_Costume1.Name_Table = "C_Meeting"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(835, 287)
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
        'frm_C_Meeting
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(875, 493)
        Me.Controls.Add(Me.Z_Star1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_C_Meeting"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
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
    Friend WithEvents Date_C_Meeting As CRM.Z_Date
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Code_Contacts As CRM.Z_SH
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdProfile As Button
    Friend WithEvents Z_Star1 As RALVELIN.Tools.Z_Star
    Friend WithEvents Matn_C_Meeting As RALVELIN.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Noe_Makan As RALVELIN.Tools.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CHB_Camp As RALVELIN.Tools.Checkbox
    Friend WithEvents Code_Campaign As CRM.Z_SH
    Friend WithEvents Code_SL_Meeting As CRM.Z_Select
    Friend WithEvents ADD_C_Meeting As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Z_Time1 As RALVELIN.Tools.Z_Time
    Friend WithEvents Z_Time2 As RALVELIN.Tools.Z_Time
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Code_User_Meeting As CRM.Z_SH
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Fori_C_Meeting As RALVELIN.Tools.ComboBox
End Class
