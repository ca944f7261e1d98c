<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Setting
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
        Me.txtadd = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Z_Pic1 = New RALVELIN.Tools.Z_Pic()
        Me.txtmatn = New RALVELIN.Tools.Textbox()
        Me.txtname = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CHB_Dore = New RALVELIN.Tools.Checkbox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Voip_City = New RALVELIN.Tools.Textbox()
        Me.Voip_password = New RALVELIN.Tools.Textbox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Voip_username = New RALVELIN.Tools.Textbox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Voip_port = New RALVELIN.Tools.Textbox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Voip_hostname = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(602, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 400)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(709, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'txtadd
        '
        Me.txtadd.IS_NextFocus = True
        Me.txtadd.IS_No_Clear = False
        Me.txtadd.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtadd.IS_Validate = False
        Me.txtadd.Location = New System.Drawing.Point(287, 139)
        Me.txtadd.MaxLength = 200
        Me.txtadd.Multiline = True
        Me.txtadd.Name = "txtadd"
        Me.txtadd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtadd.Size = New System.Drawing.Size(396, 131)
        Me.txtadd.TabIndex = 65
        Me.txtadd.Value = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(627, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 29)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "آدرس:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Z_Pic1
        '
        Me.Z_Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Pic1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.Z_Pic1.Image = Nothing
        Me.Z_Pic1.Location = New System.Drawing.Point(15, 108)
        Me.Z_Pic1.Margin = New System.Windows.Forms.Padding(24, 36, 24, 36)
        Me.Z_Pic1.Name = "Z_Pic1"
        Me.Z_Pic1.Scan_Visible = False
        Me.Z_Pic1.Size = New System.Drawing.Size(258, 162)
        Me.Z_Pic1.TabIndex = 67
        '
        'txtmatn
        '
        Me.txtmatn.IS_NextFocus = True
        Me.txtmatn.IS_No_Clear = False
        Me.txtmatn.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtmatn.IS_Validate = False
        Me.txtmatn.Location = New System.Drawing.Point(15, 68)
        Me.txtmatn.MaxLength = 100
        Me.txtmatn.Name = "txtmatn"
        Me.txtmatn.Size = New System.Drawing.Size(589, 36)
        Me.txtmatn.TabIndex = 61
        Me.txtmatn.Value = ""
        '
        'txtname
        '
        Me.txtname.BackColor = System.Drawing.Color.White
        Me.txtname.IS_NextFocus = True
        Me.txtname.IS_No_Clear = False
        Me.txtname.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtname.IS_Validate = True
        Me.txtname.Location = New System.Drawing.Point(15, 15)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(516, 36)
        Me.txtname.TabIndex = 60
        Me.txtname.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(278, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 29)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "آرم شركت"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(611, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(545, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 29)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "نام شركت/موسسه:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CHB_Dore
        '
        Me.CHB_Dore.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Dore.Checked = True
        Me.CHB_Dore.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_Dore.IS_NextFocus = True
        Me.CHB_Dore.Location = New System.Drawing.Point(423, 20)
        Me.CHB_Dore.Name = "CHB_Dore"
        Me.CHB_Dore.Size = New System.Drawing.Size(266, 27)
        Me.CHB_Dore.TabIndex = 69
        Me.CHB_Dore.Text = "استفاده از حسابداری سررسید اشاره:"
        Me.CHB_Dore.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(13, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(709, 388)
        Me.TabControl1.TabIndex = 72
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtname)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtadd)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtmatn)
        Me.TabPage1.Controls.Add(Me.Z_Pic1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(701, 346)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "مشخصات"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.CHB_Dore)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(701, 346)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ارتباطات"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Voip_City)
        Me.GroupBox2.Controls.Add(Me.Voip_password)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Voip_username)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Voip_port)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Voip_hostname)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 271)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(680, 64)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "VOIP"
        '
        'Voip_City
        '
        Me.Voip_City.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Voip_City.IS_NextFocus = True
        Me.Voip_City.IS_No_Clear = False
        Me.Voip_City.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Voip_City.IS_Validate = False
        Me.Voip_City.Location = New System.Drawing.Point(634, 29)
        Me.Voip_City.MaxLength = 50
        Me.Voip_City.Name = "Voip_City"
        Me.Voip_City.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Voip_City.Size = New System.Drawing.Size(40, 26)
        Me.Voip_City.TabIndex = 88
        Me.Voip_City.Text = "0"
        Me.Voip_City.Value = CType(0L, Long)
        '
        'Voip_password
        '
        Me.Voip_password.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Voip_password.IS_NextFocus = True
        Me.Voip_password.IS_No_Clear = False
        Me.Voip_password.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Voip_password.IS_Validate = False
        Me.Voip_password.Location = New System.Drawing.Point(483, 29)
        Me.Voip_password.MaxLength = 50
        Me.Voip_password.Name = "Voip_password"
        Me.Voip_password.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Voip_password.Size = New System.Drawing.Size(90, 26)
        Me.Voip_password.TabIndex = 3
        Me.Voip_password.UseSystemPasswordChar = True
        Me.Voip_password.Value = ""
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label14.Location = New System.Drawing.Point(448, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(33, 18)
        Me.Label14.TabIndex = 86
        Me.Label14.Text = "Pass:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Voip_username
        '
        Me.Voip_username.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Voip_username.IS_NextFocus = True
        Me.Voip_username.IS_No_Clear = False
        Me.Voip_username.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Voip_username.IS_Validate = False
        Me.Voip_username.Location = New System.Drawing.Point(328, 29)
        Me.Voip_username.MaxLength = 50
        Me.Voip_username.Name = "Voip_username"
        Me.Voip_username.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Voip_username.Size = New System.Drawing.Size(107, 26)
        Me.Voip_username.TabIndex = 2
        Me.Voip_username.Value = ""
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label13.Location = New System.Drawing.Point(262, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(63, 18)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "User Name:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Voip_port
        '
        Me.Voip_port.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Voip_port.IS_NextFocus = True
        Me.Voip_port.IS_No_Clear = False
        Me.Voip_port.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Voip_port.IS_Validate = False
        Me.Voip_port.Location = New System.Drawing.Point(194, 29)
        Me.Voip_port.MaxLength = 50
        Me.Voip_port.Name = "Voip_port"
        Me.Voip_port.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Voip_port.Size = New System.Drawing.Size(43, 26)
        Me.Voip_port.TabIndex = 1
        Me.Voip_port.Text = "0"
        Me.Voip_port.Value = CType(0L, Long)
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label12.Location = New System.Drawing.Point(162, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(29, 18)
        Me.Label12.TabIndex = 82
        Me.Label12.Text = "Port:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Voip_hostname
        '
        Me.Voip_hostname.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Voip_hostname.IS_NextFocus = True
        Me.Voip_hostname.IS_No_Clear = False
        Me.Voip_hostname.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Voip_hostname.IS_Validate = False
        Me.Voip_hostname.Location = New System.Drawing.Point(55, 29)
        Me.Voip_hostname.MaxLength = 50
        Me.Voip_hostname.Name = "Voip_hostname"
        Me.Voip_hostname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Voip_hostname.Size = New System.Drawing.Size(97, 26)
        Me.Voip_hostname.TabIndex = 0
        Me.Voip_hostname.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 18)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Server:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label8.Location = New System.Drawing.Point(581, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(50, 18)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "ZipCode:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_ST_Setting
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(734, 476)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_ST_Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظیمات نرم افزار"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents txtadd As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Z_Pic1 As RALVELIN.Tools.Z_Pic
    Friend WithEvents txtmatn As RALVELIN.Tools.Textbox
    Friend WithEvents txtname As RALVELIN.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CHB_Dore As RALVELIN.Tools.Checkbox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Voip_City As RALVELIN.Tools.Textbox
    Friend WithEvents Voip_password As RALVELIN.Tools.Textbox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Voip_username As RALVELIN.Tools.Textbox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Voip_port As RALVELIN.Tools.Textbox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Voip_hostname As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
