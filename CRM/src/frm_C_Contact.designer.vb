<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Contact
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
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFame = New RALVELIN.Tools.Textbox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTel1 = New RALVELIN.Tools.Textbox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTel2 = New RALVELIN.Tools.Textbox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFax = New RALVELIN.Tools.Textbox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMobile = New RALVELIN.Tools.Textbox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAdd = New RALVELIN.Tools.Textbox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtMatn = New RALVELIN.Tools.Textbox
        Me.txtPish = New RALVELIN.Tools.Textbox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtEmail = New RALVELIN.Tools.Textbox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtSite = New RALVELIN.Tools.Textbox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.z_City = New RALVELIN.Tools.Z_Select
        Me.ComboBox1 = New RALVELIN.Tools.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Z_Noe = New RALVELIN.Tools.Z_Select
        Me.Z_Company = New CRM.Z_SH
        Me.Z_Groh1 = New RALVELIN.Tools.Z_Groh
        Me.Z_Madrak = New RALVELIN.Tools.Z_Select
        Me.Z_Date1 = New CRM.Z_Date
        Me.z_Tamas = New RALVELIN.Tools.Z_Select
        Me.z_Start = New RALVELIN.Tools.Z_Select
        Me.CheckBox1 = New RALVELIN.Tools.Checkbox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = G_Cmd_BackColor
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
        Me.Label2.Location = New System.Drawing.Point(397, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 29)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "نام:"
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
        Me.CmdSave.BackColor = G_Cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(688, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" &
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(274, 42)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(123, 36)
        Me.txtName.TabIndex = 6
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(641, 42)
        Me.txtCode.MaxLength = 6
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(78, 36)
        Me.txtCode.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 485)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(795, 68)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(185, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 29)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "نام خانوادگي:"
        '
        'txtFame
        '
        Me.txtFame.Location = New System.Drawing.Point(12, 42)
        Me.txtFame.MaxLength = 50
        Me.txtFame.Name = "txtFame"
        Me.txtFame.Size = New System.Drawing.Size(175, 36)
        Me.txtFame.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(744, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 29)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "تلفن:"
        '
        'txtTel1
        '
        Me.txtTel1.Location = New System.Drawing.Point(600, 35)
        Me.txtTel1.MaxLength = 12
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Size = New System.Drawing.Size(138, 36)
        Me.txtTel1.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(537, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 29)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "تلفن 2:"
        '
        'txtTel2
        '
        Me.txtTel2.Location = New System.Drawing.Point(397, 35)
        Me.txtTel2.MaxLength = 12
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Size = New System.Drawing.Size(138, 36)
        Me.txtTel2.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(341, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 29)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "فكس:"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(220, 35)
        Me.txtFax.MaxLength = 12
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(120, 36)
        Me.txtFax.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(164, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 29)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "همراه:"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(7, 35)
        Me.txtMobile.MaxLength = 12
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(151, 36)
        Me.txtMobile.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(468, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 29)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "آدرس:"
        '
        'txtAdd
        '
        Me.txtAdd.Location = New System.Drawing.Point(7, 83)
        Me.txtAdd.MaxLength = 200
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(464, 36)
        Me.txtAdd.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(737, 416)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 29)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "توضيحات:"
        '
        'txtMatn
        '
        Me.txtMatn.Location = New System.Drawing.Point(13, 412)
        Me.txtMatn.MaxLength = 200
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.Size = New System.Drawing.Size(720, 36)
        Me.txtMatn.TabIndex = 17
        '
        'txtPish
        '
        Me.txtPish.Enabled = False
        Me.txtPish.Location = New System.Drawing.Point(618, 42)
        Me.txtPish.MaxLength = 6
        Me.txtPish.Name = "txtPish"
        Me.txtPish.Size = New System.Drawing.Size(22, 36)
        Me.txtPish.TabIndex = 2
        Me.txtPish.Text = "10"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(725, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد مخاطب:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(736, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 29)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "تاريخ تولد:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(696, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 29)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "آدرس ايميل:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(389, 130)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(310, 36)
        Me.txtEmail.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(303, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 29)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "وب سايت:"
        '
        'txtSite
        '
        Me.txtSite.Location = New System.Drawing.Point(6, 129)
        Me.txtSite.MaxLength = 50
        Me.txtSite.Name = "txtSite"
        Me.txtSite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSite.Size = New System.Drawing.Size(291, 36)
        Me.txtSite.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.z_City)
        Me.GroupBox3.Controls.Add(Me.txtEmail)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txtSite)
        Me.GroupBox3.Controls.Add(Me.txtAdd)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtTel1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtTel2)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtFax)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtMobile)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 176)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(795, 173)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        '
        'z_City
        '
        Me.z_City.BackColor = System.Drawing.Color.Transparent
        Me.z_City.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.z_City.Location = New System.Drawing.Point(532, 83)
        Me.z_City.Name = "z_City"
        Me.z_City.Size = New System.Drawing.Size(256, 36)
        Me.z_City.TabIndex = 8
        Me.z_City.Caption = "شهر:"
        Me.z_City.Name_Table = "C_City"
        Me.z_City.ID = ""
        Me.z_City.SQL_Filter = Nothing
        Me.z_City.SQL_Select = "Code_C_City as [كد] , Name_C_City as [عنوان]"
        Me.z_City.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"جناب آقاي", "سر كار خانم", "مديريت محترم", "جناب آقاي دكتر", "سركار خانم دكتر", "جناب آقاي مهندس", "سركار خانم مهندس", "حاج آقاي"})
        Me.ComboBox1.Location = New System.Drawing.Point(429, 42)
        Me.ComboBox1.MaxLength = 50
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(138, 37)
        Me.ComboBox1.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(565, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 29)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "عنوان:"
        '
        'Z_Noe
        '
        Me.Z_Noe.BackColor = System.Drawing.Color.Transparent
        Me.Z_Noe.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Noe.Location = New System.Drawing.Point(12, 146)
        Me.Z_Noe.Name = "Z_Noe"
        Me.Z_Noe.Size = New System.Drawing.Size(357, 36)
        Me.Z_Noe.TabIndex = 14
        Me.Z_Noe.Caption = "نوع مخاطب:"
        Me.Z_Noe.Name_Table = "C_Noe"
        Me.Z_Noe.ID = ""
        Me.Z_Noe.SQL_Filter = Nothing
        Me.Z_Noe.SQL_Select = "Code_C_Noe  as [كد] , Name_C_Noe as [عنوان]"
        Me.Z_Noe.Text = ""
        '
        'Z_Company
        '
        Me.Z_Company.BackColor = System.Drawing.Color.Transparent
        Me.Z_Company.Enabled = False
        Me.Z_Company.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Company.Location = New System.Drawing.Point(375, 146)
        Me.Z_Company.Name = "Z_Company"
        Me.Z_Company.Size = New System.Drawing.Size(303, 36)
        Me.Z_Company.TabIndex = 13
        Me.Z_Company.Caption = ""
        Me.Z_Company.Name_Table = "C_Company"
        Me.Z_Company.ID = "0"
        Me.Z_Company.Name_Code = "Code_Co"
        Me.Z_Company.Name_Name = "Name_Co"
        Me.Z_Company.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_C_Company
        Me.Z_Company.NoeCode = CType(0, Long)
        Me.Z_Company.SQL = Nothing
        Me.Z_Company.Text = ""
        '
        'Z_Groh1
        '
        Me.Z_Groh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh1.Location = New System.Drawing.Point(13, 92)
        Me.Z_Groh1.Name = "Z_Groh1"
        Me.Z_Groh1.Size = New System.Drawing.Size(285, 37)
        Me.Z_Groh1.TabIndex = 12
        Me.Z_Groh1.Caption = "گروه:"
        Me.Z_Groh1.ID = ""
        Me.Z_Groh1.Text = ""
        '
        'Z_Madrak
        '
        Me.Z_Madrak.BackColor = System.Drawing.Color.Transparent
        Me.Z_Madrak.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Madrak.Location = New System.Drawing.Point(304, 92)
        Me.Z_Madrak.Name = "Z_Madrak"
        Me.Z_Madrak.Size = New System.Drawing.Size(278, 36)
        Me.Z_Madrak.TabIndex = 11
        Me.Z_Madrak.Caption = "مدرك تحصيلي:"
        Me.Z_Madrak.Name_Table = "C_Madrak"
        Me.Z_Madrak.ID = ""
        Me.Z_Madrak.SQL_Filter = Nothing
        Me.Z_Madrak.SQL_Select = "Code_C_Madrak  as [كد] , Name_C_Madrak as [عنوان]"
        Me.Z_Madrak.Text = ""
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.Location = New System.Drawing.Point(588, 93)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(148, 36)
        Me.Z_Date1.TabIndex = 10
        Me.Z_Date1.z_IS_No_Sale = True
        Me.Z_Date1.Text = "1300/12/31"
        '
        'z_Tamas
        '
        Me.z_Tamas.BackColor = System.Drawing.Color.Transparent
        Me.z_Tamas.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.z_Tamas.Location = New System.Drawing.Point(13, 366)
        Me.z_Tamas.Name = "z_Tamas"
        Me.z_Tamas.Size = New System.Drawing.Size(396, 36)
        Me.z_Tamas.TabIndex = 15
        Me.z_Tamas.Caption = "شيوه ترجيحي تماس:"
        Me.z_Tamas.Name_Table = "C_Tamas"
        Me.z_Tamas.ID = ""
        Me.z_Tamas.SQL_Filter = Nothing
        Me.z_Tamas.SQL_Select = "Code_C_Tamas  as [كد] , Name_C_Tamas as [عنوان]"
        Me.z_Tamas.Text = ""
        '
        'z_Start
        '
        Me.z_Start.BackColor = System.Drawing.Color.Transparent
        Me.z_Start.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.z_Start.Location = New System.Drawing.Point(427, 366)
        Me.z_Start.Name = "z_Start"
        Me.z_Start.Size = New System.Drawing.Size(381, 36)
        Me.z_Start.TabIndex = 14
        Me.z_Start.Caption = "نحوه شروع ارتباط:"
        Me.z_Start.Name_Table = "C_First"
        Me.z_Start.ID = ""
        Me.z_Start.SQL_Filter = Nothing
        Me.z_Start.SQL_Select = "Code_C_First  as [كد] , Name_C_First as [عنوان]"
        Me.z_Start.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(675, 148)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(133, 33)
        Me.CheckBox1.TabIndex = 19
        Me.CheckBox1.Text = "شركت/سازمان:"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'frm_C_Contact
        '
        Me.BackColor = G_Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(821, 565)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Z_Noe)
        Me.Controls.Add(Me.Z_Company)
        Me.Controls.Add(Me.Z_Groh1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Z_Madrak)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.txtPish)
        Me.Controls.Add(Me.z_Tamas)
        Me.Controls.Add(Me.z_Start)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtMatn)
        Me.Controls.Add(Me.txtFame)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frm_C_Contact"
        Me.ShowIcon = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعريف مخاطبين"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As RALVELIN.Tools.Textbox
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFame As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTel1 As RALVELIN.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTel2 As RALVELIN.Tools.Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFax As RALVELIN.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAdd As RALVELIN.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As RALVELIN.Tools.Textbox
    Friend WithEvents z_Start As RALVELIN.Tools.Z_Select
    Friend WithEvents z_Tamas As RALVELIN.Tools.Z_Select
    Friend WithEvents txtPish As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As RALVELIN.Tools.Textbox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSite As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Madrak As RALVELIN.Tools.Z_Select
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents z_City As RALVELIN.Tools.Z_Select
    Friend WithEvents ComboBox1 As RALVELIN.Tools.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Z_Groh1 As RALVELIN.Tools.Z_Groh
    Friend WithEvents Z_Company As CRM.Z_SH
    Friend WithEvents Z_Noe As RALVELIN.Tools.Z_Select
    Friend WithEvents CheckBox1 As RALVELIN.Tools.Checkbox
End Class
