<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_G_Contact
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
        Me.Cmd_Chart = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CHB_Contact = New RALVELIN.Tools.Checkbox()
        Me.CHB_Date = New RALVELIN.Tools.Checkbox()
        Me.lblAz3 = New System.Windows.Forms.Label()
        Me.lblTa3 = New System.Windows.Forms.Label()
        Me.lblTa10 = New System.Windows.Forms.Label()
        Me.CHB_Tabaghe = New RALVELIN.Tools.Checkbox()
        Me.lblaz10 = New System.Windows.Forms.Label()
        Me.lblTa11 = New System.Windows.Forms.Label()
        Me.CHB_Vahed = New RALVELIN.Tools.Checkbox()
        Me.lblaz11 = New System.Windows.Forms.Label()
        Me.CHB_Reval = New RALVELIN.Tools.Checkbox()
        Me.txtLine1 = New RALVELIN.Tools.Textbox()
        Me.txtLine2 = New RALVELIN.Tools.Textbox()
        Me.txtTime2 = New RALVELIN.Tools.Textbox()
        Me.txtTime1 = New RALVELIN.Tools.Textbox()
        Me.CMB_Noe = New RALVELIN.Tools.ComboBox()
        Me.Z_Contact1 = New CallerID.Z_SH()
        Me.Z_Date2 = New CallerID.Z_Date()
        Me.Z_Date1 = New CallerID.Z_Date()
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
        Me.CmdReport.Location = New System.Drawing.Point(451, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 1
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بع" & _
                "د از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهن" & _
                "د شد")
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
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فر" & _
                "م" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'Cmd_Chart
        '
        Me.Cmd_Chart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmd_Chart.BackColor = My.MySettings.Default.cmd_BackColor
        Me.Cmd_Chart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cmd_Chart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cmd_Chart.Location = New System.Drawing.Point(317, 24)
        Me.Cmd_Chart.Name = "Cmd_Chart"
        Me.Cmd_Chart.Size = New System.Drawing.Size(124, 35)
        Me.Cmd_Chart.TabIndex = 8
        Me.Cmd_Chart.Text = "گزارش نموداری"
        Me.ToltHelp.SetToolTip(Me.Cmd_Chart, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بع" & _
                "د از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آماده خواهن" & _
                "د شد")
        Me.Cmd_Chart.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Cmd_Chart)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 267)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 68)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'CHB_Contact
        '
        Me.CHB_Contact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Contact.AutoSize = True
        Me.CHB_Contact.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Contact.IS_NextFocus = True
        Me.CHB_Contact.Location = New System.Drawing.Point(478, 26)
        Me.CHB_Contact.Name = "CHB_Contact"
        Me.CHB_Contact.Size = New System.Drawing.Size(85, 33)
        Me.CHB_Contact.TabIndex = 0
        Me.CHB_Contact.Text = "مخاطب:"
        Me.CHB_Contact.UseVisualStyleBackColor = False
        '
        'CHB_Date
        '
        Me.CHB_Date.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Date.AutoSize = True
        Me.CHB_Date.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date.IS_NextFocus = True
        Me.CHB_Date.Location = New System.Drawing.Point(458, 76)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(105, 33)
        Me.CHB_Date.TabIndex = 2
        Me.CHB_Date.Text = "تاريخ تماس:"
        Me.CHB_Date.UseVisualStyleBackColor = False
        '
        'lblAz3
        '
        Me.lblAz3.AutoSize = True
        Me.lblAz3.BackColor = System.Drawing.Color.Transparent
        Me.lblAz3.Enabled = False
        Me.lblAz3.Location = New System.Drawing.Point(379, 78)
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
        Me.lblTa3.Location = New System.Drawing.Point(182, 78)
        Me.lblTa3.Name = "lblTa3"
        Me.lblTa3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa3.Size = New System.Drawing.Size(22, 29)
        Me.lblTa3.TabIndex = 34
        Me.lblTa3.Text = "تا"
        '
        'lblTa10
        '
        Me.lblTa10.AutoSize = True
        Me.lblTa10.BackColor = System.Drawing.Color.Transparent
        Me.lblTa10.Enabled = False
        Me.lblTa10.Location = New System.Drawing.Point(182, 124)
        Me.lblTa10.Name = "lblTa10"
        Me.lblTa10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa10.Size = New System.Drawing.Size(22, 29)
        Me.lblTa10.TabIndex = 78
        Me.lblTa10.Text = "تا"
        '
        'CHB_Tabaghe
        '
        Me.CHB_Tabaghe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Tabaghe.AutoSize = True
        Me.CHB_Tabaghe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Tabaghe.IS_NextFocus = True
        Me.CHB_Tabaghe.Location = New System.Drawing.Point(464, 122)
        Me.CHB_Tabaghe.Name = "CHB_Tabaghe"
        Me.CHB_Tabaghe.Size = New System.Drawing.Size(99, 33)
        Me.CHB_Tabaghe.TabIndex = 5
        Me.CHB_Tabaghe.Text = "شماره خط:"
        Me.CHB_Tabaghe.UseVisualStyleBackColor = False
        '
        'lblaz10
        '
        Me.lblaz10.AutoSize = True
        Me.lblaz10.BackColor = System.Drawing.Color.Transparent
        Me.lblaz10.Enabled = False
        Me.lblaz10.Location = New System.Drawing.Point(379, 124)
        Me.lblaz10.Name = "lblaz10"
        Me.lblaz10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz10.Size = New System.Drawing.Size(23, 29)
        Me.lblaz10.TabIndex = 76
        Me.lblaz10.Text = "از"
        '
        'lblTa11
        '
        Me.lblTa11.AutoSize = True
        Me.lblTa11.BackColor = System.Drawing.Color.Transparent
        Me.lblTa11.Enabled = False
        Me.lblTa11.Location = New System.Drawing.Point(182, 172)
        Me.lblTa11.Name = "lblTa11"
        Me.lblTa11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa11.Size = New System.Drawing.Size(22, 29)
        Me.lblTa11.TabIndex = 81
        Me.lblTa11.Text = "تا"
        '
        'CHB_Vahed
        '
        Me.CHB_Vahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Vahed.AutoSize = True
        Me.CHB_Vahed.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Vahed.IS_NextFocus = True
        Me.CHB_Vahed.Location = New System.Drawing.Point(417, 170)
        Me.CHB_Vahed.Name = "CHB_Vahed"
        Me.CHB_Vahed.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Vahed.TabIndex = 8
        Me.CHB_Vahed.Text = "مدت زمان مکالمه:"
        Me.CHB_Vahed.UseVisualStyleBackColor = False
        '
        'lblaz11
        '
        Me.lblaz11.AutoSize = True
        Me.lblaz11.BackColor = System.Drawing.Color.Transparent
        Me.lblaz11.Enabled = False
        Me.lblaz11.Location = New System.Drawing.Point(379, 172)
        Me.lblaz11.Name = "lblaz11"
        Me.lblaz11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz11.Size = New System.Drawing.Size(23, 29)
        Me.lblaz11.TabIndex = 79
        Me.lblaz11.Text = "از"
        '
        'CHB_Reval
        '
        Me.CHB_Reval.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Reval.AutoSize = True
        Me.CHB_Reval.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Reval.IS_NextFocus = True
        Me.CHB_Reval.Location = New System.Drawing.Point(468, 221)
        Me.CHB_Reval.Name = "CHB_Reval"
        Me.CHB_Reval.Size = New System.Drawing.Size(95, 33)
        Me.CHB_Reval.TabIndex = 11
        Me.CHB_Reval.Text = "نوع تماس:"
        Me.CHB_Reval.UseVisualStyleBackColor = False
        '
        'txtLine1
        '
        Me.txtLine1.Enabled = False
        Me.txtLine1.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLine1.IS_NextFocus = True
        Me.txtLine1.IS_No_Clear = False
        Me.txtLine1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.None_Number
        Me.txtLine1.IS_Validate = False
        Me.txtLine1.Location = New System.Drawing.Point(209, 121)
        Me.txtLine1.MaxLength = 2
        Me.txtLine1.Name = "txtLine1"
        Me.txtLine1.Size = New System.Drawing.Size(158, 34)
        Me.txtLine1.TabIndex = 6
        '
        'txtLine2
        '
        Me.txtLine2.Enabled = False
        Me.txtLine2.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLine2.IS_NextFocus = True
        Me.txtLine2.IS_No_Clear = False
        Me.txtLine2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.None_Number
        Me.txtLine2.IS_Validate = False
        Me.txtLine2.Location = New System.Drawing.Point(11, 121)
        Me.txtLine2.MaxLength = 2
        Me.txtLine2.Name = "txtLine2"
        Me.txtLine2.Size = New System.Drawing.Size(158, 34)
        Me.txtLine2.TabIndex = 7
        '
        'txtTime2
        '
        Me.txtTime2.Enabled = False
        Me.txtTime2.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTime2.IS_NextFocus = True
        Me.txtTime2.IS_No_Clear = False
        Me.txtTime2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.None_Number
        Me.txtTime2.IS_Validate = False
        Me.txtTime2.Location = New System.Drawing.Point(11, 169)
        Me.txtTime2.MaxLength = 5
        Me.txtTime2.Name = "txtTime2"
        Me.txtTime2.Size = New System.Drawing.Size(158, 34)
        Me.txtTime2.TabIndex = 10
        '
        'txtTime1
        '
        Me.txtTime1.Enabled = False
        Me.txtTime1.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtTime1.IS_NextFocus = True
        Me.txtTime1.IS_No_Clear = False
        Me.txtTime1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.None_Number
        Me.txtTime1.IS_Validate = False
        Me.txtTime1.Location = New System.Drawing.Point(209, 169)
        Me.txtTime1.MaxLength = 5
        Me.txtTime1.Name = "txtTime1"
        Me.txtTime1.Size = New System.Drawing.Size(158, 34)
        Me.txtTime1.TabIndex = 9
        '
        'CMB_Noe
        '
        Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe.Enabled = False
        Me.CMB_Noe.FormattingEnabled = True
        Me.CMB_Noe.IS_NextFocus = True
        Me.CMB_Noe.Items.AddRange(New Object() {"تماس خروجی", "تماس ورودی"})
        Me.CMB_Noe.Location = New System.Drawing.Point(209, 221)
        Me.CMB_Noe.MaxLength = 50
        Me.CMB_Noe.Name = "CMB_Noe"
        Me.CMB_Noe.Size = New System.Drawing.Size(158, 37)
        Me.CMB_Noe.TabIndex = 12
        '
        'Z_Contact1
        '
        Me.Z_Contact1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Contact1.Caption = ""
        Me.Z_Contact1.Enabled = False
        Me.Z_Contact1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Contact1.ID = "0"
        Me.Z_Contact1.IS_NextFocus = True
        Me.Z_Contact1.Location = New System.Drawing.Point(11, 24)
        Me.Z_Contact1.Name = "Z_Contact1"
        Me.Z_Contact1.Name_Code = "Code_T"
        Me.Z_Contact1.Name_Name = "ltrim(Onvan + ' ' + Name_T + ' ' + Fame_T)"
        Me.Z_Contact1.Name_Table = "List_Tel"
        Me.Z_Contact1.Noe_Form = CallerID.Z_SH.Noe_RENMENO.CI_Contact
        Me.Z_Contact1.NoeCode = 0
        Me.Z_Contact1.Size = New System.Drawing.Size(361, 36)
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
        Me.Z_Date2.Location = New System.Drawing.Point(11, 74)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(158, 34)
        Me.Z_Date2.TabIndex = 4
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
        Me.Z_Date1.Location = New System.Drawing.Point(209, 74)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(158, 34)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'frm_G_Contact
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(577, 347)
        Me.Controls.Add(Me.CMB_Noe)
        Me.Controls.Add(Me.txtTime2)
        Me.Controls.Add(Me.txtTime1)
        Me.Controls.Add(Me.txtLine2)
        Me.Controls.Add(Me.txtLine1)
        Me.Controls.Add(Me.CHB_Reval)
        Me.Controls.Add(Me.lblTa11)
        Me.Controls.Add(Me.CHB_Vahed)
        Me.Controls.Add(Me.lblaz11)
        Me.Controls.Add(Me.lblTa10)
        Me.Controls.Add(Me.CHB_Tabaghe)
        Me.Controls.Add(Me.lblaz10)
        Me.Controls.Add(Me.Z_Contact1)
        Me.Controls.Add(Me.lblTa3)
        Me.Controls.Add(Me.lblAz3)
        Me.Controls.Add(Me.CHB_Date)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.CHB_Contact)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Name = "frm_G_Contact"
        Me.Text = "گزارش تماسها"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CHB_Contact As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Date1 As CallerID.Z_Date
    Friend WithEvents Z_Date2 As CallerID.Z_Date
    Friend WithEvents CHB_Date As RALVELIN.Tools.Checkbox
    Friend WithEvents lblAz3 As System.Windows.Forms.Label
    Friend WithEvents lblTa3 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Chart As System.Windows.Forms.Button
    Friend WithEvents lblTa10 As System.Windows.Forms.Label
    Friend WithEvents CHB_Tabaghe As RALVELIN.Tools.Checkbox
    Friend WithEvents lblaz10 As System.Windows.Forms.Label
    Friend WithEvents lblTa11 As System.Windows.Forms.Label
    Friend WithEvents CHB_Vahed As RALVELIN.Tools.Checkbox
    Friend WithEvents lblaz11 As System.Windows.Forms.Label
    Friend WithEvents CHB_Reval As RALVELIN.Tools.Checkbox
    Friend WithEvents txtLine1 As RALVELIN.Tools.Textbox
    Friend WithEvents txtLine2 As RALVELIN.Tools.Textbox
    Friend WithEvents txtTime2 As RALVELIN.Tools.Textbox
    Friend WithEvents txtTime1 As RALVELIN.Tools.Textbox
    Friend WithEvents CMB_Noe As RALVELIN.Tools.ComboBox
    Friend WithEvents Z_Contact1 As CallerID.Z_SH
End Class
