<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Andicator_Send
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
        Me.cmd_Ronevesht = New System.Windows.Forms.Button()
        Me.cmdDaftar = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GRP_Office = New System.Windows.Forms.GroupBox()
        Me.Z_Office1 = New RALVELIN.Tools.Z_Office()
        Me.Z_Atach1 = New RALVELIN.Tools.Z_Atach()
        Me.Code_User_SC2 = New CRM.Z_SH()
        Me.Code_SL_Mozo = New CRM.Z_Select()
        Me.Code_SL_Noe_Send = New CRM.Z_Select()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Security_SC = New RALVELIN.Tools.ComboBox()
        Me.Foriat_SC = New RALVELIN.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Date_SC = New CRM.Z_Date()
        Me.Code_SC_Dabir = New RALVELIN.Tools.Textbox()
        Me.Code_C_Andicator_Send = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.KeyMatn_SC = New RALVELIN.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Peyro_SC = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Atf_SC = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Code_User_SC = New CRM.Z_SH()
        Me.Z_Contact = New CRM.Z_SH()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GRP_Office.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmd_Ronevesht
        '
        Me.cmd_Ronevesht.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmd_Ronevesht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ronevesht.Location = New System.Drawing.Point(12, 272)
        Me.cmd_Ronevesht.Name = "cmd_Ronevesht"
        Me.cmd_Ronevesht.Size = New System.Drawing.Size(108, 35)
        Me.cmd_Ronevesht.TabIndex = 9
        Me.cmd_Ronevesht.Text = "رونوشت"
        Me.ToltHelp.SetToolTip(Me.cmd_Ronevesht, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلا" & _
                "عاتي ذخيره مي شوند")
        Me.cmd_Ronevesht.UseVisualStyleBackColor = False
        '
        'cmdDaftar
        '
        Me.cmdDaftar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDaftar.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDaftar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDaftar.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdDaftar.Location = New System.Drawing.Point(555, 24)
        Me.cmdDaftar.Name = "cmdDaftar"
        Me.cmdDaftar.Size = New System.Drawing.Size(18, 36)
        Me.cmdDaftar.TabIndex = 4
        Me.cmdDaftar.Text = "+"
        Me.ToltHelp.SetToolTip(Me.cmdDaftar, "تخصیص شماره دفتری خودکار")
        Me.cmdDaftar.UseVisualStyleBackColor = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(878, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 2
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلا" & _
                "عاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GRP_Office
        '
        Me.GRP_Office.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRP_Office.Controls.Add(Me.Z_Office1)
        Me.GRP_Office.Location = New System.Drawing.Point(13, 313)
        Me.GRP_Office.Name = "GRP_Office"
        Me.GRP_Office.Size = New System.Drawing.Size(986, 295)
        Me.GRP_Office.TabIndex = 10
        Me.GRP_Office.TabStop = False
        Me.GRP_Office.Text = "متن نامه"
        '
        'Z_Office1
        '
        Me.Z_Office1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Office1.Location = New System.Drawing.Point(7, 23)
        Me.Z_Office1.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Z_Office1.Name = "Z_Office1"
        Me.Z_Office1.Size = New System.Drawing.Size(971, 262)
        Me.Z_Office1.TabIndex = 0
        '
        'Z_Atach1
        '
        Me.Z_Atach1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Atach1.Caption = "پیوستها:"
        Me.Z_Atach1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Atach1.Location = New System.Drawing.Point(125, 272)
        Me.Z_Atach1.Name = "Z_Atach1"
        Me.Z_Atach1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Atach1.Size = New System.Drawing.Size(482, 35)
        Me.Z_Atach1.TabIndex = 8
        '
        'Code_User_SC2
        '
        Me.Code_User_SC2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Code_User_SC2.BackColor = System.Drawing.Color.Transparent
        Me.Code_User_SC2.Caption = "کاربر / امضاء کننده:"
        Me.Code_User_SC2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_User_SC2.ID = "0"
        Me.Code_User_SC2.IS_NextFocus = True
        Me.Code_User_SC2.Kala_NoeCode = 0
        Me.Code_User_SC2.Location = New System.Drawing.Point(613, 148)
        Me.Code_User_SC2.Name = "Code_User_SC2"
        Me.Code_User_SC2.Name_Code = "Code_User"
        Me.Code_User_SC2.Name_Name = "Name_User"
        Me.Code_User_SC2.Name_Table = "S_User_Setting"
        Me.Code_User_SC2.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.S_User_Setting
        Me.Code_User_SC2.NoeCode = 0
        Me.Code_User_SC2.Size = New System.Drawing.Size(385, 36)
        Me.Code_User_SC2.SQL = Nothing
        Me.Code_User_SC2.TabIndex = 2
        Me.Code_User_SC2.Value = CType(0, Long)
        '
        'Code_SL_Mozo
        '
        Me.Code_SL_Mozo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Code_SL_Mozo.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Mozo.Caption = "موضوع نامه:"
        Me.Code_SL_Mozo.Caption_Visible = True
        Me.Code_SL_Mozo.Code = CType(0, Long)
        Me.Code_SL_Mozo.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_SL_Mozo.ID = CType(161, Long)
        Me.Code_SL_Mozo.IS_Check = False
        Me.Code_SL_Mozo.IS_NextFocus = True
        Me.Code_SL_Mozo.Location = New System.Drawing.Point(314, 149)
        Me.Code_SL_Mozo.Name = "Code_SL_Mozo"
        Me.Code_SL_Mozo.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Gharardad_1
        Me.Code_SL_Mozo.Size = New System.Drawing.Size(293, 36)
        Me.Code_SL_Mozo.SQL_Filter = Nothing
        Me.Code_SL_Mozo.TabIndex = 3
        Me.Code_SL_Mozo.Value = CType(161, Long)
        '
        'Code_SL_Noe_Send
        '
        Me.Code_SL_Noe_Send.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Code_SL_Noe_Send.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Noe_Send.Caption = "نحوه ارسال:"
        Me.Code_SL_Noe_Send.Caption_Visible = True
        Me.Code_SL_Noe_Send.Code = CType(0, Long)
        Me.Code_SL_Noe_Send.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_SL_Noe_Send.ID = CType(162, Long)
        Me.Code_SL_Noe_Send.IS_Check = False
        Me.Code_SL_Noe_Send.IS_NextFocus = True
        Me.Code_SL_Noe_Send.Location = New System.Drawing.Point(12, 149)
        Me.Code_SL_Noe_Send.Name = "Code_SL_Noe_Send"
        Me.Code_SL_Noe_Send.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Gharardad_2
        Me.Code_SL_Noe_Send.Size = New System.Drawing.Size(294, 36)
        Me.Code_SL_Noe_Send.SQL_Filter = Nothing
        Me.Code_SL_Noe_Send.TabIndex = 4
        Me.Code_SL_Noe_Send.Value = CType(162, Long)
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmdDaftar)
        Me.GroupBox3.Controls.Add(Me.Security_SC)
        Me.GroupBox3.Controls.Add(Me.Foriat_SC)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Date_SC)
        Me.GroupBox3.Controls.Add(Me.Code_SC_Dabir)
        Me.GroupBox3.Controls.Add(Me.Code_C_Andicator_Send)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(985, 70)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Security_SC
        '
        Me.Security_SC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Security_SC.FormattingEnabled = True
        Me.Security_SC.IS_NextFocus = True
        Me.Security_SC.Items.AddRange(New Object() {"عادي", "ويژه", "محرمانه", "فوق محرمانه"})
        Me.Security_SC.Location = New System.Drawing.Point(8, 24)
        Me.Security_SC.Name = "Security_SC"
        Me.Security_SC.Size = New System.Drawing.Size(109, 37)
        Me.Security_SC.TabIndex = 9
        Me.Security_SC.Value = -1
        '
        'Foriat_SC
        '
        Me.Foriat_SC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Foriat_SC.FormattingEnabled = True
        Me.Foriat_SC.IS_NextFocus = True
        Me.Foriat_SC.Items.AddRange(New Object() {"عادي", "مهم", "فوري", "بسيار فوري"})
        Me.Foriat_SC.Location = New System.Drawing.Point(199, 24)
        Me.Foriat_SC.Name = "Foriat_SC"
        Me.Foriat_SC.Size = New System.Drawing.Size(95, 37)
        Me.Foriat_SC.TabIndex = 7
        Me.Foriat_SC.Value = -1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(502, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "تاریخ:"
        '
        'Date_SC
        '
        Me.Date_SC.BackColor = System.Drawing.SystemColors.Window
        Me.Date_SC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_SC.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_SC.IS_NextFocus = True
        Me.Date_SC.Location = New System.Drawing.Point(353, 24)
        Me.Date_SC.Name = "Date_SC"
        Me.Date_SC.Size = New System.Drawing.Size(148, 36)
        Me.Date_SC.TabIndex = 5
        Me.Date_SC.Value = "1387/01/01"
        Me.Date_SC.Z_IS_No_Roz = False
        Me.Date_SC.z_IS_No_Sale = True
        '
        'Code_SC_Dabir
        '
        Me.Code_SC_Dabir.IS_NextFocus = True
        Me.Code_SC_Dabir.IS_No_Clear = False
        Me.Code_SC_Dabir.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Code_SC_Dabir.IS_Validate = False
        Me.Code_SC_Dabir.Location = New System.Drawing.Point(579, 24)
        Me.Code_SC_Dabir.MaxLength = 10
        Me.Code_SC_Dabir.Name = "Code_SC_Dabir"
        Me.Code_SC_Dabir.Size = New System.Drawing.Size(105, 36)
        Me.Code_SC_Dabir.TabIndex = 3
        Me.Code_SC_Dabir.Value = ""
        '
        'Code_C_Andicator_Send
        '
        Me.Code_C_Andicator_Send.BackColor = System.Drawing.Color.White
        Me.Code_C_Andicator_Send.IS_NextFocus = True
        Me.Code_C_Andicator_Send.IS_No_Clear = False
        Me.Code_C_Andicator_Send.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Zero_To_None
        Me.Code_C_Andicator_Send.IS_Validate = True
        Me.Code_C_Andicator_Send.Location = New System.Drawing.Point(805, 24)
        Me.Code_C_Andicator_Send.MaxLength = 6
        Me.Code_C_Andicator_Send.Name = "Code_C_Andicator_Send"
        Me.Code_C_Andicator_Send.Size = New System.Drawing.Size(82, 36)
        Me.Code_C_Andicator_Send.TabIndex = 1
        Me.Code_C_Andicator_Send.Text = "0"
        Me.Code_C_Andicator_Send.Value = CType(0, Long)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(893, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره نامه:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(690, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "شماره دبیرخانه:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(113, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 29)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "طبقه بندي:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(294, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 29)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "فوريت:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 601)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(985, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(221, 23)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(503, 37)
        Me.Z_User_Combo1.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(898, 275)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 29)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "کلمات کلیدی:"
        '
        'KeyMatn_SC
        '
        Me.KeyMatn_SC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KeyMatn_SC.IS_NextFocus = True
        Me.KeyMatn_SC.IS_No_Clear = False
        Me.KeyMatn_SC.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.KeyMatn_SC.IS_Validate = False
        Me.KeyMatn_SC.Location = New System.Drawing.Point(613, 272)
        Me.KeyMatn_SC.MaxLength = 150
        Me.KeyMatn_SC.Name = "KeyMatn_SC"
        Me.KeyMatn_SC.Size = New System.Drawing.Size(286, 36)
        Me.KeyMatn_SC.TabIndex = 7
        Me.KeyMatn_SC.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Peyro_SC)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Atf_SC)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Code_User_SC)
        Me.GroupBox2.Controls.Add(Me.Z_Contact)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(985, 71)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Peyro_SC
        '
        Me.Peyro_SC.IS_NextFocus = True
        Me.Peyro_SC.IS_No_Clear = False
        Me.Peyro_SC.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Peyro_SC.IS_Validate = False
        Me.Peyro_SC.Location = New System.Drawing.Point(13, 27)
        Me.Peyro_SC.MaxLength = 10
        Me.Peyro_SC.Name = "Peyro_SC"
        Me.Peyro_SC.Size = New System.Drawing.Size(52, 36)
        Me.Peyro_SC.TabIndex = 5
        Me.Peyro_SC.Value = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(71, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 29)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "پیرو نامه:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Atf_SC
        '
        Me.Atf_SC.IS_NextFocus = True
        Me.Atf_SC.IS_No_Clear = False
        Me.Atf_SC.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Atf_SC.IS_Validate = False
        Me.Atf_SC.Location = New System.Drawing.Point(148, 28)
        Me.Atf_SC.MaxLength = 10
        Me.Atf_SC.Name = "Atf_SC"
        Me.Atf_SC.Size = New System.Drawing.Size(52, 36)
        Me.Atf_SC.TabIndex = 3
        Me.Atf_SC.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(199, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "عطف به نامه:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Code_User_SC
        '
        Me.Code_User_SC.BackColor = System.Drawing.Color.Transparent
        Me.Code_User_SC.Caption = "کاربر / درخواست کننده:"
        Me.Code_User_SC.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_User_SC.ID = "0"
        Me.Code_User_SC.IS_NextFocus = True
        Me.Code_User_SC.Kala_NoeCode = 0
        Me.Code_User_SC.Location = New System.Drawing.Point(601, 26)
        Me.Code_User_SC.Name = "Code_User_SC"
        Me.Code_User_SC.Name_Code = "Code_User"
        Me.Code_User_SC.Name_Name = "Name_User"
        Me.Code_User_SC.Name_Table = "S_User_Setting"
        Me.Code_User_SC.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.S_User_Setting
        Me.Code_User_SC.NoeCode = 0
        Me.Code_User_SC.Size = New System.Drawing.Size(373, 36)
        Me.Code_User_SC.SQL = Nothing
        Me.Code_User_SC.TabIndex = 0
        Me.Code_User_SC.Value = CType(0, Long)
        '
        'Z_Contact
        '
        Me.Z_Contact.BackColor = System.Drawing.Color.Transparent
        Me.Z_Contact.Caption = "دریافت کننده:"
        Me.Z_Contact.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Contact.ID = "0"
        Me.Z_Contact.IS_NextFocus = True
        Me.Z_Contact.Kala_NoeCode = 0
        Me.Z_Contact.Location = New System.Drawing.Point(302, 27)
        Me.Z_Contact.Name = "Z_Contact"
        Me.Z_Contact.Name_Code = "Code_Contacts"
        Me.Z_Contact.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Z_Contact.Name_Table = "C_Contacts"
        Me.Z_Contact.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contacts
        Me.Z_Contact.NoeCode = 0
        Me.Z_Contact.Size = New System.Drawing.Size(305, 36)
        Me.Z_Contact.SQL = Nothing
        Me.Z_Contact.TabIndex = 1
        Me.Z_Contact.Value = CType(0, Long)
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.GroupBox5.Location = New System.Drawing.Point(13, 184)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(987, 78)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "مرتبط با:"
        '
        'frm_C_Andicator_Send
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1011, 681)
        Me.Controls.Add(Me.Code_User_SC2)
        Me.Controls.Add(Me.Code_SL_Mozo)
        Me.Controls.Add(Me.KeyMatn_SC)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Code_SL_Noe_Send)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GRP_Office)
        Me.Controls.Add(Me.cmd_Ronevesht)
        Me.Controls.Add(Me.Z_Atach1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = True
        Me.Name = "frm_C_Andicator_Send"
        Me.Text = "ثبت نامه های صادره"
        Me.GRP_Office.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Code_SC_Dabir As RALVELIN.Tools.Textbox
    Friend WithEvents Code_C_Andicator_Send As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents KeyMatn_SC As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Code_SL_Mozo As CRM.Z_Select
    Friend WithEvents Z_Office1 As RALVELIN.Tools.Z_Office
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Date_SC As CRM.Z_Date
    Friend WithEvents Code_SL_Noe_Send As CRM.Z_Select
    Friend WithEvents Z_Contact As CRM.Z_SH
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Security_SC As RALVELIN.Tools.ComboBox
    Friend WithEvents Foriat_SC As RALVELIN.Tools.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Code_User_SC As CRM.Z_SH
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Peyro_SC As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Atf_SC As RALVELIN.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Code_User_SC2 As CRM.Z_SH
    Friend WithEvents Z_Atach1 As RALVELIN.Tools.Z_Atach
    Friend WithEvents cmd_Ronevesht As System.Windows.Forms.Button
    Friend WithEvents cmdDaftar As System.Windows.Forms.Button
    Friend WithEvents GRP_Office As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
End Class
