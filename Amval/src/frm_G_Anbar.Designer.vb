<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_G_Anbar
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
        Me.cmdReport_E = New System.Windows.Forms.Button()
        Me.cmdEstehlak = New System.Windows.Forms.Button()
        Me.CHB_Contact = New RALVELIN.Tools.Checkbox()
        Me.CHB_Date = New RALVELIN.Tools.Checkbox()
        Me.lblAz1 = New System.Windows.Forms.Label()
        Me.lblAz3 = New System.Windows.Forms.Label()
        Me.lblTa3 = New System.Windows.Forms.Label()
        Me.lblTa1 = New System.Windows.Forms.Label()
        Me.Z_Groh2 = New RALVELIN.Tools.Z_Groh()
        Me.Z_Groh1 = New RALVELIN.Tools.Z_Groh()
        Me.lblTa_Groh = New System.Windows.Forms.Label()
        Me.lblAz_Groh = New System.Windows.Forms.Label()
        Me.CHB_Groh = New RALVELIN.Tools.Checkbox()
        Me.lblTa_Vaziat = New System.Windows.Forms.Label()
        Me.CHB_Vaziat = New RALVELIN.Tools.Checkbox()
        Me.lblAz_Vaziat = New System.Windows.Forms.Label()
        Me.lblTa_Shobe = New System.Windows.Forms.Label()
        Me.CHB_Shobe = New RALVELIN.Tools.Checkbox()
        Me.lblAz_Shobe = New System.Windows.Forms.Label()
        Me.CHB_Dore = New RALVELIN.Tools.Checkbox()
        Me.cmbDore = New RALVELIN.Tools.ComboBox()
        Me.Z_Shobe2 = New Z_SH()
        Me.Z_Shobe1 = New Z_SH()
        Me.Z_Vaziat2 = New Z_Select()
        Me.Z_Vaziat1 = New Z_Select()
        Me.Z_Contact2 = New Z_SH()
        Me.Z_Contact1 = New Z_SH()
        Me.Z_Date2 = New Z_Date()
        Me.Z_Date1 = New Z_Date()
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
        Me.CmdReport.Location = New System.Drawing.Point(420, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 0
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهند شد" &
        "")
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
        Me.GroupBox1.Controls.Add(Me.cmdReport_E)
        Me.GroupBox1.Controls.Add(Me.cmdEstehlak)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 315)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(526, 68)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'cmdReport_E
        '
        Me.cmdReport_E.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReport_E.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdReport_E.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdReport_E.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReport_E.Location = New System.Drawing.Point(288, 24)
        Me.cmdReport_E.Name = "cmdReport_E"
        Me.cmdReport_E.Size = New System.Drawing.Size(126, 35)
        Me.cmdReport_E.TabIndex = 11
        Me.cmdReport_E.Text = "گزارش استهلاک"
        Me.cmdReport_E.UseVisualStyleBackColor = False
        '
        'cmdEstehlak
        '
        Me.cmdEstehlak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEstehlak.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdEstehlak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEstehlak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEstehlak.Location = New System.Drawing.Point(113, 24)
        Me.cmdEstehlak.Name = "cmdEstehlak"
        Me.cmdEstehlak.Size = New System.Drawing.Size(140, 35)
        Me.cmdEstehlak.TabIndex = 10
        Me.cmdEstehlak.Text = "محاسبه استهلاک"
        Me.cmdEstehlak.UseVisualStyleBackColor = False
        '
        'CHB_Contact
        '
        Me.CHB_Contact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Contact.AutoSize = True
        Me.CHB_Contact.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Contact.IS_NextFocus = True
        Me.CHB_Contact.Location = New System.Drawing.Point(452, 25)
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
        Me.CHB_Date.Location = New System.Drawing.Point(466, 75)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(66, 33)
        Me.CHB_Date.TabIndex = 6
        Me.CHB_Date.Text = "تاریخ:"
        Me.CHB_Date.UseVisualStyleBackColor = False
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
        Me.lblAz3.Location = New System.Drawing.Point(385, 77)
        Me.lblAz3.Name = "lblAz3"
        Me.lblAz3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz3.Size = New System.Drawing.Size(23, 29)
        Me.lblAz3.TabIndex = 28
        Me.lblAz3.Text = "از"
        '
        'lblTa3
        '
        Me.lblTa3.AutoSize = True
        Me.lblTa3.BackColor = System.Drawing.Color.Transparent
        Me.lblTa3.Enabled = False
        Me.lblTa3.Location = New System.Drawing.Point(186, 77)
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
        Me.Z_Groh2.Location = New System.Drawing.Point(12, 125)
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
        Me.Z_Groh1.Location = New System.Drawing.Point(214, 125)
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
        Me.lblTa_Groh.Location = New System.Drawing.Point(186, 129)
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
        Me.lblAz_Groh.Location = New System.Drawing.Point(385, 129)
        Me.lblAz_Groh.Name = "lblAz_Groh"
        Me.lblAz_Groh.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Groh.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Groh.TabIndex = 127
        Me.lblAz_Groh.Text = "از"
        '
        'CHB_Groh
        '
        Me.CHB_Groh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Groh.AutoSize = True
        Me.CHB_Groh.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Groh.IS_NextFocus = True
        Me.CHB_Groh.Location = New System.Drawing.Point(422, 127)
        Me.CHB_Groh.Name = "CHB_Groh"
        Me.CHB_Groh.Size = New System.Drawing.Size(110, 33)
        Me.CHB_Groh.TabIndex = 15
        Me.CHB_Groh.Text = "محل فیزیکی:"
        Me.CHB_Groh.UseVisualStyleBackColor = False
        '
        'lblTa_Vaziat
        '
        Me.lblTa_Vaziat.AutoSize = True
        Me.lblTa_Vaziat.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Vaziat.Enabled = False
        Me.lblTa_Vaziat.Location = New System.Drawing.Point(186, 177)
        Me.lblTa_Vaziat.Name = "lblTa_Vaziat"
        Me.lblTa_Vaziat.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Vaziat.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Vaziat.TabIndex = 157
        Me.lblTa_Vaziat.Text = "تا"
        '
        'CHB_Vaziat
        '
        Me.CHB_Vaziat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Vaziat.AutoSize = True
        Me.CHB_Vaziat.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Vaziat.IS_NextFocus = True
        Me.CHB_Vaziat.Location = New System.Drawing.Point(424, 175)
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
        Me.lblAz_Vaziat.Location = New System.Drawing.Point(385, 177)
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
        Me.lblTa_Shobe.Location = New System.Drawing.Point(186, 226)
        Me.lblTa_Shobe.Name = "lblTa_Shobe"
        Me.lblTa_Shobe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Shobe.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Shobe.TabIndex = 162
        Me.lblTa_Shobe.Text = "تا"
        '
        'CHB_Shobe
        '
        Me.CHB_Shobe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Shobe.AutoSize = True
        Me.CHB_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Shobe.IS_NextFocus = True
        Me.CHB_Shobe.Location = New System.Drawing.Point(464, 224)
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
        Me.lblAz_Shobe.Location = New System.Drawing.Point(385, 226)
        Me.lblAz_Shobe.Name = "lblAz_Shobe"
        Me.lblAz_Shobe.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Shobe.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Shobe.TabIndex = 161
        Me.lblAz_Shobe.Text = "از"
        '
        'CHB_Dore
        '
        Me.CHB_Dore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Dore.AutoSize = True
        Me.CHB_Dore.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Dore.IS_NextFocus = True
        Me.CHB_Dore.Location = New System.Drawing.Point(440, 276)
        Me.CHB_Dore.Name = "CHB_Dore"
        Me.CHB_Dore.Size = New System.Drawing.Size(91, 33)
        Me.CHB_Dore.TabIndex = 163
        Me.CHB_Dore.Text = "سال مالی:"
        Me.CHB_Dore.UseVisualStyleBackColor = False
        '
        'cmbDore
        '
        Me.cmbDore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDore.Enabled = False
        Me.cmbDore.FormattingEnabled = True
        Me.cmbDore.IS_NextFocus = True
        Me.cmbDore.Location = New System.Drawing.Point(214, 272)
        Me.cmbDore.Name = "cmbDore"
        Me.cmbDore.Size = New System.Drawing.Size(189, 37)
        Me.cmbDore.TabIndex = 164
        '
        'Z_Shobe2
        '
        Me.Z_Shobe2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Shobe2.Caption = ""
        Me.Z_Shobe2.Enabled = False
        Me.Z_Shobe2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Shobe2.ID = "0"
        Me.Z_Shobe2.IS_NextFocus = True
        Me.Z_Shobe2.Location = New System.Drawing.Point(12, 222)
        Me.Z_Shobe2.Name = "Z_Shobe2"
        Me.Z_Shobe2.Name_Code = "Code_Shobe"
        Me.Z_Shobe2.Name_Name = "Name_Shobe"
        Me.Z_Shobe2.Name_Table = "AT_Shobe"
        Me.Z_Shobe2.Noe_Form = Z_SH.Noe_RENMENO.T_Shobe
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
        Me.Z_Shobe1.Location = New System.Drawing.Point(214, 222)
        Me.Z_Shobe1.Name = "Z_Shobe1"
        Me.Z_Shobe1.Name_Code = "Code_Shobe"
        Me.Z_Shobe1.Name_Name = "Name_Shobe"
        Me.Z_Shobe1.Name_Table = "AT_Shobe"
        Me.Z_Shobe1.Noe_Form = Z_SH.Noe_RENMENO.T_Shobe
        Me.Z_Shobe1.NoeCode = 0
        Me.Z_Shobe1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Shobe1.SQL = Nothing
        Me.Z_Shobe1.TabIndex = 22
        '
        'Z_Vaziat2
        '
        Me.Z_Vaziat2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Vaziat2.Caption = "مرکز هزینه:"
        Me.Z_Vaziat2.Caption_Visible = False
        Me.Z_Vaziat2.Code = 0
        Me.Z_Vaziat2.Enabled = False
        Me.Z_Vaziat2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Vaziat2.ID = 102
        Me.Z_Vaziat2.IS_NextFocus = True
        Me.Z_Vaziat2.Location = New System.Drawing.Point(12, 173)
        Me.Z_Vaziat2.Name = "Z_Vaziat2"
        Me.Z_Vaziat2.Noe_Form = Z_Select.Noe_RENMENO.AT_Hazine
        Me.Z_Vaziat2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Vaziat2.SQL_Filter = Nothing
        Me.Z_Vaziat2.TabIndex = 20
        '
        'Z_Vaziat1
        '
        Me.Z_Vaziat1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Vaziat1.Caption = "مرکز هزینه:"
        Me.Z_Vaziat1.Caption_Visible = False
        Me.Z_Vaziat1.Code = 0
        Me.Z_Vaziat1.Enabled = False
        Me.Z_Vaziat1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Vaziat1.ID = 102
        Me.Z_Vaziat1.IS_NextFocus = True
        Me.Z_Vaziat1.Location = New System.Drawing.Point(214, 173)
        Me.Z_Vaziat1.Name = "Z_Vaziat1"
        Me.Z_Vaziat1.Noe_Form = Z_Select.Noe_RENMENO.AT_Hazine
        Me.Z_Vaziat1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Vaziat1.SQL_Filter = Nothing
        Me.Z_Vaziat1.TabIndex = 19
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
        Me.Z_Contact2.Noe_Form = Z_SH.Noe_RENMENO.T_Personel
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
        Me.Z_Contact1.Noe_Form = Z_SH.Noe_RENMENO.T_Personel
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
        Me.Z_Date2.Location = New System.Drawing.Point(12, 73)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(169, 36)
        Me.Z_Date2.TabIndex = 8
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
        Me.Z_Date1.Location = New System.Drawing.Point(214, 73)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(169, 36)
        Me.Z_Date1.TabIndex = 7
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'frm_G_Anbar
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(543, 391)
        Me.Controls.Add(Me.cmbDore)
        Me.Controls.Add(Me.CHB_Dore)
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
        Me.Controls.Add(Me.Z_Contact2)
        Me.Controls.Add(Me.Z_Contact1)
        Me.Controls.Add(Me.lblTa3)
        Me.Controls.Add(Me.lblTa1)
        Me.Controls.Add(Me.lblAz3)
        Me.Controls.Add(Me.CHB_Date)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.CHB_Contact)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblAz1)
        Me.DoubleBuffered = True
        Me.Name = "frm_G_Anbar"
        Me.Text = "گزارش اموال گردانی"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CHB_Contact As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents Z_Date2 As Z_Date
    Friend WithEvents CHB_Date As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz1 As System.Windows.Forms.Label
    Friend WithEvents lblAz3 As System.Windows.Forms.Label
    Friend WithEvents lblTa3 As System.Windows.Forms.Label
    Friend WithEvents lblTa1 As System.Windows.Forms.Label
    Friend WithEvents Z_Contact1 As Z_SH
    Friend WithEvents Z_Contact2 As Z_SH
    Friend WithEvents Z_Groh2 As RALVELIN.Tools.Z_Groh
    Friend WithEvents Z_Groh1 As RALVELIN.Tools.Z_Groh
    Friend WithEvents lblTa_Groh As System.Windows.Forms.Label
    Friend WithEvents lblAz_Groh As System.Windows.Forms.Label
    Friend WithEvents CHB_Groh As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Vaziat2 As Z_Select
    Friend WithEvents Z_Vaziat1 As Z_Select
    Friend WithEvents lblTa_Vaziat As System.Windows.Forms.Label
    Friend WithEvents CHB_Vaziat As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz_Vaziat As System.Windows.Forms.Label
    Friend WithEvents lblTa_Shobe As System.Windows.Forms.Label
    Friend WithEvents CHB_Shobe As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz_Shobe As System.Windows.Forms.Label
    Friend WithEvents Z_Shobe2 As Z_SH
    Friend WithEvents Z_Shobe1 As Z_SH
    Friend WithEvents cmdEstehlak As System.Windows.Forms.Button
    Friend WithEvents cmdReport_E As System.Windows.Forms.Button
    Friend WithEvents CHB_Dore As RALVELIN.Tools.Checkbox
    Friend WithEvents cmbDore As RALVELIN.Tools.ComboBox
End Class
