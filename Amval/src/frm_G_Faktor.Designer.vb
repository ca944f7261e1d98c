<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_G_Faktor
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
        Me.COM_Fori = New RALVELIN.Tools.ComboBox()
        Me.COM_Mahr = New RALVELIN.Tools.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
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
        Me.txtGhabz_2 = New RALVELIN.Tools.Textbox()
        Me.txtGhabz_1 = New RALVELIN.Tools.Textbox()
        Me.lblTa_Ghabz = New System.Windows.Forms.Label()
        Me.CHB_Ghabz = New RALVELIN.Tools.Checkbox()
        Me.lblaz_Ghabz = New System.Windows.Forms.Label()
        Me.cmdEstehlak = New System.Windows.Forms.Button()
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
        Me.CmdReport.Location = New System.Drawing.Point(454, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 0
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" &
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهند شد")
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
        Me.GroupBox1.Controls.Add(Me.cmdEstehlak)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 357)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 68)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'CHB_Contact
        '
        Me.CHB_Contact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Contact.AutoSize = True
        Me.CHB_Contact.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Contact.IS_NextFocus = True
        Me.CHB_Contact.Location = New System.Drawing.Point(472, 25)
        Me.CHB_Contact.Name = "CHB_Contact"
        Me.CHB_Contact.Size = New System.Drawing.Size(94, 33)
        Me.CHB_Contact.TabIndex = 0
        Me.CHB_Contact.Text = "فروشنده:"
        Me.CHB_Contact.UseVisualStyleBackColor = False
        '
        'CHB_Date
        '
        Me.CHB_Date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Date.AutoSize = True
        Me.CHB_Date.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date.IS_NextFocus = True
        Me.CHB_Date.Location = New System.Drawing.Point(459, 109)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(107, 33)
        Me.CHB_Date.TabIndex = 6
        Me.CHB_Date.Text = "تاريخ فاكتور:"
        Me.CHB_Date.UseVisualStyleBackColor = False
        '
        'CHB_DTL
        '
        Me.CHB_DTL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_DTL.AutoSize = True
        Me.CHB_DTL.BackColor = System.Drawing.Color.Transparent
        Me.CHB_DTL.IS_NextFocus = True
        Me.CHB_DTL.Location = New System.Drawing.Point(507, 151)
        Me.CHB_DTL.Name = "CHB_DTL"
        Me.CHB_DTL.Size = New System.Drawing.Size(59, 33)
        Me.CHB_DTL.TabIndex = 10
        Me.CHB_DTL.Text = "انبار:"
        Me.CHB_DTL.UseVisualStyleBackColor = False
        '
        'lblAz1
        '
        Me.lblAz1.AutoSize = True
        Me.lblAz1.BackColor = System.Drawing.Color.Transparent
        Me.lblAz1.Enabled = False
        Me.lblAz1.Location = New System.Drawing.Point(383, 27)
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
        Me.lblAz3.Location = New System.Drawing.Point(383, 111)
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
        Me.lblAz4.Location = New System.Drawing.Point(383, 153)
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
        Me.lblTa4.Location = New System.Drawing.Point(186, 153)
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
        Me.lblTa3.Location = New System.Drawing.Point(186, 111)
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
        'COM_Fori
        '
        Me.COM_Fori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Fori.FormattingEnabled = True
        Me.COM_Fori.IS_NextFocus = True
        Me.COM_Fori.Items.AddRange(New Object() {"همه موارد", "بدون مالياتها", "داراي مالياتها"})
        Me.COM_Fori.Location = New System.Drawing.Point(13, 301)
        Me.COM_Fori.Name = "COM_Fori"
        Me.COM_Fori.Size = New System.Drawing.Size(163, 37)
        Me.COM_Fori.TabIndex = 22
        '
        'COM_Mahr
        '
        Me.COM_Mahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Mahr.FormattingEnabled = True
        Me.COM_Mahr.IS_NextFocus = True
        Me.COM_Mahr.Items.AddRange(New Object() {"همه موارد"})
        Me.COM_Mahr.Location = New System.Drawing.Point(339, 301)
        Me.COM_Mahr.Name = "COM_Mahr"
        Me.COM_Mahr.Size = New System.Drawing.Size(142, 37)
        Me.COM_Mahr.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(178, 305)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(158, 29)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "ماليات بر ارزش افزوده:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(483, 305)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 29)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "قفل كاربري:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTa_KH
        '
        Me.lblTa_KH.AutoSize = True
        Me.lblTa_KH.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_KH.Enabled = False
        Me.lblTa_KH.Location = New System.Drawing.Point(186, 69)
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
        Me.CHB_Khadamat.Location = New System.Drawing.Point(493, 67)
        Me.CHB_Khadamat.Name = "CHB_Khadamat"
        Me.CHB_Khadamat.Size = New System.Drawing.Size(73, 33)
        Me.CHB_Khadamat.TabIndex = 3
        Me.CHB_Khadamat.Text = "فاكتور:"
        Me.CHB_Khadamat.UseVisualStyleBackColor = False
        '
        'lblAz_KH
        '
        Me.lblAz_KH.AutoSize = True
        Me.lblAz_KH.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_KH.Enabled = False
        Me.lblAz_KH.Location = New System.Drawing.Point(383, 69)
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
        Me.z_Price2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.z_Price2.IS_Validate = False
        Me.z_Price2.Location = New System.Drawing.Point(12, 197)
        Me.z_Price2.MaxLength = 12
        Me.z_Price2.Name = "z_Price2"
        Me.z_Price2.Size = New System.Drawing.Size(169, 36)
        Me.z_Price2.TabIndex = 15
        '
        'z_Price1
        '
        Me.z_Price1.Enabled = False
        Me.z_Price1.IS_NextFocus = True
        Me.z_Price1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.z_Price1.IS_Validate = False
        Me.z_Price1.Location = New System.Drawing.Point(214, 197)
        Me.z_Price1.MaxLength = 12
        Me.z_Price1.Name = "z_Price1"
        Me.z_Price1.Size = New System.Drawing.Size(169, 36)
        Me.z_Price1.TabIndex = 14
        '
        'lblTa_PR
        '
        Me.lblTa_PR.AutoSize = True
        Me.lblTa_PR.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_PR.Enabled = False
        Me.lblTa_PR.Location = New System.Drawing.Point(186, 201)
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
        Me.CHB_Price.Location = New System.Drawing.Point(464, 199)
        Me.CHB_Price.Name = "CHB_Price"
        Me.CHB_Price.Size = New System.Drawing.Size(102, 33)
        Me.CHB_Price.TabIndex = 13
        Me.CHB_Price.Text = "مبلغ فاكتور:"
        Me.CHB_Price.UseVisualStyleBackColor = False
        '
        'lblaz_PR
        '
        Me.lblaz_PR.AutoSize = True
        Me.lblaz_PR.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_PR.Enabled = False
        Me.lblaz_PR.Location = New System.Drawing.Point(383, 201)
        Me.lblaz_PR.Name = "lblaz_PR"
        Me.lblaz_PR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_PR.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_PR.TabIndex = 109
        Me.lblaz_PR.Text = "از"
        '
        'Z_KH_DTL2
        '
        Me.Z_KH_DTL2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_KH_DTL2.BackColor = System.Drawing.Color.Transparent
        Me.Z_KH_DTL2.Caption = ""
        Me.Z_KH_DTL2.Enabled = False
        Me.Z_KH_DTL2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_KH_DTL2.ID = "0"
        Me.Z_KH_DTL2.IS_NextFocus = True
        Me.Z_KH_DTL2.Location = New System.Drawing.Point(12, 149)
        Me.Z_KH_DTL2.Name = "Z_KH_DTL2"
        Me.Z_KH_DTL2.Name_Code = "Code_Anbar"
        Me.Z_KH_DTL2.Name_Name = "Name_Anbar"
        Me.Z_KH_DTL2.Name_Table = "AT_Anbar"
        Me.Z_KH_DTL2.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Anbar
        Me.Z_KH_DTL2.NoeCode = CType(0, Short)
        Me.Z_KH_DTL2.Size = New System.Drawing.Size(169, 36)
        Me.Z_KH_DTL2.SQL = Nothing
        Me.Z_KH_DTL2.TabIndex = 12
        '
        'Z_KH_DTL1
        '
        Me.Z_KH_DTL1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_KH_DTL1.BackColor = System.Drawing.Color.Transparent
        Me.Z_KH_DTL1.Caption = ""
        Me.Z_KH_DTL1.Enabled = False
        Me.Z_KH_DTL1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_KH_DTL1.ID = "0"
        Me.Z_KH_DTL1.IS_NextFocus = True
        Me.Z_KH_DTL1.Location = New System.Drawing.Point(214, 149)
        Me.Z_KH_DTL1.Name = "Z_KH_DTL1"
        Me.Z_KH_DTL1.Name_Code = "Code_Anbar"
        Me.Z_KH_DTL1.Name_Name = "Name_Anbar"
        Me.Z_KH_DTL1.Name_Table = "AT_Anbar"
        Me.Z_KH_DTL1.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Anbar
        Me.Z_KH_DTL1.NoeCode = CType(0, Short)
        Me.Z_KH_DTL1.Size = New System.Drawing.Size(169, 36)
        Me.Z_KH_DTL1.SQL = Nothing
        Me.Z_KH_DTL1.TabIndex = 11
        '
        'Z_Khadamat2
        '
        Me.Z_Khadamat2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Khadamat2.Caption = ""
        Me.Z_Khadamat2.Enabled = False
        Me.Z_Khadamat2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Khadamat2.ID = "0"
        Me.Z_Khadamat2.IS_NextFocus = True
        Me.Z_Khadamat2.Location = New System.Drawing.Point(12, 65)
        Me.Z_Khadamat2.Name = "Z_Khadamat2"
        Me.Z_Khadamat2.Name_Code = "Code_F"
        Me.Z_Khadamat2.Name_Name = "'فاكتور  ' + left(Code_F,8)"
        Me.Z_Khadamat2.Name_Table = "AT_Faktor"
        Me.Z_Khadamat2.Noe_Form = Amval.Z_SH.Noe_RENMENO.A_Faktor
        Me.Z_Khadamat2.NoeCode = CType(0, Short)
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
        Me.Z_Khadamat1.Location = New System.Drawing.Point(214, 65)
        Me.Z_Khadamat1.Name = "Z_Khadamat1"
        Me.Z_Khadamat1.Name_Code = "Code_F"
        Me.Z_Khadamat1.Name_Name = "'فاكتور ' + left(Code_F,8)"
        Me.Z_Khadamat1.Name_Table = "AT_Faktor"
        Me.Z_Khadamat1.Noe_Form = Amval.Z_SH.Noe_RENMENO.A_Faktor
        Me.Z_Khadamat1.NoeCode = CType(0, Short)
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
        Me.Z_Contact2.Name_Code = "Code_Forosh"
        Me.Z_Contact2.Name_Name = "Name_Forosh"
        Me.Z_Contact2.Name_Table = "AT_Forosh"
        Me.Z_Contact2.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Forosh
        Me.Z_Contact2.NoeCode = CType(0, Short)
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
        Me.Z_Contact1.Name_Code = "Code_Forosh"
        Me.Z_Contact1.Name_Name = "Name_Forosh"
        Me.Z_Contact1.Name_Table = "AT_Forosh"
        Me.Z_Contact1.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Forosh
        Me.Z_Contact1.NoeCode = CType(0, Short)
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
        Me.Z_Date2.Location = New System.Drawing.Point(12, 107)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Date2.TabIndex = 9
        Me.Z_Date2.Z_IS_No_Roz = False
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(214, 107)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Date1.TabIndex = 8
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'txtGhabz_2
        '
        Me.txtGhabz_2.Enabled = False
        Me.txtGhabz_2.IS_NextFocus = True
        Me.txtGhabz_2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.txtGhabz_2.IS_Validate = False
        Me.txtGhabz_2.Location = New System.Drawing.Point(12, 249)
        Me.txtGhabz_2.MaxLength = 7
        Me.txtGhabz_2.Name = "txtGhabz_2"
        Me.txtGhabz_2.Size = New System.Drawing.Size(169, 36)
        Me.txtGhabz_2.TabIndex = 18
        '
        'txtGhabz_1
        '
        Me.txtGhabz_1.Enabled = False
        Me.txtGhabz_1.IS_NextFocus = True
        Me.txtGhabz_1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.txtGhabz_1.IS_Validate = False
        Me.txtGhabz_1.Location = New System.Drawing.Point(214, 249)
        Me.txtGhabz_1.MaxLength = 7
        Me.txtGhabz_1.Name = "txtGhabz_1"
        Me.txtGhabz_1.Size = New System.Drawing.Size(169, 36)
        Me.txtGhabz_1.TabIndex = 17
        '
        'lblTa_Ghabz
        '
        Me.lblTa_Ghabz.AutoSize = True
        Me.lblTa_Ghabz.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Ghabz.Enabled = False
        Me.lblTa_Ghabz.Location = New System.Drawing.Point(186, 253)
        Me.lblTa_Ghabz.Name = "lblTa_Ghabz"
        Me.lblTa_Ghabz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Ghabz.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Ghabz.TabIndex = 116
        Me.lblTa_Ghabz.Text = "تا"
        '
        'CHB_Ghabz
        '
        Me.CHB_Ghabz.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Ghabz.AutoSize = True
        Me.CHB_Ghabz.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Ghabz.IS_NextFocus = True
        Me.CHB_Ghabz.Location = New System.Drawing.Point(454, 251)
        Me.CHB_Ghabz.Name = "CHB_Ghabz"
        Me.CHB_Ghabz.Size = New System.Drawing.Size(112, 33)
        Me.CHB_Ghabz.TabIndex = 16
        Me.CHB_Ghabz.Text = "شماره قبض :"
        Me.CHB_Ghabz.UseVisualStyleBackColor = False
        '
        'lblaz_Ghabz
        '
        Me.lblaz_Ghabz.AutoSize = True
        Me.lblaz_Ghabz.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_Ghabz.Enabled = False
        Me.lblaz_Ghabz.Location = New System.Drawing.Point(383, 253)
        Me.lblaz_Ghabz.Name = "lblaz_Ghabz"
        Me.lblaz_Ghabz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_Ghabz.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_Ghabz.TabIndex = 115
        Me.lblaz_Ghabz.Text = "از"
        '
        'cmdEstehlak
        '
        Me.cmdEstehlak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEstehlak.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdEstehlak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstehlak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEstehlak.Location = New System.Drawing.Point(202, 24)
        Me.cmdEstehlak.Name = "cmdEstehlak"
        Me.cmdEstehlak.Size = New System.Drawing.Size(140, 35)
        Me.cmdEstehlak.TabIndex = 11
        Me.cmdEstehlak.Text = "محاسبه استهلاک"
        Me.cmdEstehlak.UseVisualStyleBackColor = False
        '
        'frm_G_Faktor
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(577, 433)
        Me.Controls.Add(Me.txtGhabz_2)
        Me.Controls.Add(Me.txtGhabz_1)
        Me.Controls.Add(Me.lblTa_Ghabz)
        Me.Controls.Add(Me.CHB_Ghabz)
        Me.Controls.Add(Me.lblaz_Ghabz)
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
        Me.Controls.Add(Me.COM_Fori)
        Me.Controls.Add(Me.COM_Mahr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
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
        Me.Name = "frm_G_Faktor"
        Me.Text = "گزارش فاكتور ها"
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
    Friend WithEvents COM_Fori As RALVELIN.Tools.ComboBox
    Friend WithEvents COM_Mahr As RALVELIN.Tools.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents txtGhabz_2 As RALVELIN.Tools.Textbox
    Friend WithEvents txtGhabz_1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Ghabz As System.Windows.Forms.Label
    Friend WithEvents CHB_Ghabz As RALVELIN.Tools.Checkbox
    Friend WithEvents lblaz_Ghabz As System.Windows.Forms.Label
    Friend WithEvents cmdEstehlak As System.Windows.Forms.Button
End Class
