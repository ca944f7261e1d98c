<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Survey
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
        Me.Fori_C_Survey = New RALVELIN.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Matn_C_Survey = New RALVELIN.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Name_C_Survey = New RALVELIN.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Mobile = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Date_C_Survey = New CRM.Z_Date()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Security_C_Survey = New RALVELIN.Tools.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Rate_1 = New RALVELIN.Tools.Textbox()
        Me.Rate_2 = New RALVELIN.Tools.Textbox()
        Me.Rate_3 = New RALVELIN.Tools.Textbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Z_Code_K_Khadamat = New CRM.Z_SH()
        Me.Z_Code_F_Faktor = New CRM.Z_SH()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Z_Code_Contact = New CRM.Z_SH()
        Me.Code_SL_Survery = New CRM.Z_Select()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(688, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر رو" & _
        "ي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 565)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(795, 68)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(491, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "فوريت:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Fori_C_Survey
        '
        Me.Fori_C_Survey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fori_C_Survey.FormattingEnabled = True
        Me.Fori_C_Survey.IS_NextFocus = True
        Me.Fori_C_Survey.Items.AddRange(New Object() {"عادي", "مهم", "فوري", "بسيار فوري"})
        Me.Fori_C_Survey.Location = New System.Drawing.Point(354, 24)
        Me.Fori_C_Survey.Name = "Fori_C_Survey"
        Me.Fori_C_Survey.Size = New System.Drawing.Size(132, 37)
        Me.Fori_C_Survey.TabIndex = 1
        Me.Fori_C_Survey.Value = -1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(717, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Matn_C_Survey
        '
        Me.Matn_C_Survey.IS_NextFocus = True
        Me.Matn_C_Survey.IS_No_Clear = False
        Me.Matn_C_Survey.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Str
        Me.Matn_C_Survey.IS_Validate = False
        Me.Matn_C_Survey.Location = New System.Drawing.Point(7, 67)
        Me.Matn_C_Survey.MaxLength = 200
        Me.Matn_C_Survey.Multiline = True
        Me.Matn_C_Survey.Name = "Matn_C_Survey"
        Me.Matn_C_Survey.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Matn_C_Survey.Size = New System.Drawing.Size(693, 93)
        Me.Matn_C_Survey.TabIndex = 2
        Me.Matn_C_Survey.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Name_C_Survey)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Mobile)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Date_C_Survey)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 167)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(795, 66)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Name_C_Survey
        '
        Me.Name_C_Survey.BackColor = System.Drawing.Color.White
        Me.Name_C_Survey.IS_NextFocus = True
        Me.Name_C_Survey.IS_No_Clear = False
        Me.Name_C_Survey.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Str
        Me.Name_C_Survey.IS_Validate = True
        Me.Name_C_Survey.Location = New System.Drawing.Point(206, 24)
        Me.Name_C_Survey.MaxLength = 50
        Me.Name_C_Survey.Name = "Name_C_Survey"
        Me.Name_C_Survey.Size = New System.Drawing.Size(224, 36)
        Me.Name_C_Survey.TabIndex = 1
        Me.Name_C_Survey.Value = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(436, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 29)
        Me.Label8.TabIndex = 99
        Me.Label8.Text = "نام:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(139, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 29)
        Me.Label13.TabIndex = 98
        Me.Label13.Text = "همراه:"
        '
        'Mobile
        '
        Me.Mobile.BackColor = System.Drawing.Color.White
        Me.Mobile.IS_NextFocus = True
        Me.Mobile.IS_No_Clear = False
        Me.Mobile.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Phone
        Me.Mobile.IS_Validate = True
        Me.Mobile.Location = New System.Drawing.Point(6, 24)
        Me.Mobile.MaxLength = 11
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Size = New System.Drawing.Size(130, 36)
        Me.Mobile.TabIndex = 2
        Me.Mobile.Value = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(722, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 29)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "تاريخ:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Date_C_Survey
        '
        Me.Date_C_Survey.BackColor = System.Drawing.SystemColors.Window
        Me.Date_C_Survey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_C_Survey.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_C_Survey.IS_NextFocus = True
        Me.Date_C_Survey.Location = New System.Drawing.Point(483, 25)
        Me.Date_C_Survey.Name = "Date_C_Survey"
        Me.Date_C_Survey.Size = New System.Drawing.Size(233, 35)
        Me.Date_C_Survey.TabIndex = 0
        Me.Date_C_Survey.Value = "1387/01/01"
        Me.Date_C_Survey.Z_IS_No_Roz = False
        Me.Date_C_Survey.z_IS_No_Sale = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(704, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "طبقه بندي:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Security_C_Survey
        '
        Me.Security_C_Survey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Security_C_Survey.FormattingEnabled = True
        Me.Security_C_Survey.IS_NextFocus = True
        Me.Security_C_Survey.Items.AddRange(New Object() {"عادي", "ويژه", "محرمانه", "فوق محرمانه"})
        Me.Security_C_Survey.Location = New System.Drawing.Point(569, 24)
        Me.Security_C_Survey.Name = "Security_C_Survey"
        Me.Security_C_Survey.Size = New System.Drawing.Size(131, 37)
        Me.Security_C_Survey.TabIndex = 0
        Me.Security_C_Survey.Value = -1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(123, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(665, 29)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "میزان رضایت از مواد اولیه:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(123, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(665, 29)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "میزان رضایت از خدمات:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(123, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(665, 29)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "احتمال معرفی ما به دیگران:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rate_1
        '
        Me.Rate_1.IS_NextFocus = True
        Me.Rate_1.IS_No_Clear = False
        Me.Rate_1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Num
        Me.Rate_1.IS_Validate = False
        Me.Rate_1.Location = New System.Drawing.Point(7, 23)
        Me.Rate_1.MaxLength = 2
        Me.Rate_1.Name = "Rate_1"
        Me.Rate_1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Rate_1.Size = New System.Drawing.Size(110, 36)
        Me.Rate_1.TabIndex = 0
        Me.Rate_1.Text = "0"
        Me.Rate_1.Value = CType(0, Long)
        '
        'Rate_2
        '
        Me.Rate_2.IS_NextFocus = True
        Me.Rate_2.IS_No_Clear = False
        Me.Rate_2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Num
        Me.Rate_2.IS_Validate = False
        Me.Rate_2.Location = New System.Drawing.Point(7, 68)
        Me.Rate_2.MaxLength = 2
        Me.Rate_2.Name = "Rate_2"
        Me.Rate_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Rate_2.Size = New System.Drawing.Size(110, 36)
        Me.Rate_2.TabIndex = 1
        Me.Rate_2.Text = "0"
        Me.Rate_2.Value = CType(0, Long)
        '
        'Rate_3
        '
        Me.Rate_3.IS_NextFocus = True
        Me.Rate_3.IS_No_Clear = False
        Me.Rate_3.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Num
        Me.Rate_3.IS_Validate = False
        Me.Rate_3.Location = New System.Drawing.Point(7, 115)
        Me.Rate_3.MaxLength = 2
        Me.Rate_3.Name = "Rate_3"
        Me.Rate_3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Rate_3.Size = New System.Drawing.Size(110, 36)
        Me.Rate_3.TabIndex = 2
        Me.Rate_3.Text = "0"
        Me.Rate_3.Value = CType(0, Long)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Matn_C_Survey)
        Me.GroupBox3.Controls.Add(Me.Fori_C_Survey)
        Me.GroupBox3.Controls.Add(Me.Security_C_Survey)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 401)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(795, 168)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Rate_3)
        Me.GroupBox4.Controls.Add(Me.Rate_2)
        Me.GroupBox4.Controls.Add(Me.Rate_1)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 237)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(795, 164)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton4)
        Me.GroupBox5.Controls.Add(Me.Z_Code_K_Khadamat)
        Me.GroupBox5.Controls.Add(Me.Z_Code_F_Faktor)
        Me.GroupBox5.Controls.Add(Me.RadioButton3)
        Me.GroupBox5.Controls.Add(Me.RadioButton2)
        Me.GroupBox5.Controls.Add(Me.RadioButton1)
        Me.GroupBox5.Controls.Add(Me.Z_Code_Contact)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(795, 98)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 15)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(90, 33)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "هیچ کدام"
        Me.RadioButton4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton4.UseVisualStyleBackColor = True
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
        Me.Z_Code_K_Khadamat.Location = New System.Drawing.Point(7, 54)
        Me.Z_Code_K_Khadamat.Name = "Z_Code_K_Khadamat"
        Me.Z_Code_K_Khadamat.Name_Code = "Code_K_Khadamat"
        Me.Z_Code_K_Khadamat.Name_Name = "'فاکتور شماره ' + LTrim(Code_K_Khadamat)"
        Me.Z_Code_K_Khadamat.Name_Table = "K_Khadamat"
        Me.Z_Code_K_Khadamat.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Tbl_K_Khadamat
        Me.Z_Code_K_Khadamat.NoeCode = 0
        Me.Z_Code_K_Khadamat.Size = New System.Drawing.Size(257, 36)
        Me.Z_Code_K_Khadamat.SQL = Nothing
        Me.Z_Code_K_Khadamat.TabIndex = 6
        Me.Z_Code_K_Khadamat.Value = CType(0, Long)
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
        Me.Z_Code_F_Faktor.Location = New System.Drawing.Point(268, 54)
        Me.Z_Code_F_Faktor.Name = "Z_Code_F_Faktor"
        Me.Z_Code_F_Faktor.Name_Code = "Code_F_Faktor"
        Me.Z_Code_F_Faktor.Name_Name = "'فاکتور شماره ' + LTrim(Code_F_Faktor)"
        Me.Z_Code_F_Faktor.Name_Table = "F_Faktor"
        Me.Z_Code_F_Faktor.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Tbl_F_Faktor
        Me.Z_Code_F_Faktor.NoeCode = 0
        Me.Z_Code_F_Faktor.Size = New System.Drawing.Size(257, 36)
        Me.Z_Code_F_Faktor.SQL = Nothing
        Me.Z_Code_F_Faktor.TabIndex = 5
        Me.Z_Code_F_Faktor.Value = CType(0, Long)
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(144, 15)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(120, 33)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "فاکتور خدمات"
        Me.RadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(411, 17)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(114, 33)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "فاکتور فروش"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(704, 17)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(81, 33)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "مخاطب"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Z_Code_Contact
        '
        Me.Z_Code_Contact.BackColor = System.Drawing.Color.Transparent
        Me.Z_Code_Contact.Caption = ""
        Me.Z_Code_Contact.Enabled = False
        Me.Z_Code_Contact.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Code_Contact.ID = "0"
        Me.Z_Code_Contact.IS_NextFocus = True
        Me.Z_Code_Contact.Kala_NoeCode = 0
        Me.Z_Code_Contact.Location = New System.Drawing.Point(529, 54)
        Me.Z_Code_Contact.Name = "Z_Code_Contact"
        Me.Z_Code_Contact.Name_Code = "Code_Contacts"
        Me.Z_Code_Contact.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Z_Code_Contact.Name_Table = "C_Contacts"
        Me.Z_Code_Contact.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Tbl_Contacts
        Me.Z_Code_Contact.NoeCode = 0
        Me.Z_Code_Contact.Size = New System.Drawing.Size(257, 36)
        Me.Z_Code_Contact.SQL = Nothing
        Me.Z_Code_Contact.TabIndex = 4
        Me.Z_Code_Contact.Value = CType(0, Long)
        '
        'Code_SL_Survery
        '
        Me.Code_SL_Survery.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Survery.Caption = "نوع نظر سنجی:"
        Me.Code_SL_Survery.Caption_Visible = True
        Me.Code_SL_Survery.Code = CType(0, Long)
        Me.Code_SL_Survery.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Survery.ID = CType(108, Long)
        Me.Code_SL_Survery.IS_Check = False
        Me.Code_SL_Survery.IS_NextFocus = True
        Me.Code_SL_Survery.Location = New System.Drawing.Point(403, 125)
        Me.Code_SL_Survery.Name = "Code_SL_Survery"
        Me.Code_SL_Survery.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Tbl_SL_Listview
        Me.Code_SL_Survery.Size = New System.Drawing.Size(405, 36)
        Me.Code_SL_Survery.SQL_Filter = Nothing
        Me.Code_SL_Survery.TabIndex = 5
        Me.Code_SL_Survery.Value = CType(108, Long)
        '
        'frm_C_Survey
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(821, 642)
        Me.Controls.Add(Me.Code_SL_Survery)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frm_C_Survey"
        Me.ShowIcon = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Fori_C_Survey As RALVELIN.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Matn_C_Survey As RALVELIN.Tools.Textbox
    Friend WithEvents Date_C_Survey As Z_Date
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Code_Contact As Z_SH
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Security_C_Survey As RALVELIN.Tools.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Rate_1 As RALVELIN.Tools.Textbox
    Friend WithEvents Rate_2 As RALVELIN.Tools.Textbox
    Friend WithEvents Rate_3 As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Z_Code_K_Khadamat As Z_SH
    Friend WithEvents Z_Code_F_Faktor As Z_SH
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Mobile As RALVELIN.Tools.Textbox
    Friend WithEvents Name_C_Survey As RALVELIN.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Code_SL_Survery As Z_Select
End Class
