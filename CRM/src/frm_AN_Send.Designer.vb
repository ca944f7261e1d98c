<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AN_Send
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.cmd_Ronevesht = New System.Windows.Forms.Button()
        Me.cmdDaftar = New System.Windows.Forms.Button()
        Me.txtDabir = New RALVELIN.Tools.Textbox()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New RALVELIN.Tools.Checkbox()
        Me.Z_Date3 = New Z_Date()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMatn = New RALVELIN.Tools.Textbox()
        Me.Z_Atach1 = New RALVELIN.Tools.Z_Atach()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.COM_Security = New RALVELIN.Tools.ComboBox()
        Me.COM_Fori = New RALVELIN.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Z_Date1 = New Z_Date()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Z_Mozo = New RALVELIN.Tools.Z_Select()
        Me.Z_Office1 = New RALVELIN.Tools.Z_Office()
        Me.Z_Noe_Send = New RALVELIN.Tools.Z_Select()
        Me.Z_Proje = New RALVELIN.Tools.Z_Select()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPeyro = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAtf = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Z_User_1 = New Z_SH()
        Me.Z_Contact = New Z_SH()
        Me.Z_User_2 = New Z_SH()
        Me.GRP_Office = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GRP_Office.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.DarkGray
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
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
        Me.CmdSave.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(878, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات " & _
                "بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'cmd_Ronevesht
        '
        Me.cmd_Ronevesht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Ronevesht.BackColor = System.Drawing.Color.DarkGray
        Me.cmd_Ronevesht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ronevesht.Location = New System.Drawing.Point(12, 191)
        Me.cmd_Ronevesht.Name = "cmd_Ronevesht"
        Me.cmd_Ronevesht.Size = New System.Drawing.Size(108, 35)
        Me.cmd_Ronevesht.TabIndex = 4
        Me.cmd_Ronevesht.Text = "رونوشت"
        Me.ToltHelp.SetToolTip(Me.cmd_Ronevesht, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات " & _
                "بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.cmd_Ronevesht.UseVisualStyleBackColor = False
        '
        'cmdDaftar
        '
        Me.cmdDaftar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDaftar.BackColor = System.Drawing.Color.DarkGray
        Me.cmdDaftar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDaftar.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdDaftar.Location = New System.Drawing.Point(555, 24)
        Me.cmdDaftar.Name = "cmdDaftar"
        Me.cmdDaftar.Size = New System.Drawing.Size(18, 36)
        Me.cmdDaftar.TabIndex = 8
        Me.cmdDaftar.Text = "+"
        Me.ToltHelp.SetToolTip(Me.cmdDaftar, "تخصیص شماره دفتری خودکار")
        Me.cmdDaftar.UseVisualStyleBackColor = False
        '
        'txtDabir
        '
        Me.txtDabir.IS_NextFocus = True
        Me.txtDabir.IS_No_Clear = False
        Me.txtDabir.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.T_Text
        Me.txtDabir.IS_Validate = False
        Me.txtDabir.Location = New System.Drawing.Point(579, 24)
        Me.txtDabir.MaxLength = 18
        Me.txtDabir.Name = "txtDabir"
        Me.txtDabir.Size = New System.Drawing.Size(105, 36)
        Me.txtDabir.TabIndex = 3
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.Color.White
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.T_Text
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(805, 24)
        Me.txtCode.MaxLength = 6
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(82, 36)
        Me.txtCode.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Z_Date3)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtMatn)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 601)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(985, 68)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(266, 26)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(86, 33)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "یادآوری:"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Z_Date3
        '
        Me.Z_Date3.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date3.Enabled = False
        Me.Z_Date3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date3.IS_NextFocus = True
        Me.Z_Date3.Location = New System.Drawing.Point(112, 24)
        Me.Z_Date3.Name = "Z_Date3"
        Me.Z_Date3.Size = New System.Drawing.Size(148, 36)
        Me.Z_Date3.TabIndex = 8
        Me.Z_Date3.Z_IS_No_Roz = False
        Me.Z_Date3.z_IS_No_Sale = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(771, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 29)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "کلمات کلیدی:"
        '
        'txtMatn
        '
        Me.txtMatn.IS_NextFocus = True
        Me.txtMatn.IS_No_Clear = False
        Me.txtMatn.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.T_Text
        Me.txtMatn.IS_Validate = False
        Me.txtMatn.Location = New System.Drawing.Point(358, 23)
        Me.txtMatn.MaxLength = 100
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.Size = New System.Drawing.Size(407, 36)
        Me.txtMatn.TabIndex = 1
        '
        'Z_Atach1
        '
        Me.Z_Atach1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Atach1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Atach1.Location = New System.Drawing.Point(12, 236)
        Me.Z_Atach1.Name = "Z_Atach1"
        Me.Z_Atach1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Atach1.Size = New System.Drawing.Size(987, 35)
        Me.Z_Atach1.TabIndex = 5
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
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmdDaftar)
        Me.GroupBox3.Controls.Add(Me.COM_Security)
        Me.GroupBox3.Controls.Add(Me.COM_Fori)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Z_Date1)
        Me.GroupBox3.Controls.Add(Me.txtDabir)
        Me.GroupBox3.Controls.Add(Me.txtCode)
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
        'COM_Security
        '
        Me.COM_Security.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Security.FormattingEnabled = True
        Me.COM_Security.IS_NextFocus = True
        Me.COM_Security.Items.AddRange(New Object() {"عادي", "ويژه", "محرمانه", "فوق محرمانه"})
        Me.COM_Security.Location = New System.Drawing.Point(8, 24)
        Me.COM_Security.Name = "COM_Security"
        Me.COM_Security.Size = New System.Drawing.Size(109, 37)
        Me.COM_Security.TabIndex = 9
        '
        'COM_Fori
        '
        Me.COM_Fori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Fori.FormattingEnabled = True
        Me.COM_Fori.IS_NextFocus = True
        Me.COM_Fori.Items.AddRange(New Object() {"عادي", "مهم", "فوري", "بسيار فوري"})
        Me.COM_Fori.Location = New System.Drawing.Point(199, 24)
        Me.COM_Fori.Name = "COM_Fori"
        Me.COM_Fori.Size = New System.Drawing.Size(95, 37)
        Me.COM_Fori.TabIndex = 7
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
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(353, 24)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(148, 36)
        Me.Z_Date1.TabIndex = 5
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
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
        'Z_Mozo
        '
        Me.Z_Mozo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Mozo.BackColor = System.Drawing.Color.Transparent
        Me.Z_Mozo.Caption = "موضوع نامه:"
        Me.Z_Mozo.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Mozo.ID = ""
        Me.Z_Mozo.IS_Check = False
        Me.Z_Mozo.IS_NextFocus = True
        Me.Z_Mozo.Location = New System.Drawing.Point(128, 190)
        Me.Z_Mozo.Name = "Z_Mozo"
        Me.Z_Mozo.Name_Color = Nothing
        Me.Z_Mozo.Name_Table = "AN_Mozo"
        Me.Z_Mozo.Size = New System.Drawing.Size(428, 36)
        Me.Z_Mozo.SQL_Filter = Nothing
        Me.Z_Mozo.SQL_Select = "Code_AN_Mozo, Name_AN_Mozo"
        Me.Z_Mozo.TabIndex = 3
        '
        'Z_Office1
        '
        Me.Z_Office1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Office1.Location = New System.Drawing.Point(3, 19)
        Me.Z_Office1.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Z_Office1.Name = "Z_Office1"
        Me.Z_Office1.Size = New System.Drawing.Size(976, 306)
        Me.Z_Office1.TabIndex = 6
        '
        'Z_Noe_Send
        '
        Me.Z_Noe_Send.BackColor = System.Drawing.Color.Transparent
        Me.Z_Noe_Send.Caption = "نحوه ارسال:"
        Me.Z_Noe_Send.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Noe_Send.ID = ""
        Me.Z_Noe_Send.IS_Check = False
        Me.Z_Noe_Send.IS_NextFocus = True
        Me.Z_Noe_Send.Location = New System.Drawing.Point(219, 68)
        Me.Z_Noe_Send.Name = "Z_Noe_Send"
        Me.Z_Noe_Send.Name_Color = Nothing
        Me.Z_Noe_Send.Name_Table = "AN_Noe_Send"
        Me.Z_Noe_Send.Size = New System.Drawing.Size(262, 36)
        Me.Z_Noe_Send.SQL_Filter = Nothing
        Me.Z_Noe_Send.SQL_Select = "Code_AN_Noe_Send, Name_AN_Noe_Send"
        Me.Z_Noe_Send.TabIndex = 5
        '
        'Z_Proje
        '
        Me.Z_Proje.BackColor = System.Drawing.Color.Transparent
        Me.Z_Proje.Caption = "پروژه:          "
        Me.Z_Proje.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Proje.ID = ""
        Me.Z_Proje.IS_Check = False
        Me.Z_Proje.IS_NextFocus = True
        Me.Z_Proje.Location = New System.Drawing.Point(219, 26)
        Me.Z_Proje.Name = "Z_Proje"
        Me.Z_Proje.Name_Color = Nothing
        Me.Z_Proje.Name_Table = "C_Proje"
        Me.Z_Proje.Size = New System.Drawing.Size(260, 36)
        Me.Z_Proje.SQL_Filter = Nothing
        Me.Z_Proje.SQL_Select = "Code_C_Proje, Name_C_Proje"
        Me.Z_Proje.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtPeyro)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtAtf)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Z_User_1)
        Me.GroupBox2.Controls.Add(Me.Z_Noe_Send)
        Me.GroupBox2.Controls.Add(Me.Z_Proje)
        Me.GroupBox2.Controls.Add(Me.Z_Contact)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(985, 113)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'txtPeyro
        '
        Me.txtPeyro.IS_NextFocus = True
        Me.txtPeyro.IS_No_Clear = False
        Me.txtPeyro.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.T_Text
        Me.txtPeyro.IS_Validate = False
        Me.txtPeyro.Location = New System.Drawing.Point(8, 71)
        Me.txtPeyro.MaxLength = 18
        Me.txtPeyro.Name = "txtPeyro"
        Me.txtPeyro.Size = New System.Drawing.Size(109, 36)
        Me.txtPeyro.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(116, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 29)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "پیرو نامه:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAtf
        '
        Me.txtAtf.IS_NextFocus = True
        Me.txtAtf.IS_No_Clear = False
        Me.txtAtf.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.T_Text
        Me.txtAtf.IS_Validate = False
        Me.txtAtf.Location = New System.Drawing.Point(8, 22)
        Me.txtAtf.MaxLength = 18
        Me.txtAtf.Name = "txtAtf"
        Me.txtAtf.Size = New System.Drawing.Size(109, 36)
        Me.txtAtf.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(116, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "عطف به نامه:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Z_User_1
        '
        Me.Z_User_1.BackColor = System.Drawing.Color.Transparent
        Me.Z_User_1.Caption = "کاربر / درخواست کننده:"
        Me.Z_User_1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_User_1.ID = "0"
        Me.Z_User_1.IS_NextFocus = True
        Me.Z_User_1.Location = New System.Drawing.Point(485, 26)
        Me.Z_User_1.Name = "Z_User_1"
        Me.Z_User_1.Name_Code = "Code_User"
        Me.Z_User_1.Name_Name = "Name_User"
        Me.Z_User_1.Name_Table = "User_Setting"
        Me.Z_User_1.Noe_Form = Z_SH.Noe_RENMENO.zn_ST_User
        Me.Z_User_1.NoeCode = CType(0, Byte)
        Me.Z_User_1.Size = New System.Drawing.Size(489, 36)
        Me.Z_User_1.SQL = Nothing
        Me.Z_User_1.TabIndex = 0
        '
        'Z_Contact
        '
        Me.Z_Contact.BackColor = System.Drawing.Color.Transparent
        Me.Z_Contact.Caption = "مخاطب / دریافت کننده:"
        Me.Z_Contact.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Contact.ID = "0"
        Me.Z_Contact.IS_NextFocus = True
        Me.Z_Contact.Location = New System.Drawing.Point(485, 68)
        Me.Z_Contact.Name = "Z_Contact"
        Me.Z_Contact.Name_Code = "Code_CRM"
        Me.Z_Contact.Name_Name = "Name_CRM  + ' ' + Fame_CRM"
        Me.Z_Contact.Name_Table = "C_Contact"
        Me.Z_Contact.Noe_Form = Z_SH.Noe_RENMENO.zn_C_Contact
        Me.Z_Contact.NoeCode = CType(0, Byte)
        Me.Z_Contact.Size = New System.Drawing.Size(490, 36)
        Me.Z_Contact.SQL = Nothing
        Me.Z_Contact.TabIndex = 4
        '
        'Z_User_2
        '
        Me.Z_User_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_User_2.BackColor = System.Drawing.Color.Transparent
        Me.Z_User_2.Caption = "کاربر / امضاء کننده:"
        Me.Z_User_2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_User_2.ID = "0"
        Me.Z_User_2.IS_NextFocus = True
        Me.Z_User_2.Location = New System.Drawing.Point(563, 190)
        Me.Z_User_2.Name = "Z_User_2"
        Me.Z_User_2.Name_Code = "Code_User"
        Me.Z_User_2.Name_Name = "Name_User"
        Me.Z_User_2.Name_Table = "User_Setting"
        Me.Z_User_2.Noe_Form = Z_SH.Noe_RENMENO.zn_ST_User
        Me.Z_User_2.NoeCode = CType(0, Byte)
        Me.Z_User_2.Size = New System.Drawing.Size(434, 36)
        Me.Z_User_2.SQL = Nothing
        Me.Z_User_2.TabIndex = 2
        '
        'GRP_Office
        '
        Me.GRP_Office.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRP_Office.Controls.Add(Me.Z_Office1)
        Me.GRP_Office.Location = New System.Drawing.Point(13, 277)
        Me.GRP_Office.Name = "GRP_Office"
        Me.GRP_Office.Size = New System.Drawing.Size(984, 334)
        Me.GRP_Office.TabIndex = 8
        Me.GRP_Office.TabStop = False
        '
        'frm_AN_Send
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1011, 681)
        Me.Controls.Add(Me.GRP_Office)
        Me.Controls.Add(Me.cmd_Ronevesht)
        Me.Controls.Add(Me.Z_Atach1)
        Me.Controls.Add(Me.Z_User_2)
        Me.Controls.Add(Me.Z_Mozo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = True
        Me.Name = "frm_AN_Send"
        Me.Text = "ثبت نامه های صادره"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GRP_Office.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDabir As RALVELIN.Tools.Textbox
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Mozo As RALVELIN.Tools.Z_Select
    Friend WithEvents Z_Office1 As RALVELIN.Tools.Z_Office
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents Z_Noe_Send As RALVELIN.Tools.Z_Select
    Friend WithEvents Z_Contact As Z_SH
    Friend WithEvents Z_Proje As RALVELIN.Tools.Z_Select
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents COM_Security As RALVELIN.Tools.ComboBox
    Friend WithEvents COM_Fori As RALVELIN.Tools.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Z_User_1 As Z_SH
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPeyro As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAtf As RALVELIN.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Z_User_2 As Z_SH
    Friend WithEvents Z_Atach1 As RALVELIN.Tools.Z_Atach
    Friend WithEvents cmd_Ronevesht As System.Windows.Forms.Button
    Friend WithEvents cmdDaftar As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Date3 As Z_Date
    Friend WithEvents GRP_Office As System.Windows.Forms.GroupBox
End Class
