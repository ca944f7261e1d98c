<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AN_Recive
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
        Me.cmdDaftar = New System.Windows.Forms.Button
        Me.cmd_Ronevesht = New System.Windows.Forms.Button
        Me.txtDabir = New RALVELIN.Tools.Textbox
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New RALVELIN.Tools.Checkbox
        Me.Z_Date3 = New CRM.Z_Date
        Me.Z_Mohal = New RALVELIN.Tools.Z_Select
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMatn = New RALVELIN.Tools.Textbox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.COM_Security = New RALVELIN.Tools.ComboBox
        Me.txtSN = New RALVELIN.Tools.Textbox
        Me.Label9 = New System.Windows.Forms.Label
        Me.COM_Fori = New RALVELIN.Tools.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Z_Date1 = New CRM.Z_Date
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Z_Date2 = New CRM.Z_Date
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPeyro = New RALVELIN.Tools.Textbox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAtf = New RALVELIN.Tools.Textbox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Z_Noe_Send = New RALVELIN.Tools.Z_Select
        Me.Z_Proje = New RALVELIN.Tools.Z_Select
        Me.Z_Contact = New CRM.Z_SH
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtKeyMatn = New RALVELIN.Tools.Textbox
        Me.Z_Atach1 = New RALVELIN.Tools.Z_Atach
        Me.Z_Mozo = New RALVELIN.Tools.Z_Select
        Me.Z_User = New CRM.Z_SH
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.Label2.Location = New System.Drawing.Point(828, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 29)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "شماره دبیرخانه وارده:"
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
        Me.CmdSave.TabIndex = 1
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'cmdDaftar
        '
        Me.cmdDaftar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDaftar.BackColor = System.Drawing.Color.DarkGray
        Me.cmdDaftar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDaftar.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdDaftar.Location = New System.Drawing.Point(671, 65)
        Me.cmdDaftar.Name = "cmdDaftar"
        Me.cmdDaftar.Size = New System.Drawing.Size(18, 36)
        Me.cmdDaftar.TabIndex = 6
        Me.cmdDaftar.Text = "+"
        Me.ToltHelp.SetToolTip(Me.cmdDaftar, "تخصیص شماره دفتری خودکار")
        Me.cmdDaftar.UseVisualStyleBackColor = False
        '
        'cmd_Ronevesht
        '
        Me.cmd_Ronevesht.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Ronevesht.BackColor = System.Drawing.Color.DarkGray
        Me.cmd_Ronevesht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ronevesht.Location = New System.Drawing.Point(12, 191)
        Me.cmd_Ronevesht.Name = "cmd_Ronevesht"
        Me.cmd_Ronevesht.Size = New System.Drawing.Size(108, 35)
        Me.cmd_Ronevesht.TabIndex = 10
        Me.cmd_Ronevesht.Text = "رونوشت"
        Me.ToltHelp.SetToolTip(Me.cmd_Ronevesht, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.cmd_Ronevesht.UseVisualStyleBackColor = False
        '
        'txtDabir
        '
        Me.txtDabir.IS_NextFocus = True
        Me.txtDabir.IS_No_Clear = False
        Me.txtDabir.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.txtDabir.IS_Validate = True
        Me.txtDabir.Location = New System.Drawing.Point(690, 65)
        Me.txtDabir.MaxLength = 15
        Me.txtDabir.Name = "txtDabir"
        Me.txtDabir.Size = New System.Drawing.Size(132, 36)
        Me.txtDabir.TabIndex = 5
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(827, 24)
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
        Me.GroupBox1.Controls.Add(Me.Z_Mohal)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 438)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(985, 68)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(329, 26)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(86, 33)
        Me.CheckBox1.TabIndex = 7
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
        Me.Z_Date3.Location = New System.Drawing.Point(175, 24)
        Me.Z_Date3.Name = "Z_Date3"
        Me.Z_Date3.Size = New System.Drawing.Size(148, 36)
        Me.Z_Date3.TabIndex = 6
        Me.Z_Date3.Z_IS_No_Roz = False
        Me.Z_Date3.z_IS_No_Sale = True
        '
        'Z_Mohal
        '
        Me.Z_Mohal.BackColor = System.Drawing.Color.Transparent
        Me.Z_Mohal.Caption = "محل بایگانی:"
        Me.Z_Mohal.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Mohal.ID = ""
        Me.Z_Mohal.IS_Check = False
        Me.Z_Mohal.IS_NextFocus = True
        Me.Z_Mohal.Location = New System.Drawing.Point(463, 23)
        Me.Z_Mohal.Name = "Z_Mohal"
        Me.Z_Mohal.Name_Color = Nothing
        Me.Z_Mohal.Name_Table = "AN_Mohal"
        Me.Z_Mohal.Size = New System.Drawing.Size(409, 36)
        Me.Z_Mohal.SQL_Filter = Nothing
        Me.Z_Mohal.SQL_Select = "Code_AN_Mohal, Name_AN_Mohal"
        Me.Z_Mohal.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(921, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(77, 29)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "شرح نامه:"
        '
        'txtMatn
        '
        Me.txtMatn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMatn.IS_NextFocus = True
        Me.txtMatn.IS_No_Clear = False
        Me.txtMatn.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.txtMatn.IS_Validate = False
        Me.txtMatn.Location = New System.Drawing.Point(12, 280)
        Me.txtMatn.MaxLength = 1000
        Me.txtMatn.Multiline = True
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMatn.Size = New System.Drawing.Size(985, 120)
        Me.txtMatn.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(915, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد نامه:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.COM_Security)
        Me.GroupBox3.Controls.Add(Me.txtSN)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.COM_Fori)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Z_Date1)
        Me.GroupBox3.Controls.Add(Me.txtCode)
        Me.GroupBox3.Controls.Add(Me.Label1)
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
        'txtSN
        '
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_No_Clear = False
        Me.txtSN.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.txtSN.IS_Validate = True
        Me.txtSN.Location = New System.Drawing.Point(587, 24)
        Me.txtSN.MaxLength = 18
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(142, 36)
        Me.txtSN.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(735, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 29)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "شماره نامه:"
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
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "تاریخ نامه:"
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
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Z_Date2)
        Me.GroupBox2.Controls.Add(Me.cmdDaftar)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtPeyro)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtAtf)
        Me.GroupBox2.Controls.Add(Me.txtDabir)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Z_Noe_Send)
        Me.GroupBox2.Controls.Add(Me.Z_Proje)
        Me.GroupBox2.Controls.Add(Me.Z_Contact)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(985, 113)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(279, 22)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(148, 36)
        Me.Z_Date2.TabIndex = 2
        Me.Z_Date2.Z_IS_No_Roz = False
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(427, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(99, 29)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "تاریخ دریافت:"
        '
        'txtPeyro
        '
        Me.txtPeyro.IS_NextFocus = True
        Me.txtPeyro.IS_No_Clear = False
        Me.txtPeyro.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.txtPeyro.IS_Validate = False
        Me.txtPeyro.Location = New System.Drawing.Point(279, 66)
        Me.txtPeyro.MaxLength = 18
        Me.txtPeyro.Name = "txtPeyro"
        Me.txtPeyro.Size = New System.Drawing.Size(105, 36)
        Me.txtPeyro.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(386, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 29)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "پیرو نامه:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAtf
        '
        Me.txtAtf.IS_NextFocus = True
        Me.txtAtf.IS_No_Clear = False
        Me.txtAtf.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.txtAtf.IS_Validate = False
        Me.txtAtf.Location = New System.Drawing.Point(459, 65)
        Me.txtAtf.MaxLength = 18
        Me.txtAtf.Name = "txtAtf"
        Me.txtAtf.Size = New System.Drawing.Size(105, 36)
        Me.txtAtf.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(570, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 29)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "عطف به نامه:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Z_Noe_Send
        '
        Me.Z_Noe_Send.BackColor = System.Drawing.Color.Transparent
        Me.Z_Noe_Send.Caption = "نحوه دریافت:"
        Me.Z_Noe_Send.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Noe_Send.ID = ""
        Me.Z_Noe_Send.IS_Check = False
        Me.Z_Noe_Send.IS_NextFocus = True
        Me.Z_Noe_Send.Location = New System.Drawing.Point(6, 22)
        Me.Z_Noe_Send.Name = "Z_Noe_Send"
        Me.Z_Noe_Send.Name_Color = Nothing
        Me.Z_Noe_Send.Name_Table = "AN_Noe_Send"
        Me.Z_Noe_Send.Size = New System.Drawing.Size(274, 36)
        Me.Z_Noe_Send.SQL_Filter = Nothing
        Me.Z_Noe_Send.SQL_Select = "Code_AN_Noe_Send, Name_AN_Noe_Send"
        Me.Z_Noe_Send.TabIndex = 3
        '
        'Z_Proje
        '
        Me.Z_Proje.BackColor = System.Drawing.Color.Transparent
        Me.Z_Proje.Caption = "پروژه:"
        Me.Z_Proje.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Proje.ID = ""
        Me.Z_Proje.IS_Check = False
        Me.Z_Proje.IS_NextFocus = True
        Me.Z_Proje.Location = New System.Drawing.Point(8, 65)
        Me.Z_Proje.Name = "Z_Proje"
        Me.Z_Proje.Name_Color = Nothing
        Me.Z_Proje.Name_Table = "C_Proje"
        Me.Z_Proje.Size = New System.Drawing.Size(265, 36)
        Me.Z_Proje.SQL_Filter = Nothing
        Me.Z_Proje.SQL_Select = "Code_C_Proje, Name_C_Proje"
        Me.Z_Proje.TabIndex = 11
        '
        'Z_Contact
        '
        Me.Z_Contact.BackColor = System.Drawing.Color.Transparent
        Me.Z_Contact.Caption = "مخاطب / فرستنده:"
        Me.Z_Contact.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Contact.ID = "0"
        Me.Z_Contact.IS_NextFocus = True
        Me.Z_Contact.Location = New System.Drawing.Point(528, 22)
        Me.Z_Contact.Name = "Z_Contact"
        Me.Z_Contact.Name_Code = "Code_CRM"
        Me.Z_Contact.Name_Name = "Name_CRM  + ' ' + Fame_CRM"
        Me.Z_Contact.Name_Table = "C_Contact"
        Me.Z_Contact.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_C_Contact
        Me.Z_Contact.NoeCode = 0
        Me.Z_Contact.Size = New System.Drawing.Size(449, 36)
        Me.Z_Contact.SQL = Nothing
        Me.Z_Contact.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(815, 241)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 29)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "کلمات کلیدی:"
        '
        'txtKeyMatn
        '
        Me.txtKeyMatn.IS_NextFocus = True
        Me.txtKeyMatn.IS_No_Clear = False
        Me.txtKeyMatn.IS_Number = CType(0, RALVELIN.Tools.Textbox.Noe_Text)
        Me.txtKeyMatn.IS_Validate = False
        Me.txtKeyMatn.Location = New System.Drawing.Point(13, 238)
        Me.txtKeyMatn.MaxLength = 100
        Me.txtKeyMatn.Name = "txtKeyMatn"
        Me.txtKeyMatn.Size = New System.Drawing.Size(796, 36)
        Me.txtKeyMatn.TabIndex = 5
        '
        'Z_Atach1
        '
        Me.Z_Atach1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Atach1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Atach1.Location = New System.Drawing.Point(13, 406)
        Me.Z_Atach1.Name = "Z_Atach1"
        Me.Z_Atach1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Atach1.Size = New System.Drawing.Size(985, 35)
        Me.Z_Atach1.TabIndex = 8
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
        Me.Z_Mozo.Location = New System.Drawing.Point(125, 190)
        Me.Z_Mozo.Name = "Z_Mozo"
        Me.Z_Mozo.Name_Color = Nothing
        Me.Z_Mozo.Name_Table = "AN_Mozo"
        Me.Z_Mozo.Size = New System.Drawing.Size(428, 36)
        Me.Z_Mozo.SQL_Filter = Nothing
        Me.Z_Mozo.SQL_Select = "Code_AN_Mozo, Name_AN_Mozo"
        Me.Z_Mozo.TabIndex = 3
        '
        'Z_User
        '
        Me.Z_User.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_User.BackColor = System.Drawing.Color.Transparent
        Me.Z_User.Caption = "کاربر / دریافت کننده:"
        Me.Z_User.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_User.ID = "0"
        Me.Z_User.IS_NextFocus = True
        Me.Z_User.Location = New System.Drawing.Point(563, 190)
        Me.Z_User.Name = "Z_User"
        Me.Z_User.Name_Code = "Code_User"
        Me.Z_User.Name_Name = "Name_User"
        Me.Z_User.Name_Table = "User_Setting"
        Me.Z_User.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_ST_User
        Me.Z_User.NoeCode = 0
        Me.Z_User.Size = New System.Drawing.Size(434, 36)
        Me.Z_User.SQL = Nothing
        Me.Z_User.TabIndex = 2
        '
        'frm_AN_Recive
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1011, 518)
        Me.Controls.Add(Me.cmd_Ronevesht)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtKeyMatn)
        Me.Controls.Add(Me.Z_Atach1)
        Me.Controls.Add(Me.txtMatn)
        Me.Controls.Add(Me.Z_User)
        Me.Controls.Add(Me.Z_Mozo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label10)
        Me.Name = "frm_AN_Recive"
        Me.Text = "ثبت نامه های وارده"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As CRM.Z_Date
    Friend WithEvents Z_Noe_Send As RALVELIN.Tools.Z_Select
    Friend WithEvents Z_Contact As CRM.Z_SH
    Friend WithEvents Z_Proje As RALVELIN.Tools.Z_Select
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents COM_Security As RALVELIN.Tools.ComboBox
    Friend WithEvents COM_Fori As RALVELIN.Tools.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPeyro As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAtf As RALVELIN.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Z_User As CRM.Z_SH
    Friend WithEvents Z_Atach1 As RALVELIN.Tools.Z_Atach
    Friend WithEvents cmdDaftar As System.Windows.Forms.Button
    Friend WithEvents Z_Mohal As RALVELIN.Tools.Z_Select
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Z_Date2 As CRM.Z_Date
    Friend WithEvents txtSN As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtKeyMatn As RALVELIN.Tools.Textbox
    Friend WithEvents cmd_Ronevesht As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Date3 As CRM.Z_Date
End Class
