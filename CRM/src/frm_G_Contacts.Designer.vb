<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_G_Contacts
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdReport = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdEmail = New System.Windows.Forms.Button
        Me.cmdSMS = New System.Windows.Forms.Button
        Me.Cmd_Chart = New System.Windows.Forms.Button
        Me.Cmd_Chart_P = New System.Windows.Forms.Button
        Me.cmd_GIS = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CHB_Date_F = New RALVELIN.Tools.Checkbox
        Me.lblAz_F = New System.Windows.Forms.Label
        Me.lblTa_F = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ZZ_Etebar1 = New RALVELIN.Tools.Textbox
        Me.lblaz_Etebar = New System.Windows.Forms.Label
        Me.ZZ_Etebar2 = New RALVELIN.Tools.Textbox
        Me.lblTa_Etebar = New System.Windows.Forms.Label
        Me.CHB_Etebar = New RALVELIN.Tools.Checkbox
        Me.ZZ_Star1 = New RALVELIN.Tools.Textbox
        Me.lblAz_Star = New System.Windows.Forms.Label
        Me.CHB_Date_T = New RALVELIN.Tools.Checkbox
        Me.ZZ_Star2 = New RALVELIN.Tools.Textbox
        Me.lblTa_Star = New System.Windows.Forms.Label
        Me.lblAz_T = New System.Windows.Forms.Label
        Me.CHB_Star = New RALVELIN.Tools.Checkbox
        Me.lblTa_T = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CHB_Groh = New RALVELIN.Tools.Checkbox
        Me.ZZ_Groh = New RALVELIN.Tools.Z_Groh
        Me.CHB_Contact = New RALVELIN.Tools.Checkbox
        Me.CHB_Name = New RALVELIN.Tools.Checkbox
        Me.CHB_First = New RALVELIN.Tools.Checkbox
        Me.CHB_Madrak = New RALVELIN.Tools.Checkbox
        Me.CHB_Noe = New RALVELIN.Tools.Checkbox
        Me.ZZ_Noe = New RALVELIN.Tools.ComboBox
        Me.ZZ_Name = New RALVELIN.Tools.Textbox
        Me.CHB_Grade = New RALVELIN.Tools.Checkbox
        Me.CHB_Jop = New RALVELIN.Tools.Checkbox
        Me.CHB_City = New RALVELIN.Tools.Checkbox
        Me.CHB_Social = New RALVELIN.Tools.Checkbox
        Me.CHB_Camp = New RALVELIN.Tools.Checkbox
        Me.CHB_Moaref = New RALVELIN.Tools.Checkbox
        Me.CHB_Tamas = New RALVELIN.Tools.Checkbox
        Me.ZZ_Contact = New CRM.Z_SH
        Me.ZZ_Jop = New CRM.Z_Select_Report
        Me.ZZ_Grade = New CRM.Z_Select_Report
        Me.ZZ_City = New CRM.Z_Select_Report
        Me.ZZ_Madrak = New CRM.Z_Select_Report
        Me.ZZ_First = New CRM.Z_Select_Report
        Me.ZZ_Social = New CRM.Z_Select_Report
        Me.ZZ_Tamas = New CRM.Z_Select_Report
        Me.ZZ_Camp = New CRM.Z_SH
        Me.ZZ_Moaref = New CRM.Z_SH
        Me.ZZ_Date_T2 = New CRM.Z_Date
        Me.ZZ_Date_T1 = New CRM.Z_Date
        Me.ZZ_Date_F1 = New CRM.Z_Date
        Me.ZZ_Date_F2 = New CRM.Z_Date
        Me.Z_Costume1 = New CRM.Z_Costume
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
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
        Me.CmdReport.Location = New System.Drawing.Point(1066, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(75, 35)
        Me.CmdReport.TabIndex = 0
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهند شد")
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
        'cmdEmail
        '
        Me.cmdEmail.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEmail.Location = New System.Drawing.Point(225, 24)
        Me.cmdEmail.Name = "cmdEmail"
        Me.cmdEmail.Size = New System.Drawing.Size(90, 35)
        Me.cmdEmail.TabIndex = 2
        Me.cmdEmail.Text = "Email"
        Me.ToltHelp.SetToolTip(Me.cmdEmail, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ارسال ايميل")
        Me.cmdEmail.UseVisualStyleBackColor = False
        Me.cmdEmail.Visible = False
        '
        'cmdSMS
        '
        Me.cmdSMS.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSMS.Location = New System.Drawing.Point(129, 24)
        Me.cmdSMS.Name = "cmdSMS"
        Me.cmdSMS.Size = New System.Drawing.Size(90, 35)
        Me.cmdSMS.TabIndex = 3
        Me.cmdSMS.Text = "SMS"
        Me.ToltHelp.SetToolTip(Me.cmdSMS, "(Ctrl + M)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ارسال پيامك")
        Me.cmdSMS.UseVisualStyleBackColor = False
        '
        'Cmd_Chart
        '
        Me.Cmd_Chart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Chart.BackColor = My.MySettings.Default.cmd_BackColor
        Me.Cmd_Chart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Chart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Chart.Location = New System.Drawing.Point(988, 24)
        Me.Cmd_Chart.Name = "Cmd_Chart"
        Me.Cmd_Chart.Size = New System.Drawing.Size(72, 35)
        Me.Cmd_Chart.TabIndex = 1
        Me.Cmd_Chart.Text = "نمودار"
        Me.ToltHelp.SetToolTip(Me.Cmd_Chart, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهند شد")
        Me.Cmd_Chart.UseVisualStyleBackColor = False
        '
        'Cmd_Chart_P
        '
        Me.Cmd_Chart_P.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Chart_P.BackColor = My.MySettings.Default.cmd_BackColor
        Me.Cmd_Chart_P.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Chart_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Chart_P.Location = New System.Drawing.Point(885, 24)
        Me.Cmd_Chart_P.Name = "Cmd_Chart_P"
        Me.Cmd_Chart_P.Size = New System.Drawing.Size(97, 35)
        Me.Cmd_Chart_P.TabIndex = 5
        Me.Cmd_Chart_P.Text = "نمودار مبلغ"
        Me.ToltHelp.SetToolTip(Me.Cmd_Chart_P, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهند شد")
        Me.Cmd_Chart_P.UseVisualStyleBackColor = False
        '
        'cmd_GIS
        '
        Me.cmd_GIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_GIS.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmd_GIS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_GIS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_GIS.Location = New System.Drawing.Point(773, 24)
        Me.cmd_GIS.Name = "cmd_GIS"
        Me.cmd_GIS.Size = New System.Drawing.Size(106, 35)
        Me.cmd_GIS.TabIndex = 6
        Me.cmd_GIS.Text = "GIS"
        Me.ToltHelp.SetToolTip(Me.cmd_GIS, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهند شد")
        Me.cmd_GIS.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmd_GIS)
        Me.GroupBox1.Controls.Add(Me.Cmd_Chart_P)
        Me.GroupBox1.Controls.Add(Me.Cmd_Chart)
        Me.GroupBox1.Controls.Add(Me.cmdEmail)
        Me.GroupBox1.Controls.Add(Me.cmdSMS)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 668)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1147, 68)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'CHB_Date_F
        '
        Me.CHB_Date_F.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_F.IS_NextFocus = True
        Me.CHB_Date_F.Location = New System.Drawing.Point(436, 79)
        Me.CHB_Date_F.Name = "CHB_Date_F"
        Me.CHB_Date_F.Size = New System.Drawing.Size(127, 33)
        Me.CHB_Date_F.TabIndex = 3
        Me.CHB_Date_F.Text = "آخرین خرید:"
        Me.CHB_Date_F.UseVisualStyleBackColor = False
        '
        'lblAz_F
        '
        Me.lblAz_F.AutoSize = True
        Me.lblAz_F.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_F.Enabled = False
        Me.lblAz_F.Location = New System.Drawing.Point(418, 81)
        Me.lblAz_F.Name = "lblAz_F"
        Me.lblAz_F.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_F.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_F.TabIndex = 11
        Me.lblAz_F.Text = "از"
        '
        'lblTa_F
        '
        Me.lblTa_F.AutoSize = True
        Me.lblTa_F.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_F.Enabled = False
        Me.lblTa_F.Location = New System.Drawing.Point(256, 81)
        Me.lblTa_F.Name = "lblTa_F"
        Me.lblTa_F.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_F.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_F.TabIndex = 13
        Me.lblTa_F.Text = "تا"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(596, 522)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CHB_Groh)
        Me.TabPage1.Controls.Add(Me.ZZ_Contact)
        Me.TabPage1.Controls.Add(Me.ZZ_Jop)
        Me.TabPage1.Controls.Add(Me.ZZ_Groh)
        Me.TabPage1.Controls.Add(Me.ZZ_Grade)
        Me.TabPage1.Controls.Add(Me.CHB_Noe)
        Me.TabPage1.Controls.Add(Me.ZZ_City)
        Me.TabPage1.Controls.Add(Me.CHB_Madrak)
        Me.TabPage1.Controls.Add(Me.CHB_Contact)
        Me.TabPage1.Controls.Add(Me.ZZ_Noe)
        Me.TabPage1.Controls.Add(Me.CHB_City)
        Me.TabPage1.Controls.Add(Me.ZZ_Madrak)
        Me.TabPage1.Controls.Add(Me.CHB_Name)
        Me.TabPage1.Controls.Add(Me.ZZ_Name)
        Me.TabPage1.Controls.Add(Me.CHB_Jop)
        Me.TabPage1.Controls.Add(Me.CHB_First)
        Me.TabPage1.Controls.Add(Me.CHB_Grade)
        Me.TabPage1.Controls.Add(Me.ZZ_First)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(588, 480)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "عمومی"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ZZ_Etebar1)
        Me.TabPage3.Controls.Add(Me.lblaz_Etebar)
        Me.TabPage3.Controls.Add(Me.CHB_Social)
        Me.TabPage3.Controls.Add(Me.ZZ_Etebar2)
        Me.TabPage3.Controls.Add(Me.CHB_Camp)
        Me.TabPage3.Controls.Add(Me.lblTa_Etebar)
        Me.TabPage3.Controls.Add(Me.CHB_Moaref)
        Me.TabPage3.Controls.Add(Me.CHB_Etebar)
        Me.TabPage3.Controls.Add(Me.CHB_Tamas)
        Me.TabPage3.Controls.Add(Me.ZZ_Star1)
        Me.TabPage3.Controls.Add(Me.lblAz_Star)
        Me.TabPage3.Controls.Add(Me.CHB_Date_T)
        Me.TabPage3.Controls.Add(Me.ZZ_Star2)
        Me.TabPage3.Controls.Add(Me.lblTa_Star)
        Me.TabPage3.Controls.Add(Me.lblAz_T)
        Me.TabPage3.Controls.Add(Me.CHB_Star)
        Me.TabPage3.Controls.Add(Me.lblTa_T)
        Me.TabPage3.Controls.Add(Me.lblAz_F)
        Me.TabPage3.Controls.Add(Me.lblTa_F)
        Me.TabPage3.Controls.Add(Me.CHB_Date_F)
        Me.TabPage3.Controls.Add(Me.ZZ_Social)
        Me.TabPage3.Controls.Add(Me.ZZ_Tamas)
        Me.TabPage3.Controls.Add(Me.ZZ_Camp)
        Me.TabPage3.Controls.Add(Me.ZZ_Moaref)
        Me.TabPage3.Controls.Add(Me.ZZ_Date_T2)
        Me.TabPage3.Controls.Add(Me.ZZ_Date_T1)
        Me.TabPage3.Controls.Add(Me.ZZ_Date_F1)
        Me.TabPage3.Controls.Add(Me.ZZ_Date_F2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(588, 480)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "سایر"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ZZ_Etebar1
        '
        Me.ZZ_Etebar1.Enabled = False
        Me.ZZ_Etebar1.IS_NextFocus = True
        Me.ZZ_Etebar1.IS_No_Clear = False
        Me.ZZ_Etebar1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Etebar1.IS_Validate = True
        Me.ZZ_Etebar1.Location = New System.Drawing.Point(279, 181)
        Me.ZZ_Etebar1.MaxLength = 8
        Me.ZZ_Etebar1.Name = "ZZ_Etebar1"
        Me.ZZ_Etebar1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Etebar1.TabIndex = 124
        Me.ZZ_Etebar1.Text = "0"
        Me.ZZ_Etebar1.Value = CType(0, Long)
        '
        'lblaz_Etebar
        '
        Me.lblaz_Etebar.AutoSize = True
        Me.lblaz_Etebar.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_Etebar.Enabled = False
        Me.lblaz_Etebar.Location = New System.Drawing.Point(418, 185)
        Me.lblaz_Etebar.Name = "lblaz_Etebar"
        Me.lblaz_Etebar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_Etebar.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_Etebar.TabIndex = 126
        Me.lblaz_Etebar.Text = "از"
        '
        'ZZ_Etebar2
        '
        Me.ZZ_Etebar2.Enabled = False
        Me.ZZ_Etebar2.IS_NextFocus = True
        Me.ZZ_Etebar2.IS_No_Clear = False
        Me.ZZ_Etebar2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Etebar2.IS_Validate = True
        Me.ZZ_Etebar2.Location = New System.Drawing.Point(119, 181)
        Me.ZZ_Etebar2.MaxLength = 9
        Me.ZZ_Etebar2.Name = "ZZ_Etebar2"
        Me.ZZ_Etebar2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Etebar2.TabIndex = 125
        Me.ZZ_Etebar2.Text = "0"
        Me.ZZ_Etebar2.Value = CType(0, Long)
        '
        'lblTa_Etebar
        '
        Me.lblTa_Etebar.AutoSize = True
        Me.lblTa_Etebar.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Etebar.Enabled = False
        Me.lblTa_Etebar.Location = New System.Drawing.Point(256, 185)
        Me.lblTa_Etebar.Name = "lblTa_Etebar"
        Me.lblTa_Etebar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Etebar.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Etebar.TabIndex = 127
        Me.lblTa_Etebar.Text = "تا"
        '
        'CHB_Etebar
        '
        Me.CHB_Etebar.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Etebar.IS_NextFocus = True
        Me.CHB_Etebar.Location = New System.Drawing.Point(451, 183)
        Me.CHB_Etebar.Name = "CHB_Etebar"
        Me.CHB_Etebar.Size = New System.Drawing.Size(112, 33)
        Me.CHB_Etebar.TabIndex = 123
        Me.CHB_Etebar.Text = "اعتبار:"
        Me.CHB_Etebar.UseVisualStyleBackColor = False
        '
        'ZZ_Star1
        '
        Me.ZZ_Star1.Enabled = False
        Me.ZZ_Star1.IS_NextFocus = True
        Me.ZZ_Star1.IS_No_Clear = False
        Me.ZZ_Star1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Star1.IS_Validate = True
        Me.ZZ_Star1.Location = New System.Drawing.Point(279, 133)
        Me.ZZ_Star1.MaxLength = 8
        Me.ZZ_Star1.Name = "ZZ_Star1"
        Me.ZZ_Star1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Star1.TabIndex = 7
        Me.ZZ_Star1.Text = "0"
        Me.ZZ_Star1.Value = CType(0, Long)
        '
        'lblAz_Star
        '
        Me.lblAz_Star.AutoSize = True
        Me.lblAz_Star.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Star.Enabled = False
        Me.lblAz_Star.Location = New System.Drawing.Point(418, 137)
        Me.lblAz_Star.Name = "lblAz_Star"
        Me.lblAz_Star.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Star.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Star.TabIndex = 121
        Me.lblAz_Star.Text = "از"
        '
        'CHB_Date_T
        '
        Me.CHB_Date_T.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_T.IS_NextFocus = True
        Me.CHB_Date_T.Location = New System.Drawing.Point(451, 23)
        Me.CHB_Date_T.Name = "CHB_Date_T"
        Me.CHB_Date_T.Size = New System.Drawing.Size(112, 33)
        Me.CHB_Date_T.TabIndex = 0
        Me.CHB_Date_T.Text = "تاریخ تولد:"
        Me.CHB_Date_T.UseVisualStyleBackColor = False
        '
        'ZZ_Star2
        '
        Me.ZZ_Star2.Enabled = False
        Me.ZZ_Star2.IS_NextFocus = True
        Me.ZZ_Star2.IS_No_Clear = False
        Me.ZZ_Star2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.ZZ_Star2.IS_Validate = True
        Me.ZZ_Star2.Location = New System.Drawing.Point(119, 133)
        Me.ZZ_Star2.MaxLength = 9
        Me.ZZ_Star2.Name = "ZZ_Star2"
        Me.ZZ_Star2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Star2.TabIndex = 8
        Me.ZZ_Star2.Text = "0"
        Me.ZZ_Star2.Value = CType(0, Long)
        '
        'lblTa_Star
        '
        Me.lblTa_Star.AutoSize = True
        Me.lblTa_Star.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Star.Enabled = False
        Me.lblTa_Star.Location = New System.Drawing.Point(256, 137)
        Me.lblTa_Star.Name = "lblTa_Star"
        Me.lblTa_Star.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Star.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Star.TabIndex = 122
        Me.lblTa_Star.Text = "تا"
        '
        'lblAz_T
        '
        Me.lblAz_T.AutoSize = True
        Me.lblAz_T.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_T.Enabled = False
        Me.lblAz_T.Location = New System.Drawing.Point(418, 25)
        Me.lblAz_T.Name = "lblAz_T"
        Me.lblAz_T.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_T.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_T.TabIndex = 116
        Me.lblAz_T.Text = "از"
        '
        'CHB_Star
        '
        Me.CHB_Star.AutoSize = True
        Me.CHB_Star.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Star.IS_NextFocus = True
        Me.CHB_Star.Location = New System.Drawing.Point(454, 135)
        Me.CHB_Star.Name = "CHB_Star"
        Me.CHB_Star.Size = New System.Drawing.Size(109, 33)
        Me.CHB_Star.TabIndex = 6
        Me.CHB_Star.Text = "تعداد ستاره:"
        Me.CHB_Star.UseVisualStyleBackColor = False
        '
        'lblTa_T
        '
        Me.lblTa_T.AutoSize = True
        Me.lblTa_T.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_T.Enabled = False
        Me.lblTa_T.Location = New System.Drawing.Point(256, 25)
        Me.lblTa_T.Name = "lblTa_T"
        Me.lblTa_T.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_T.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_T.TabIndex = 117
        Me.lblTa_T.Text = "تا"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Z_Costume1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(588, 480)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "اطلاعات سفارشی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CHB_Groh
        '
        Me.CHB_Groh.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Groh.IS_NextFocus = True
        Me.CHB_Groh.Location = New System.Drawing.Point(301, 349)
        Me.CHB_Groh.Name = "CHB_Groh"
        Me.CHB_Groh.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Groh.TabIndex = 19
        Me.CHB_Groh.Text = "گروه:"
        Me.CHB_Groh.UseVisualStyleBackColor = False
        '
        'ZZ_Groh
        '
        Me.ZZ_Groh.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Groh.Caption = "گروه:"
        Me.ZZ_Groh.Caption_Visible = False
        Me.ZZ_Groh.Enabled = False
        Me.ZZ_Groh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Groh.Get_Funtcion = "Get_G_Groh(@)"
        Me.ZZ_Groh.ID = ""
        Me.ZZ_Groh.IS_NextFocus = True
        Me.ZZ_Groh.Location = New System.Drawing.Point(6, 349)
        Me.ZZ_Groh.Name = "ZZ_Groh"
        Me.ZZ_Groh.Noe_List = CRM.Z_MVC.MVC_Classes.List_Type.Select_One
        Me.ZZ_Groh.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Groh.TabIndex = 20
        Me.ZZ_Groh.Value = ""
        Me.ZZ_Groh.zCode_C_GH = "Code_GH"
        Me.ZZ_Groh.zName_Table = "G_Groh"
        '
        'CHB_Contact
        '
        Me.CHB_Contact.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Contact.IS_NextFocus = True
        Me.CHB_Contact.Location = New System.Drawing.Point(303, 23)
        Me.CHB_Contact.Name = "CHB_Contact"
        Me.CHB_Contact.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Contact.TabIndex = 0
        Me.CHB_Contact.Text = "مخاطب:"
        Me.CHB_Contact.UseVisualStyleBackColor = False
        '
        'CHB_Name
        '
        Me.CHB_Name.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Name.IS_NextFocus = True
        Me.CHB_Name.Location = New System.Drawing.Point(303, 69)
        Me.CHB_Name.Name = "CHB_Name"
        Me.CHB_Name.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Name.TabIndex = 2
        Me.CHB_Name.Text = "نام مخاطب:"
        Me.CHB_Name.UseVisualStyleBackColor = False
        '
        'CHB_First
        '
        Me.CHB_First.BackColor = System.Drawing.Color.Transparent
        Me.CHB_First.IS_NextFocus = True
        Me.CHB_First.Location = New System.Drawing.Point(303, 301)
        Me.CHB_First.Name = "CHB_First"
        Me.CHB_First.Size = New System.Drawing.Size(146, 33)
        Me.CHB_First.TabIndex = 12
        Me.CHB_First.Text = "نحوه آشنایی:"
        Me.CHB_First.UseVisualStyleBackColor = False
        '
        'CHB_Madrak
        '
        Me.CHB_Madrak.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Madrak.IS_NextFocus = True
        Me.CHB_Madrak.Location = New System.Drawing.Point(303, 115)
        Me.CHB_Madrak.Name = "CHB_Madrak"
        Me.CHB_Madrak.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Madrak.TabIndex = 4
        Me.CHB_Madrak.Text = "مدرک تحصیلی:"
        Me.CHB_Madrak.UseVisualStyleBackColor = False
        '
        'CHB_Noe
        '
        Me.CHB_Noe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Noe.IS_NextFocus = True
        Me.CHB_Noe.Location = New System.Drawing.Point(303, 397)
        Me.CHB_Noe.Name = "CHB_Noe"
        Me.CHB_Noe.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Noe.TabIndex = 17
        Me.CHB_Noe.Text = "نوع مشتری:"
        Me.CHB_Noe.UseVisualStyleBackColor = False
        '
        'ZZ_Noe
        '
        Me.ZZ_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZZ_Noe.Enabled = False
        Me.ZZ_Noe.FormattingEnabled = True
        Me.ZZ_Noe.IS_NextFocus = True
        Me.ZZ_Noe.Items.AddRange(New Object() {"قیمت جزء", "قیمت ویژه", "قیمت کلی", "قیمت متفرقه"})
        Me.ZZ_Noe.Location = New System.Drawing.Point(6, 396)
        Me.ZZ_Noe.Name = "ZZ_Noe"
        Me.ZZ_Noe.Size = New System.Drawing.Size(291, 37)
        Me.ZZ_Noe.TabIndex = 18
        Me.ZZ_Noe.Value = -1
        '
        'ZZ_Name
        '
        Me.ZZ_Name.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Name.Enabled = False
        Me.ZZ_Name.IS_NextFocus = True
        Me.ZZ_Name.IS_No_Clear = False
        Me.ZZ_Name.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.ZZ_Name.IS_Validate = False
        Me.ZZ_Name.Location = New System.Drawing.Point(6, 67)
        Me.ZZ_Name.MaxLength = 200
        Me.ZZ_Name.Name = "ZZ_Name"
        Me.ZZ_Name.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Name.TabIndex = 3
        Me.ZZ_Name.Value = ""
        '
        'CHB_Grade
        '
        Me.CHB_Grade.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Grade.IS_NextFocus = True
        Me.CHB_Grade.Location = New System.Drawing.Point(303, 253)
        Me.CHB_Grade.Name = "CHB_Grade"
        Me.CHB_Grade.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Grade.TabIndex = 10
        Me.CHB_Grade.Text = "گرید:"
        Me.CHB_Grade.UseVisualStyleBackColor = False
        '
        'CHB_Jop
        '
        Me.CHB_Jop.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Jop.IS_NextFocus = True
        Me.CHB_Jop.Location = New System.Drawing.Point(303, 207)
        Me.CHB_Jop.Name = "CHB_Jop"
        Me.CHB_Jop.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Jop.TabIndex = 8
        Me.CHB_Jop.Text = "شغل:"
        Me.CHB_Jop.UseVisualStyleBackColor = False
        '
        'CHB_City
        '
        Me.CHB_City.BackColor = System.Drawing.Color.Transparent
        Me.CHB_City.IS_NextFocus = True
        Me.CHB_City.Location = New System.Drawing.Point(303, 161)
        Me.CHB_City.Name = "CHB_City"
        Me.CHB_City.Size = New System.Drawing.Size(146, 31)
        Me.CHB_City.TabIndex = 6
        Me.CHB_City.Text = "شهر:"
        Me.CHB_City.UseVisualStyleBackColor = False
        '
        'CHB_Social
        '
        Me.CHB_Social.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Social.IS_NextFocus = True
        Me.CHB_Social.Location = New System.Drawing.Point(315, 380)
        Me.CHB_Social.Name = "CHB_Social"
        Me.CHB_Social.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Social.TabIndex = 17
        Me.CHB_Social.Text = "شبکه های اجتماعی:"
        Me.CHB_Social.UseVisualStyleBackColor = False
        '
        'CHB_Camp
        '
        Me.CHB_Camp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CHB_Camp.IS_NextFocus = True
        Me.CHB_Camp.Location = New System.Drawing.Point(315, 268)
        Me.CHB_Camp.Name = "CHB_Camp"
        Me.CHB_Camp.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Camp.TabIndex = 13
        Me.CHB_Camp.Text = "کمپین:"
        Me.CHB_Camp.UseVisualStyleBackColor = True
        '
        'CHB_Moaref
        '
        Me.CHB_Moaref.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CHB_Moaref.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Moaref.IS_NextFocus = True
        Me.CHB_Moaref.Location = New System.Drawing.Point(315, 220)
        Me.CHB_Moaref.Name = "CHB_Moaref"
        Me.CHB_Moaref.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Moaref.TabIndex = 11
        Me.CHB_Moaref.Text = "معرف:"
        Me.CHB_Moaref.UseVisualStyleBackColor = False
        '
        'CHB_Tamas
        '
        Me.CHB_Tamas.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Tamas.IS_NextFocus = True
        Me.CHB_Tamas.Location = New System.Drawing.Point(315, 332)
        Me.CHB_Tamas.Name = "CHB_Tamas"
        Me.CHB_Tamas.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Tamas.TabIndex = 15
        Me.CHB_Tamas.Text = "شیوه ترجیحی تماس:"
        Me.CHB_Tamas.UseVisualStyleBackColor = False
        '
        'ZZ_Contact
        '
        Me.ZZ_Contact.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ZZ_Contact.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Contact.Caption = ""
        Me.ZZ_Contact.Enabled = False
        Me.ZZ_Contact.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Contact.ID = "0"
        Me.ZZ_Contact.IS_NextFocus = True
        Me.ZZ_Contact.Kala_NoeCode = 0
        Me.ZZ_Contact.Location = New System.Drawing.Point(6, 4)
        Me.ZZ_Contact.Name = "ZZ_Contact"
        Me.ZZ_Contact.Name_Code = "Code_Contacts"
        Me.ZZ_Contact.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Contact.Name_Table = "C_Contacts"
        Me.ZZ_Contact.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contacts
        Me.ZZ_Contact.NoeCode = 0
        Me.ZZ_Contact.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Contact.SQL = Nothing
        Me.ZZ_Contact.TabIndex = 1
        Me.ZZ_Contact.Value = CType(0, Long)
        '
        'ZZ_Jop
        '
        Me.ZZ_Jop.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Jop.Caption = "شغل:"
        Me.ZZ_Jop.Enabled = False
        Me.ZZ_Jop.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Jop.IS_NextFocus = True
        Me.ZZ_Jop.Location = New System.Drawing.Point(6, 208)
        Me.ZZ_Jop.Name = "ZZ_Jop"
        Me.ZZ_Jop.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Jop_C
        Me.ZZ_Jop.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Jop.SQL_Filter = Nothing
        Me.ZZ_Jop.TabIndex = 9
        '
        'ZZ_Grade
        '
        Me.ZZ_Grade.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Grade.Caption = "گرید:"
        Me.ZZ_Grade.Enabled = False
        Me.ZZ_Grade.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Grade.IS_NextFocus = True
        Me.ZZ_Grade.Location = New System.Drawing.Point(6, 255)
        Me.ZZ_Grade.Name = "ZZ_Grade"
        Me.ZZ_Grade.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Jygah_shaghli
        Me.ZZ_Grade.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Grade.SQL_Filter = Nothing
        Me.ZZ_Grade.TabIndex = 11
        '
        'ZZ_City
        '
        Me.ZZ_City.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_City.Caption = "شهر:"
        Me.ZZ_City.Enabled = False
        Me.ZZ_City.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_City.IS_NextFocus = True
        Me.ZZ_City.Location = New System.Drawing.Point(6, 161)
        Me.ZZ_City.Name = "ZZ_City"
        Me.ZZ_City.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.City_C
        Me.ZZ_City.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_City.SQL_Filter = Nothing
        Me.ZZ_City.TabIndex = 7
        '
        'ZZ_Madrak
        '
        Me.ZZ_Madrak.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Madrak.Caption = "مدرک تحصیلی:"
        Me.ZZ_Madrak.Enabled = False
        Me.ZZ_Madrak.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Madrak.IS_NextFocus = True
        Me.ZZ_Madrak.Location = New System.Drawing.Point(6, 114)
        Me.ZZ_Madrak.Name = "ZZ_Madrak"
        Me.ZZ_Madrak.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Madrak
        Me.ZZ_Madrak.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Madrak.SQL_Filter = Nothing
        Me.ZZ_Madrak.TabIndex = 5
        '
        'ZZ_First
        '
        Me.ZZ_First.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_First.Caption = "نحوه آشنایی:"
        Me.ZZ_First.Enabled = False
        Me.ZZ_First.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_First.IS_NextFocus = True
        Me.ZZ_First.Location = New System.Drawing.Point(6, 302)
        Me.ZZ_First.Name = "ZZ_First"
        Me.ZZ_First.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Gheshre_Aval
        Me.ZZ_First.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_First.SQL_Filter = Nothing
        Me.ZZ_First.TabIndex = 13
        '
        'ZZ_Social
        '
        Me.ZZ_Social.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Social.Caption = "شیوه ترجیحی تماس:"
        Me.ZZ_Social.Enabled = False
        Me.ZZ_Social.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Social.IS_NextFocus = True
        Me.ZZ_Social.Location = New System.Drawing.Point(20, 376)
        Me.ZZ_Social.Name = "ZZ_Social"
        Me.ZZ_Social.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Social_Net
        Me.ZZ_Social.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Social.SQL_Filter = Nothing
        Me.ZZ_Social.TabIndex = 18
        '
        'ZZ_Tamas
        '
        Me.ZZ_Tamas.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Tamas.Caption = "شیوه ترجیحی تماس:"
        Me.ZZ_Tamas.Enabled = False
        Me.ZZ_Tamas.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Tamas.IS_NextFocus = True
        Me.ZZ_Tamas.Location = New System.Drawing.Point(20, 329)
        Me.ZZ_Tamas.Name = "ZZ_Tamas"
        Me.ZZ_Tamas.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Tamas_Ba_C
        Me.ZZ_Tamas.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Tamas.SQL_Filter = Nothing
        Me.ZZ_Tamas.TabIndex = 16
        '
        'ZZ_Camp
        '
        Me.ZZ_Camp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ZZ_Camp.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Camp.Caption = ""
        Me.ZZ_Camp.Enabled = False
        Me.ZZ_Camp.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Camp.ID = "0"
        Me.ZZ_Camp.IS_NextFocus = True
        Me.ZZ_Camp.Kala_NoeCode = 0
        Me.ZZ_Camp.Location = New System.Drawing.Point(20, 266)
        Me.ZZ_Camp.Name = "ZZ_Camp"
        Me.ZZ_Camp.Name_Code = "Code_Campaign"
        Me.ZZ_Camp.Name_Name = "Name_Campaign"
        Me.ZZ_Camp.Name_Table = "C_Campaign"
        Me.ZZ_Camp.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Campaigns
        Me.ZZ_Camp.NoeCode = 0
        Me.ZZ_Camp.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Camp.SQL = Nothing
        Me.ZZ_Camp.TabIndex = 14
        Me.ZZ_Camp.Value = CType(0, Long)
        '
        'ZZ_Moaref
        '
        Me.ZZ_Moaref.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ZZ_Moaref.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Moaref.Caption = ""
        Me.ZZ_Moaref.Enabled = False
        Me.ZZ_Moaref.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Moaref.ID = "0"
        Me.ZZ_Moaref.IS_NextFocus = True
        Me.ZZ_Moaref.Kala_NoeCode = 0
        Me.ZZ_Moaref.Location = New System.Drawing.Point(20, 219)
        Me.ZZ_Moaref.Name = "ZZ_Moaref"
        Me.ZZ_Moaref.Name_Code = "Code_Contacts"
        Me.ZZ_Moaref.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Moaref.Name_Table = "C_Contacts"
        Me.ZZ_Moaref.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contacts
        Me.ZZ_Moaref.NoeCode = 0
        Me.ZZ_Moaref.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Moaref.SQL = Nothing
        Me.ZZ_Moaref.TabIndex = 12
        Me.ZZ_Moaref.Value = CType(0, Long)
        '
        'ZZ_Date_T2
        '
        Me.ZZ_Date_T2.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_T2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_T2.Enabled = False
        Me.ZZ_Date_T2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_T2.IS_NextFocus = True
        Me.ZZ_Date_T2.Location = New System.Drawing.Point(119, 21)
        Me.ZZ_Date_T2.Name = "ZZ_Date_T2"
        Me.ZZ_Date_T2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_T2.TabIndex = 2
        Me.ZZ_Date_T2.Value = "1387/01/01"
        Me.ZZ_Date_T2.Z_IS_No_Roz = False
        Me.ZZ_Date_T2.z_IS_No_Sale = True
        '
        'ZZ_Date_T1
        '
        Me.ZZ_Date_T1.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_T1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_T1.Enabled = False
        Me.ZZ_Date_T1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_T1.IS_NextFocus = True
        Me.ZZ_Date_T1.Location = New System.Drawing.Point(279, 21)
        Me.ZZ_Date_T1.Name = "ZZ_Date_T1"
        Me.ZZ_Date_T1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_T1.TabIndex = 1
        Me.ZZ_Date_T1.Value = "1387/01/01"
        Me.ZZ_Date_T1.Z_IS_No_Roz = False
        Me.ZZ_Date_T1.z_IS_No_Sale = True
        '
        'ZZ_Date_F1
        '
        Me.ZZ_Date_F1.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_F1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_F1.Enabled = False
        Me.ZZ_Date_F1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_F1.IS_NextFocus = True
        Me.ZZ_Date_F1.Location = New System.Drawing.Point(279, 77)
        Me.ZZ_Date_F1.Name = "ZZ_Date_F1"
        Me.ZZ_Date_F1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_F1.TabIndex = 4
        Me.ZZ_Date_F1.Value = "1387/01/01"
        Me.ZZ_Date_F1.Z_IS_No_Roz = False
        Me.ZZ_Date_F1.z_IS_No_Sale = True
        '
        'ZZ_Date_F2
        '
        Me.ZZ_Date_F2.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_F2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_F2.Enabled = False
        Me.ZZ_Date_F2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_F2.IS_NextFocus = True
        Me.ZZ_Date_F2.Location = New System.Drawing.Point(119, 77)
        Me.ZZ_Date_F2.Name = "ZZ_Date_F2"
        Me.ZZ_Date_F2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_F2.TabIndex = 5
        Me.ZZ_Date_F2.Value = "1387/01/01"
        Me.ZZ_Date_F2.Z_IS_No_Roz = False
        Me.ZZ_Date_F2.z_IS_No_Sale = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(6, 3)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "S_Tamas"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(574, 471)
        Me.Z_Costume1.TabIndex = 2
        '
        'frm_G_Contacts
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1164, 744)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Name = "frm_G_Contacts"
        Me.Text = "گزارش مخاطبین"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents ZZ_Date_F1 As CRM.Z_Date
    Friend WithEvents ZZ_Date_F2 As CRM.Z_Date
    Friend WithEvents CHB_Date_F As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz_F As System.Windows.Forms.Label
    Friend WithEvents lblTa_F As System.Windows.Forms.Label
    Friend WithEvents cmdEmail As System.Windows.Forms.Button
    Friend WithEvents cmdSMS As System.Windows.Forms.Button
    Friend WithEvents Cmd_Chart As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Costume1 As CRM.Z_Costume
    Friend WithEvents CHB_Tamas As RALVELIN.Tools.Checkbox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ZZ_Noe As RALVELIN.Tools.ComboBox
    Friend WithEvents CHB_Camp As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Camp As CRM.Z_SH
    Friend WithEvents CHB_Moaref As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Moaref As CRM.Z_SH
    Friend WithEvents CHB_Noe As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Tamas As CRM.Z_Select_Report
    Friend WithEvents CHB_Social As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Date_T1 As CRM.Z_Date
    Friend WithEvents CHB_Date_T As RALVELIN.Tools.Checkbox
    Friend WithEvents lblTa_T As System.Windows.Forms.Label
    Friend WithEvents lblAz_T As System.Windows.Forms.Label
    Friend WithEvents ZZ_Date_T2 As CRM.Z_Date
    Friend WithEvents ZZ_Star1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Star As System.Windows.Forms.Label
    Friend WithEvents ZZ_Star2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Star As System.Windows.Forms.Label
    Friend WithEvents CHB_Star As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Social As CRM.Z_Select_Report
    Friend WithEvents Cmd_Chart_P As System.Windows.Forms.Button
    Friend WithEvents cmd_GIS As System.Windows.Forms.Button
    Friend WithEvents ZZ_Contact As CRM.Z_SH
    Friend WithEvents CHB_Contact As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Name As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_First As CRM.Z_Select_Report
    Friend WithEvents CHB_First As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Madrak As CRM.Z_Select_Report
    Friend WithEvents CHB_Madrak As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Jop As CRM.Z_Select_Report
    Friend WithEvents ZZ_Grade As CRM.Z_Select_Report
    Friend WithEvents ZZ_City As CRM.Z_Select_Report
    Friend WithEvents ZZ_Name As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Grade As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Jop As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_City As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Etebar1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Etebar As System.Windows.Forms.Label
    Friend WithEvents ZZ_Etebar2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Etebar As System.Windows.Forms.Label
    Friend WithEvents CHB_Etebar As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Groh As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Groh As RALVELIN.Tools.Z_Groh

End Class
