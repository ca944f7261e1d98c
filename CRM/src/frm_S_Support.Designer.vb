<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S_Support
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.COM_Fori = New RALVELIN.Tools.ComboBox()
        Me.COM_Mahr = New RALVELIN.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMatn = New RALVELIN.Tools.Textbox()
        Me.Z_Vahed = New RALVELIN.Tools.Z_Select()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMobile = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName = New RALVELIN.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTel = New RALVELIN.Tools.Textbox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New RALVELIN.Tools.Checkbox()
        Me.txtEmail = New RALVELIN.Tools.Textbox()
        Me.Z_Contact = New CRM.Z_SH()
        Me.CheckBox2 = New RALVELIN.Tools.Checkbox()
        Me.Z_Proje = New RALVELIN.Tools.Z_Select()
        Me.Z_Users = New CRM.Z_SH()
        Me.Z_Atach1 = New RALVELIN.Tools.Z_Atach()
        Me.txtTitr = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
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
        Me.CmdSave.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(688, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
        "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 433)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(795, 68)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(521, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "فوريت:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(725, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "طبقه بندي:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COM_Fori
        '
        Me.COM_Fori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Fori.FormattingEnabled = True
        Me.COM_Fori.IS_NextFocus = True
        Me.COM_Fori.Items.AddRange(New Object() {"عادي", "مهم", "فوري", "بسيار فوري"})
        Me.COM_Fori.Location = New System.Drawing.Point(383, 139)
        Me.COM_Fori.Name = "COM_Fori"
        Me.COM_Fori.Size = New System.Drawing.Size(132, 37)
        Me.COM_Fori.TabIndex = 4
        '
        'COM_Mahr
        '
        Me.COM_Mahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Mahr.FormattingEnabled = True
        Me.COM_Mahr.IS_NextFocus = True
        Me.COM_Mahr.Items.AddRange(New Object() {"عادي", "ويژه", "محرمانه", "فوق محرمانه"})
        Me.COM_Mahr.Location = New System.Drawing.Point(595, 139)
        Me.COM_Mahr.Name = "COM_Mahr"
        Me.COM_Mahr.Size = New System.Drawing.Size(124, 37)
        Me.COM_Mahr.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(738, 294)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMatn
        '
        Me.txtMatn.IS_NextFocus = True
        Me.txtMatn.IS_Number = Global.RALVELIN.Tools.Textbox.Noe_Text.Empty
        Me.txtMatn.IS_Validate = False
        Me.txtMatn.Location = New System.Drawing.Point(14, 280)
        Me.txtMatn.MaxLength = 1000
        Me.txtMatn.Multiline = True
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMatn.Size = New System.Drawing.Size(730, 116)
        Me.txtMatn.TabIndex = 12
        '
        'Z_Vahed
        '
        Me.Z_Vahed.BackColor = System.Drawing.Color.Transparent
        Me.Z_Vahed.Caption = "واحد مربوطه:"
        Me.Z_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Vahed.ID = ""
        Me.Z_Vahed.IS_NextFocus = True
        Me.Z_Vahed.Location = New System.Drawing.Point(14, 139)
        Me.Z_Vahed.Name = "Z_Vahed"
        Me.Z_Vahed.Name_Color = Nothing
        Me.Z_Vahed.Name_Table = "S_Vahed"
        Me.Z_Vahed.Size = New System.Drawing.Size(363, 36)
        Me.Z_Vahed.SQL_Filter = Nothing
        Me.Z_Vahed.SQL_Select = "Code_S_Vahed  as [كد] , Name_S_Vahed as [عنوان]"
        Me.Z_Vahed.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtMobile)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtTel)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.txtEmail)
        Me.GroupBox2.Controls.Add(Me.Z_Contact)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(795, 114)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "درخواست کننده"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(268, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 29)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "ایمیل مخاطب:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMobile
        '
        Me.txtMobile.IS_NextFocus = True
        Me.txtMobile.IS_Number = Global.RALVELIN.Tools.Textbox.Noe_Text.Empty
        Me.txtMobile.IS_Validate = False
        Me.txtMobile.Location = New System.Drawing.Point(369, 71)
        Me.txtMobile.MaxLength = 15
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(132, 36)
        Me.txtMobile.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(507, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 29)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "همراه:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_Number = Global.RALVELIN.Tools.Textbox.Noe_Text.Empty
        Me.txtName.IS_Validate = False
        Me.txtName.Location = New System.Drawing.Point(6, 27)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(256, 36)
        Me.txtName.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(269, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 29)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "نام مخاطب:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTel
        '
        Me.txtTel.IS_NextFocus = True
        Me.txtTel.IS_Number = Global.RALVELIN.Tools.Textbox.Noe_Text.Empty
        Me.txtTel.IS_Validate = False
        Me.txtTel.Location = New System.Drawing.Point(568, 71)
        Me.txtTel.MaxLength = 15
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(123, 36)
        Me.txtTel.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(703, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(87, 29)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "شماره تلفن:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(697, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(90, 33)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "مخاطبين:"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.IS_NextFocus = True
        Me.txtEmail.IS_Number = Global.RALVELIN.Tools.Textbox.Noe_Text.Empty
        Me.txtEmail.IS_Validate = False
        Me.txtEmail.Location = New System.Drawing.Point(6, 71)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(256, 36)
        Me.txtEmail.TabIndex = 7
        '
        'Z_Contact
        '
        Me.Z_Contact.BackColor = System.Drawing.Color.Transparent
        Me.Z_Contact.Caption = ""
        Me.Z_Contact.Enabled = False
        Me.Z_Contact.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Contact.ID = "0"
        Me.Z_Contact.IS_NextFocus = True
        Me.Z_Contact.Location = New System.Drawing.Point(369, 27)
        Me.Z_Contact.Name = "Z_Contact"
        Me.Z_Contact.Name_Code = "Code_CRM"
        Me.Z_Contact.Name_Name = "Name_CRM  + ' ' + Fame_CRM"
        Me.Z_Contact.Name_Table = "C_Contact"
        Me.Z_Contact.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_C_Contact
        Me.Z_Contact.NoeCode = 0
        Me.Z_Contact.Size = New System.Drawing.Size(327, 38)
        Me.Z_Contact.SQL = Nothing
        Me.Z_Contact.TabIndex = 1
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.IS_NextFocus = True
        Me.CheckBox2.Location = New System.Drawing.Point(686, 190)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(120, 33)
        Me.CheckBox2.TabIndex = 6
        Me.CheckBox2.Text = "كاربر مربوطه:"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Z_Proje
        '
        Me.Z_Proje.BackColor = System.Drawing.Color.Transparent
        Me.Z_Proje.Caption = "پروژه:"
        Me.Z_Proje.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Proje.ID = ""
        Me.Z_Proje.IS_NextFocus = True
        Me.Z_Proje.Location = New System.Drawing.Point(14, 188)
        Me.Z_Proje.Name = "Z_Proje"
        Me.Z_Proje.Name_Color = Nothing
        Me.Z_Proje.Name_Table = "C_Proje"
        Me.Z_Proje.Size = New System.Drawing.Size(366, 36)
        Me.Z_Proje.SQL_Filter = Nothing
        Me.Z_Proje.SQL_Select = "Code_C_Proje  as [كد] , Name_C_Proje as [عنوان]"
        Me.Z_Proje.TabIndex = 8
        '
        'Z_Users
        '
        Me.Z_Users.BackColor = System.Drawing.Color.Transparent
        Me.Z_Users.Caption = ""
        Me.Z_Users.Enabled = False
        Me.Z_Users.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Users.ID = "0"
        Me.Z_Users.IS_NextFocus = True
        Me.Z_Users.Location = New System.Drawing.Point(383, 188)
        Me.Z_Users.Name = "Z_Users"
        Me.Z_Users.Name_Code = "Code_User"
        Me.Z_Users.Name_Name = "Name_User"
        Me.Z_Users.Name_Table = "User_Setting"
        Me.Z_Users.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_ST_User
        Me.Z_Users.NoeCode = 0
        Me.Z_Users.Size = New System.Drawing.Size(306, 36)
        Me.Z_Users.SQL = Nothing
        Me.Z_Users.TabIndex = 7
        '
        'Z_Atach1
        '
        Me.Z_Atach1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Atach1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Atach1.Location = New System.Drawing.Point(11, 402)
        Me.Z_Atach1.Name = "Z_Atach1"
        Me.Z_Atach1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Atach1.Size = New System.Drawing.Size(796, 35)
        Me.Z_Atach1.TabIndex = 13
        '
        'txtTitr
        '
        Me.txtTitr.IS_NextFocus = True
        Me.txtTitr.IS_Number = Global.RALVELIN.Tools.Textbox.Noe_Text.Empty
        Me.txtTitr.IS_Validate = False
        Me.txtTitr.Location = New System.Drawing.Point(14, 238)
        Me.txtTitr.MaxLength = 50
        Me.txtTitr.Name = "txtTitr"
        Me.txtTitr.Size = New System.Drawing.Size(730, 36)
        Me.txtTitr.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(748, 245)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 29)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "موضوع:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_S_Support
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(821, 513)
        Me.Controls.Add(Me.txtTitr)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Z_Atach1)
        Me.Controls.Add(Me.Z_Proje)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Z_Vahed)
        Me.Controls.Add(Me.Z_Users)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMatn)
        Me.Controls.Add(Me.COM_Fori)
        Me.Controls.Add(Me.COM_Mahr)
        Me.Controls.Add(Me.Label3)
        Me.Name = "frm_S_Support"
        Me.Text = "ارسال درخواست"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents COM_Fori As RALVELIN.Tools.ComboBox
    Friend WithEvents COM_Mahr As RALVELIN.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Users As CRM.Z_SH
    Friend WithEvents Z_Vahed As RALVELIN.Tools.Z_Select
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEmail As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Contact As CRM.Z_SH
    Friend WithEvents CheckBox1 As RALVELIN.Tools.Checkbox
    Friend WithEvents txtName As RALVELIN.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTel As RALVELIN.Tools.Textbox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Proje As RALVELIN.Tools.Z_Select
    Friend WithEvents Z_Atach1 As RALVELIN.Tools.Z_Atach
    Friend WithEvents txtTitr As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
