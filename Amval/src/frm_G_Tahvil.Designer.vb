<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_G_Tahvil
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
        Me.CmdReport = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CHB_Contact = New RALVELIN.Tools.Checkbox()
        Me.CHB_Date = New RALVELIN.Tools.Checkbox()
        Me.CHB_DTL = New RALVELIN.Tools.Checkbox()
        Me.lblAz1 = New System.Windows.Forms.Label()
        Me.lblAz3 = New System.Windows.Forms.Label()
        Me.lblAz4 = New System.Windows.Forms.Label()
        Me.lblTa4 = New System.Windows.Forms.Label()
        Me.lblTa3 = New System.Windows.Forms.Label()
        Me.lblTa1 = New System.Windows.Forms.Label()
        Me.lblTa_KH = New System.Windows.Forms.Label()
        Me.CHB_Khadamat = New RALVELIN.Tools.Checkbox()
        Me.lblAz_KH = New System.Windows.Forms.Label()
        Me.z_Price2 = New RALVELIN.Tools.Textbox()
        Me.z_Price1 = New RALVELIN.Tools.Textbox()
        Me.lblTa_PR = New System.Windows.Forms.Label()
        Me.CHB_Price = New RALVELIN.Tools.Checkbox()
        Me.lblaz_PR = New System.Windows.Forms.Label()
        Me.Z_KH_DTL2 = New Amval.Z_SH()
        Me.Z_KH_DTL1 = New Amval.Z_SH()
        Me.Z_Khadamat2 = New Amval.Z_SH()
        Me.Z_Khadamat1 = New Amval.Z_SH()
        Me.Z_Contact2 = New Amval.Z_SH()
        Me.Z_Contact1 = New Amval.Z_SH()
        Me.Z_Date2 = New Amval.Z_Date()
        Me.Z_Date1 = New Amval.Z_Date()
        Me.Z_Groh2 = New RALVELIN.Tools.Z_Groh()
        Me.Z_Groh1 = New RALVELIN.Tools.Z_Groh()
        Me.lblTa_Groh = New System.Windows.Forms.Label()
        Me.lblAz_Groh = New System.Windows.Forms.Label()
        Me.CHB_Groh = New RALVELIN.Tools.Checkbox()
        Me.Z_Vaziat2 = New Amval.Z_Select()
        Me.Z_Vaziat1 = New Amval.Z_Select()
        Me.lblTa_Vaziat = New System.Windows.Forms.Label()
        Me.CHB_Vaziat = New RALVELIN.Tools.Checkbox()
        Me.lblAz_Vaziat = New System.Windows.Forms.Label()
        Me.lblTa_Shobe = New System.Windows.Forms.Label()
        Me.CHB_Shobe = New RALVELIN.Tools.Checkbox()
        Me.lblAz_Shobe = New System.Windows.Forms.Label()
        Me.Z_Shobe2 = New Amval.Z_SH()
        Me.Z_Shobe1 = New Amval.Z_SH()
        Me.COM_Fori = New RALVELIN.Tools.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdReport
        '
        Me.CmdReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReport.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdReport.Location = New System.Drawing.Point(408, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 0
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده" & _
                " خواهند شد")
        Me.CmdReport.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 456)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(514, 68)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'CHB_Contact
        '
        Me.CHB_Contact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Contact.AutoSize = True
        Me.CHB_Contact.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Contact.IS_NextFocus = True
        Me.CHB_Contact.Location = New System.Drawing.Point(440, 25)
        Me.CHB_Contact.Name = "CHB_Contact"
        Me.CHB_Contact.Size = New System.Drawing.Size(80, 33)
        Me.CHB_Contact.TabIndex = 0
        Me.CHB_Contact.Text = "جمعدار:"
        Me.CHB_Contact.UseVisualStyleBackColor = False
        '
        'CHB_Date
        '
        Me.CHB_Date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Date.AutoSize = True
        Me.CHB_Date.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date.IS_NextFocus = True
        Me.CHB_Date.Location = New System.Drawing.Point(454, 121)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(66, 33)
        Me.CHB_Date.TabIndex = 6
        Me.CHB_Date.Text = "تاریخ:"
        Me.CHB_Date.UseVisualStyleBackColor = False
        '
        'CHB_DTL
        '
        Me.CHB_DTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_DTL.AutoSize = True
        Me.CHB_DTL.BackColor = System.Drawing.Color.Transparent
        Me.CHB_DTL.IS_NextFocus = True
        Me.CHB_DTL.Location = New System.Drawing.Point(461, 169)
        Me.CHB_DTL.Name = "CHB_DTL"
        Me.CHB_DTL.Size = New System.Drawing.Size(59, 33)
        Me.CHB_DTL.TabIndex = 9
        Me.CHB_DTL.Text = "انبار:"
        Me.CHB_DTL.UseVisualStyleBackColor = False
        '
        'lblAz1
        '
        Me.lblAz1.AutoSize = True
        Me.lblAz1.BackColor = System.Drawing.Color.Transparent
        Me.lblAz1.Enabled = False
        Me.lblAz1.Location = New System.Drawing.Point(385, 27)
        Me.lblAz1.Name = "lblAz1"
        Me.lblAz1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz1.Size = New System.Drawing.Size(23, 29)
        Me.lblAz1.TabIndex = 27
        Me.lblAz1.Text = "از"
        '
        'lblAz3
        '
        Me.lblAz3.AutoSize = True
        Me.lblAz3.BackColor = System.Drawing.Color.Transparent
        Me.lblAz3.Enabled = False
        Me.lblAz3.Location = New System.Drawing.Point(385, 123)
        Me.lblAz3.Name = "lblAz3"
        Me.lblAz3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz3.Size = New System.Drawing.Size(23, 29)
        Me.lblAz3.TabIndex = 28
        Me.lblAz3.Text = "از"
        '
        'lblAz4
        '
        Me.lblAz4.AutoSize = True
        Me.lblAz4.BackColor = System.Drawing.Color.Transparent
        Me.lblAz4.Enabled = False
        Me.lblAz4.Location = New System.Drawing.Point(385, 171)
        Me.lblAz4.Name = "lblAz4"
        Me.lblAz4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz4.Size = New System.Drawing.Size(23, 29)
        Me.lblAz4.TabIndex = 29
        Me.lblAz4.Text = "از"
        '
        'lblTa4
        '
        Me.lblTa4.AutoSize = True
        Me.lblTa4.BackColor = System.Drawing.Color.Transparent
        Me.lblTa4.Enabled = False
        Me.lblTa4.Location = New System.Drawing.Point(186, 171)
        Me.lblTa4.Name = "lblTa4"
        Me.lblTa4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa4.Size = New System.Drawing.Size(22, 29)
        Me.lblTa4.TabIndex = 35
        Me.lblTa4.Text = "تا"
        '
        'lblTa3
        '
        Me.lblTa3.AutoSize = True
        Me.lblTa3.BackColor = System.Drawing.Color.Transparent
        Me.lblTa3.Enabled = False
        Me.lblTa3.Location = New System.Drawing.Point(186, 123)
        Me.lblTa3.Name = "lblTa3"
        Me.lblTa3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa3.Size = New System.Drawing.Size(22, 29)
        Me.lblTa3.TabIndex = 34
        Me.lblTa3.Text = "تا"
        '
        'lblTa1
        '
        Me.lblTa1.AutoSize = True
        Me.lblTa1.BackColor = System.Drawing.Color.Transparent
        Me.lblTa1.Enabled = False
        Me.lblTa1.Location = New System.Drawing.Point(186, 27)
        Me.lblTa1.Name = "lblTa1"
        Me.lblTa1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa1.Size = New System.Drawing.Size(22, 29)
        Me.lblTa1.TabIndex = 33
        Me.lblTa1.Text = "تا"
        '
        'lblTa_KH
        '
        Me.lblTa_KH.AutoSize = True
        Me.lblTa_KH.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_KH.Enabled = False
        Me.lblTa_KH.Location = New System.Drawing.Point(186, 75)
        Me.lblTa_KH.Name = "lblTa_KH"
        Me.lblTa_KH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_KH.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_KH.TabIndex = 95
        Me.lblTa_KH.Text = "تا"
        '
        'CHB_Khadamat
        '
        Me.CHB_Khadamat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Khadamat.AutoSize = True
        Me.CHB_Khadamat.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Khadamat.IS_NextFocus = True
        Me.CHB_Khadamat.Location = New System.Drawing.Point(453, 73)
        Me.CHB_Khadamat.Name = "CHB_Khadamat"
        Me.CHB_Khadamat.Size = New System.Drawing.Size(67, 33)
        Me.CHB_Khadamat.TabIndex = 3
        Me.CHB_Khadamat.Text = "حواله:"
        Me.CHB_Khadamat.UseVisualStyleBackColor = False
        '
        'lblAz_KH
        '
        Me.lblAz_KH.AutoSize = True
        Me.lblAz_KH.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_KH.Enabled = False
        Me.lblAz_KH.Location = New System.Drawing.Point(385, 75)
        Me.lblAz_KH.Name = "lblAz_KH"
        Me.lblAz_KH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_KH.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_KH.TabIndex = 94
        Me.lblAz_KH.Text = "از"
        '
        'z_Price2
        '
        Me.z_Price2.Enabled = False
        Me.z_Price2.IS_NextFocus = True
        Me.z_Price2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.NT_Number
        Me.z_Price2.IS_Validate = True
        Me.z_Price2.Location = New System.Drawing.Point(12, 215)
        Me.z_Price2.MaxLength = 12
        Me.z_Price2.Name = "z_Price2"
        Me.z_Price2.Size = New System.Drawing.Size(169, 36)
        Me.z_Price2.TabIndex = 14
        '
        'z_Price1
        '
        Me.z_Price1.Enabled = False
        Me.z_Price1.IS_NextFocus = True
        Me.z_Price1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.NT_Number
        Me.z_Price1.IS_Validate = True
        Me.z_Price1.Location = New System.Drawing.Point(214, 215)
        Me.z_Price1.MaxLength = 12
        Me.z_Price1.Name = "z_Price1"
        Me.z_Price1.Size = New System.Drawing.Size(169, 36)
        Me.z_Price1.TabIndex = 13
        '
        'lblTa_PR
        '
        Me.lblTa_PR.AutoSize = True
        Me.lblTa_PR.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_PR.Enabled = False
        Me.lblTa_PR.Location = New System.Drawing.Point(186, 219)
        Me.lblTa_PR.Name = "lblTa_PR"
        Me.lblTa_PR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_PR.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_PR.TabIndex = 111
        Me.lblTa_PR.Text = "تا"
        '
        'CHB_Price
        '
        Me.CHB_Price.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Price.AutoSize = True
        Me.CHB_Price.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Price.IS_NextFocus = True
        Me.CHB_Price.Location = New System.Drawing.Point(445, 217)
        Me.CHB_Price.Name = "CHB_Price"
        Me.CHB_Price.Size = New System.Drawing.Size(75, 33)
        Me.CHB_Price.TabIndex = 12
        Me.CHB_Price.Text = "سريال:"
        Me.CHB_Price.UseVisualStyleBackColor = False
        '
        'lblaz_PR
        '
        Me.lblaz_PR.AutoSize = True
        Me.lblaz_PR.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_PR.Enabled = False
        Me.lblaz_PR.Location = New System.Drawing.Point(385, 219)
        Me.lblaz_PR.Name = "lblaz_PR"
        Me.lblaz_PR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_PR.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_PR.TabIndex = 109
        Me.lblaz_PR.Text = "از"
        '
        'Z_KH_DTL2
        '
        Me.Z_KH_DTL2.BackColor = System.Drawing.Color.Transparent
        Me.Z_KH_DTL2.Caption = ""
        Me.Z_KH_DTL2.Enabled = False
        Me.Z_KH_DTL2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_KH_DTL2.ID = "0"
        Me.Z_KH_DTL2.IS_NextFocus = True
        Me.Z_KH_DTL2.Location = New System.Drawing.Point(12, 167)
        Me.Z_KH_DTL2.Name = "Z_KH_DTL2"
        Me.Z_KH_DTL2.Name_Code = "Code_Anbar"
        Me.Z_KH_DTL2.Name_Name = "Name_Anbar"
        Me.Z_KH_DTL2.Name_Table = "AT_Anbar"
        Me.Z_KH_DTL2.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Anbar
        Me.Z_KH_DTL2.NoeCode = 0
        Me.Z_KH_DTL2.Size = New System.Drawing.Size(169, 36)
        Me.Z_KH_DTL2.SQL = Nothing
        Me.Z_KH_DTL2.TabIndex = 11
        '
        'Z_KH_DTL1
        '
        Me.Z_KH_DTL1.BackColor = System.Drawing.Color.Transparent
        Me.Z_KH_DTL1.Caption = ""
        Me.Z_KH_DTL1.Enabled = False
        Me.Z_KH_DTL1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_KH_DTL1.ID = "0"
        Me.Z_KH_DTL1.IS_NextFocus = True
        Me.Z_KH_DTL1.Location = New System.Drawing.Point(214, 167)
        Me.Z_KH_DTL1.Name = "Z_KH_DTL1"
        Me.Z_KH_DTL1.Name_Code = "Code_Anbar"
        Me.Z_KH_DTL1.Name_Name = "Name_Anbar"
        Me.Z_KH_DTL1.Name_Table = "AT_Anbar"
        Me.Z_KH_DTL1.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Anbar
        Me.Z_KH_DTL1.NoeCode = 0
        Me.Z_KH_DTL1.Size = New System.Drawing.Size(169, 36)
        Me.Z_KH_DTL1.SQL = Nothing
        Me.Z_KH_DTL1.TabIndex = 10
        '
        'Z_Khadamat2
        '
        Me.Z_Khadamat2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Khadamat2.Caption = ""
        Me.Z_Khadamat2.Enabled = False
        Me.Z_Khadamat2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Khadamat2.ID = "0"
        Me.Z_Khadamat2.IS_NextFocus = True
        Me.Z_Khadamat2.Location = New System.Drawing.Point(12, 71)
        Me.Z_Khadamat2.Name = "Z_Khadamat2"
        Me.Z_Khadamat2.Name_Code = "Code_Tahvil"
        Me.Z_Khadamat2.Name_Name = "'حواله  ' + left(Code_Tahvil,8)"
        Me.Z_Khadamat2.Name_Table = "A_Tahvil"
        Me.Z_Khadamat2.Noe_Form = Amval.Z_SH.Noe_RENMENO.A_Tahvil
        Me.Z_Khadamat2.NoeCode = 0
        Me.Z_Khadamat2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Khadamat2.SQL = Nothing
        Me.Z_Khadamat2.TabIndex = 5
        '
        'Z_Khadamat1
        '
        Me.Z_Khadamat1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Khadamat1.Caption = ""
        Me.Z_Khadamat1.Enabled = False
        Me.Z_Khadamat1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Khadamat1.ID = "0"
        Me.Z_Khadamat1.IS_NextFocus = True
        Me.Z_Khadamat1.Location = New System.Drawing.Point(214, 71)
        Me.Z_Khadamat1.Name = "Z_Khadamat1"
        Me.Z_Khadamat1.Name_Code = "Code_Tahvil"
        Me.Z_Khadamat1.Name_Name = "'حواله  ' + left(Code_Tahvil,8)"
        Me.Z_Khadamat1.Name_Table = "A_Tahvil"
        Me.Z_Khadamat1.Noe_Form = Amval.Z_SH.Noe_RENMENO.A_Tahvil
        Me.Z_Khadamat1.NoeCode = 0
        Me.Z_Khadamat1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Khadamat1.SQL = Nothing
        Me.Z_Khadamat1.TabIndex = 4
        '
        'Z_Contact2
        '
        Me.Z_Contact2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Contact2.Caption = ""
        Me.Z_Contact2.Enabled = False
        Me.Z_Contact2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Contact2.ID = "0"
        Me.Z_Contact2.IS_NextFocus = True
        Me.Z_Contact2.Location = New System.Drawing.Point(12, 23)
        Me.Z_Contact2.Name = "Z_Contact2"
        Me.Z_Contact2.Name_Code = "Code_Personel"
        Me.Z_Contact2.Name_Name = "Name_Personel"
        Me.Z_Contact2.Name_Table = "AT_Personel"
        Me.Z_Contact2.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Personel
        Me.Z_Contact2.NoeCode = 0
        Me.Z_Contact2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Contact2.SQL = Nothing
        Me.Z_Contact2.TabIndex = 2
        '
        'Z_Contact1
        '
        Me.Z_Contact1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Contact1.Caption = ""
        Me.Z_Contact1.Enabled = False
        Me.Z_Contact1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Contact1.ID = "0"
        Me.Z_Contact1.IS_NextFocus = True
        Me.Z_Contact1.Location = New System.Drawing.Point(214, 23)
        Me.Z_Contact1.Name = "Z_Contact1"
        Me.Z_Contact1.Name_Code = "Code_Personel"
        Me.Z_Contact1.Name_Name = "Name_Personel"
        Me.Z_Contact1.Name_Table = "AT_Personel"
        Me.Z_Contact1.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Personel
        Me.Z_Contact1.NoeCode = 0
        Me.Z_Contact1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Contact1.SQL = Nothing
        Me.Z_Contact1.TabIndex = 1
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Enabled = False
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(12, 119)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Date2.TabIndex = 8
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(214, 119)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Date1.TabIndex = 7
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'Z_Groh2
        '
        Me.Z_Groh2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh2.Caption = "محل فیزیکی:"
        Me.Z_Groh2.Caption_Visible = False
        Me.Z_Groh2.Enabled = False
        Me.Z_Groh2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh2.Get_Funtcion = Nothing
        Me.Z_Groh2.ID = ""
        Me.Z_Groh2.IS_NextFocus = True
        Me.Z_Groh2.Location = New System.Drawing.Point(12, 263)
        Me.Z_Groh2.Name = "Z_Groh2"
        Me.Z_Groh2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Groh2.TabIndex = 17
        Me.Z_Groh2.zCode_C_GH = "Code_C_GH"
        Me.Z_Groh2.zName_Table = "AT_Makan"
        '
        'Z_Groh1
        '
        Me.Z_Groh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh1.Caption = "محل فیزیکی:"
        Me.Z_Groh1.Caption_Visible = False
        Me.Z_Groh1.Enabled = False
        Me.Z_Groh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh1.Get_Funtcion = Nothing
        Me.Z_Groh1.ID = ""
        Me.Z_Groh1.IS_NextFocus = True
        Me.Z_Groh1.Location = New System.Drawing.Point(214, 263)
        Me.Z_Groh1.Name = "Z_Groh1"
        Me.Z_Groh1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Groh1.TabIndex = 16
        Me.Z_Groh1.zCode_C_GH = "Code_C_GH"
        Me.Z_Groh1.zName_Table = "AT_Makan"
        '
        'lblTa_Groh
        '
        Me.lblTa_Groh.AutoSize = True
        Me.lblTa_Groh.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Groh.Enabled = False
        Me.lblTa_Groh.Location = New System.Drawing.Point(186, 267)
        Me.lblTa_Groh.Name = "lblTa_Groh"
        Me.lblTa_Groh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Groh.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Groh.TabIndex = 128
        Me.lblTa_Groh.Text = "تا"
        '
        'lblAz_Groh
        '
        Me.lblAz_Groh.AutoSize = True
        Me.lblAz_Groh.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Groh.Enabled = False
        Me.lblAz_Groh.Location = New System.Drawing.Point(385, 267)
        Me.lblAz_Groh.Name = "lblAz_Groh"
        Me.lblAz_Groh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Groh.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Groh.TabIndex = 127
        Me.lblAz_Groh.Text = "از"
        '
        'CHB_Groh
        '
        Me.CHB_Groh.AutoSize = True
        Me.CHB_Groh.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Groh.IS_NextFocus = True
        Me.CHB_Groh.Location = New System.Drawing.Point(410, 265)
        Me.CHB_Groh.Name = "CHB_Groh"
        Me.CHB_Groh.Size = New System.Drawing.Size(110, 33)
        Me.CHB_Groh.TabIndex = 15
        Me.CHB_Groh.Text = "محل فیزیکی:"
        Me.CHB_Groh.UseVisualStyleBackColor = False
        '
        'Z_Vaziat2
        '
        Me.Z_Vaziat2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Vaziat2.Caption = "مرکز هزینه:"
        Me.Z_Vaziat2.Caption_Visible = False
        Me.Z_Vaziat2.Code = CType(0, Long)
        Me.Z_Vaziat2.Enabled = False
        Me.Z_Vaziat2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Vaziat2.ID = CType(102, Long)
        Me.Z_Vaziat2.IS_NextFocus = True
        Me.Z_Vaziat2.Location = New System.Drawing.Point(12, 311)
        Me.Z_Vaziat2.Name = "Z_Vaziat2"
        Me.Z_Vaziat2.Noe_Form = Amval.Z_Select.Noe_RENMENO.AT_Hazine
        Me.Z_Vaziat2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Vaziat2.SQL_Filter = Nothing
        Me.Z_Vaziat2.TabIndex = 20
        '
        'Z_Vaziat1
        '
        Me.Z_Vaziat1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Vaziat1.Caption = "مرکز هزینه:"
        Me.Z_Vaziat1.Caption_Visible = False
        Me.Z_Vaziat1.Code = CType(0, Long)
        Me.Z_Vaziat1.Enabled = False
        Me.Z_Vaziat1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Vaziat1.ID = CType(102, Long)
        Me.Z_Vaziat1.IS_NextFocus = True
        Me.Z_Vaziat1.Location = New System.Drawing.Point(214, 311)
        Me.Z_Vaziat1.Name = "Z_Vaziat1"
        Me.Z_Vaziat1.Noe_Form = Amval.Z_Select.Noe_RENMENO.AT_Hazine
        Me.Z_Vaziat1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Vaziat1.SQL_Filter = Nothing
        Me.Z_Vaziat1.TabIndex = 19
        '
        'lblTa_Vaziat
        '
        Me.lblTa_Vaziat.AutoSize = True
        Me.lblTa_Vaziat.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Vaziat.Enabled = False
        Me.lblTa_Vaziat.Location = New System.Drawing.Point(186, 315)
        Me.lblTa_Vaziat.Name = "lblTa_Vaziat"
        Me.lblTa_Vaziat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Vaziat.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Vaziat.TabIndex = 157
        Me.lblTa_Vaziat.Text = "تا"
        '
        'CHB_Vaziat
        '
        Me.CHB_Vaziat.AutoSize = True
        Me.CHB_Vaziat.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Vaziat.IS_NextFocus = True
        Me.CHB_Vaziat.Location = New System.Drawing.Point(412, 313)
        Me.CHB_Vaziat.Name = "CHB_Vaziat"
        Me.CHB_Vaziat.Size = New System.Drawing.Size(108, 33)
        Me.CHB_Vaziat.TabIndex = 18
        Me.CHB_Vaziat.Text = "مرکز هزینه:"
        Me.CHB_Vaziat.UseVisualStyleBackColor = False
        '
        'lblAz_Vaziat
        '
        Me.lblAz_Vaziat.AutoSize = True
        Me.lblAz_Vaziat.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Vaziat.Enabled = False
        Me.lblAz_Vaziat.Location = New System.Drawing.Point(385, 315)
        Me.lblAz_Vaziat.Name = "lblAz_Vaziat"
        Me.lblAz_Vaziat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Vaziat.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Vaziat.TabIndex = 155
        Me.lblAz_Vaziat.Text = "از"
        '
        'lblTa_Shobe
        '
        Me.lblTa_Shobe.AutoSize = True
        Me.lblTa_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Shobe.Enabled = False
        Me.lblTa_Shobe.Location = New System.Drawing.Point(186, 364)
        Me.lblTa_Shobe.Name = "lblTa_Shobe"
        Me.lblTa_Shobe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Shobe.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Shobe.TabIndex = 162
        Me.lblTa_Shobe.Text = "تا"
        '
        'CHB_Shobe
        '
        Me.CHB_Shobe.AutoSize = True
        Me.CHB_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Shobe.IS_NextFocus = True
        Me.CHB_Shobe.Location = New System.Drawing.Point(452, 362)
        Me.CHB_Shobe.Name = "CHB_Shobe"
        Me.CHB_Shobe.Size = New System.Drawing.Size(68, 33)
        Me.CHB_Shobe.TabIndex = 21
        Me.CHB_Shobe.Text = "شعبه:"
        Me.CHB_Shobe.UseVisualStyleBackColor = False
        '
        'lblAz_Shobe
        '
        Me.lblAz_Shobe.AutoSize = True
        Me.lblAz_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Shobe.Enabled = False
        Me.lblAz_Shobe.Location = New System.Drawing.Point(385, 364)
        Me.lblAz_Shobe.Name = "lblAz_Shobe"
        Me.lblAz_Shobe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Shobe.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Shobe.TabIndex = 161
        Me.lblAz_Shobe.Text = "از"
        '
        'Z_Shobe2
        '
        Me.Z_Shobe2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Shobe2.Caption = ""
        Me.Z_Shobe2.Enabled = False
        Me.Z_Shobe2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Shobe2.ID = "0"
        Me.Z_Shobe2.IS_NextFocus = True
        Me.Z_Shobe2.Location = New System.Drawing.Point(12, 360)
        Me.Z_Shobe2.Name = "Z_Shobe2"
        Me.Z_Shobe2.Name_Code = "Code_Shobe"
        Me.Z_Shobe2.Name_Name = "Name_Shobe"
        Me.Z_Shobe2.Name_Table = "AT_Shobe"
        Me.Z_Shobe2.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Shobe
        Me.Z_Shobe2.NoeCode = 0
        Me.Z_Shobe2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Shobe2.SQL = Nothing
        Me.Z_Shobe2.TabIndex = 23
        '
        'Z_Shobe1
        '
        Me.Z_Shobe1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Shobe1.Caption = ""
        Me.Z_Shobe1.Enabled = False
        Me.Z_Shobe1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Shobe1.ID = "0"
        Me.Z_Shobe1.IS_NextFocus = True
        Me.Z_Shobe1.Location = New System.Drawing.Point(214, 360)
        Me.Z_Shobe1.Name = "Z_Shobe1"
        Me.Z_Shobe1.Name_Code = "Code_Shobe"
        Me.Z_Shobe1.Name_Name = "Name_Shobe"
        Me.Z_Shobe1.Name_Table = "AT_Shobe"
        Me.Z_Shobe1.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Shobe
        Me.Z_Shobe1.NoeCode = 0
        Me.Z_Shobe1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Shobe1.SQL = Nothing
        Me.Z_Shobe1.TabIndex = 22
        '
        'COM_Fori
        '
        Me.COM_Fori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Fori.FormattingEnabled = True
        Me.COM_Fori.IS_NextFocus = True
        Me.COM_Fori.Items.AddRange(New Object() {"همه موارد", "اقلام تحویلی", "اقلام انتقالی"})
        Me.COM_Fori.Location = New System.Drawing.Point(214, 413)
        Me.COM_Fori.Name = "COM_Fori"
        Me.COM_Fori.Size = New System.Drawing.Size(169, 37)
        Me.COM_Fori.TabIndex = 163
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(413, 416)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 29)
        Me.Label4.TabIndex = 164
        Me.Label4.Text = "وضعیت تحویل:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_G_Tahvil
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(531, 532)
        Me.Controls.Add(Me.COM_Fori)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Z_Shobe2)
        Me.Controls.Add(Me.Z_Shobe1)
        Me.Controls.Add(Me.lblTa_Shobe)
        Me.Controls.Add(Me.CHB_Shobe)
        Me.Controls.Add(Me.lblAz_Shobe)
        Me.Controls.Add(Me.Z_Vaziat2)
        Me.Controls.Add(Me.Z_Vaziat1)
        Me.Controls.Add(Me.lblTa_Vaziat)
        Me.Controls.Add(Me.CHB_Vaziat)
        Me.Controls.Add(Me.lblAz_Vaziat)
        Me.Controls.Add(Me.Z_Groh2)
        Me.Controls.Add(Me.Z_Groh1)
        Me.Controls.Add(Me.lblTa_Groh)
        Me.Controls.Add(Me.lblAz_Groh)
        Me.Controls.Add(Me.CHB_Groh)
        Me.Controls.Add(Me.z_Price2)
        Me.Controls.Add(Me.z_Price1)
        Me.Controls.Add(Me.lblTa_PR)
        Me.Controls.Add(Me.CHB_Price)
        Me.Controls.Add(Me.lblaz_PR)
        Me.Controls.Add(Me.Z_KH_DTL2)
        Me.Controls.Add(Me.Z_KH_DTL1)
        Me.Controls.Add(Me.Z_Khadamat2)
        Me.Controls.Add(Me.Z_Khadamat1)
        Me.Controls.Add(Me.lblTa_KH)
        Me.Controls.Add(Me.CHB_Khadamat)
        Me.Controls.Add(Me.lblAz_KH)
        Me.Controls.Add(Me.Z_Contact2)
        Me.Controls.Add(Me.Z_Contact1)
        Me.Controls.Add(Me.lblTa4)
        Me.Controls.Add(Me.lblTa3)
        Me.Controls.Add(Me.lblTa1)
        Me.Controls.Add(Me.lblAz4)
        Me.Controls.Add(Me.lblAz3)
        Me.Controls.Add(Me.CHB_DTL)
        Me.Controls.Add(Me.CHB_Date)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.CHB_Contact)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblAz1)
        Me.DoubleBuffered = True
        Me.Name = "frm_G_Tahvil"
        Me.Text = "گزارش تحویلها"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CHB_Contact As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Date1 As Amval.Z_Date
    Friend WithEvents Z_Date2 As Amval.Z_Date
    Friend WithEvents CHB_Date As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_DTL As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz1 As System.Windows.Forms.Label
    Friend WithEvents lblAz3 As System.Windows.Forms.Label
    Friend WithEvents lblAz4 As System.Windows.Forms.Label
    Friend WithEvents lblTa4 As System.Windows.Forms.Label
    Friend WithEvents lblTa3 As System.Windows.Forms.Label
    Friend WithEvents lblTa1 As System.Windows.Forms.Label
    Friend WithEvents lblTa_KH As System.Windows.Forms.Label
    Friend WithEvents CHB_Khadamat As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz_KH As System.Windows.Forms.Label
    Friend WithEvents z_Price2 As RALVELIN.Tools.Textbox
    Friend WithEvents z_Price1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_PR As System.Windows.Forms.Label
    Friend WithEvents CHB_Price As RALVELIN.Tools.Checkbox
    Friend WithEvents lblaz_PR As System.Windows.Forms.Label
    Friend WithEvents Z_Contact1 As Amval.Z_SH
    Friend WithEvents Z_Contact2 As Amval.Z_SH
    Friend WithEvents Z_Khadamat2 As Amval.Z_SH
    Friend WithEvents Z_Khadamat1 As Amval.Z_SH
    Friend WithEvents Z_KH_DTL1 As Amval.Z_SH
    Friend WithEvents Z_KH_DTL2 As Amval.Z_SH
    Friend WithEvents Z_Groh2 As RALVELIN.Tools.Z_Groh
    Friend WithEvents Z_Groh1 As RALVELIN.Tools.Z_Groh
    Friend WithEvents lblTa_Groh As System.Windows.Forms.Label
    Friend WithEvents lblAz_Groh As System.Windows.Forms.Label
    Friend WithEvents CHB_Groh As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Vaziat2 As Amval.Z_Select
    Friend WithEvents Z_Vaziat1 As Amval.Z_Select
    Friend WithEvents lblTa_Vaziat As System.Windows.Forms.Label
    Friend WithEvents CHB_Vaziat As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz_Vaziat As System.Windows.Forms.Label
    Friend WithEvents lblTa_Shobe As System.Windows.Forms.Label
    Friend WithEvents CHB_Shobe As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz_Shobe As System.Windows.Forms.Label
    Friend WithEvents Z_Shobe2 As Amval.Z_SH
    Friend WithEvents Z_Shobe1 As Amval.Z_SH
    Friend WithEvents COM_Fori As RALVELIN.Tools.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
