<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_RPT_S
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
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdKartex = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CHB_Chart = New RALVELIN.Tools.Checkbox()
        Me.COM_Noe_2 = New System.Windows.Forms.ComboBox()
        Me.COM_Noe_1 = New System.Windows.Forms.ComboBox()
        Me.cmd_Report = New System.Windows.Forms.Button()
        Me.MSH = New RALVELIN.Tools.RALVELINDataGridView()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.UC_RPT_ST1 = New CRM.UC_RPT_Contact()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
#If NAMES_HIDDEN Then
        Me.UC_RPT_MO1 = New CRM.UC_RPT_Faktor()
#End If
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.UC_RPT_Naghd1 = New CRM.UC_RPT_Naghd()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(5, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(90, 35)
        Me.CmdExit.TabIndex = 5
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Location = New System.Drawing.Point(101, 23)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(90, 35)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "چاپ"
        Me.ToltHelp.SetToolTip(Me.cmdPrint, "(Ctrl + P)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "چاپ اطلاعات")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdKartex
        '
        Me.cmdKartex.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdKartex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKartex.Location = New System.Drawing.Point(197, 23)
        Me.cmdKartex.Name = "cmdKartex"
        Me.cmdKartex.Size = New System.Drawing.Size(147, 35)
        Me.cmdKartex.TabIndex = 11
        Me.cmdKartex.Text = "کارتکس"
        Me.ToltHelp.SetToolTip(Me.cmdKartex, "(Ctrl + K)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "مشاده کارتکس")
        Me.cmdKartex.UseVisualStyleBackColor = False
        Me.cmdKartex.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CHB_Chart)
        Me.GroupBox1.Controls.Add(Me.COM_Noe_2)
        Me.GroupBox1.Controls.Add(Me.COM_Noe_1)
        Me.GroupBox1.Controls.Add(Me.cmd_Report)
        Me.GroupBox1.Controls.Add(Me.cmdKartex)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 522)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(989, 68)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'CHB_Chart
        '
        Me.CHB_Chart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Chart.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Chart.IS_NextFocus = True
        Me.CHB_Chart.Location = New System.Drawing.Point(583, 27)
        Me.CHB_Chart.Name = "CHB_Chart"
        Me.CHB_Chart.Size = New System.Drawing.Size(84, 27)
        Me.CHB_Chart.TabIndex = 86
        Me.CHB_Chart.Text = "دوبعدی"
        Me.CHB_Chart.UseVisualStyleBackColor = False
        '
        'COM_Noe_2
        '
        Me.COM_Noe_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.COM_Noe_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Noe_2.FormattingEnabled = True
        Me.COM_Noe_2.Location = New System.Drawing.Point(394, 22)
        Me.COM_Noe_2.Name = "COM_Noe_2"
        Me.COM_Noe_2.Size = New System.Drawing.Size(183, 37)
        Me.COM_Noe_2.TabIndex = 85
        Me.COM_Noe_2.Visible = False
        '
        'COM_Noe_1
        '
        Me.COM_Noe_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.COM_Noe_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Noe_1.FormattingEnabled = True
        Me.COM_Noe_1.Location = New System.Drawing.Point(673, 22)
        Me.COM_Noe_1.Name = "COM_Noe_1"
        Me.COM_Noe_1.Size = New System.Drawing.Size(183, 37)
        Me.COM_Noe_1.TabIndex = 84
        Me.COM_Noe_1.Visible = False
        '
        'cmd_Report
        '
        Me.cmd_Report.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Report.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmd_Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Report.Location = New System.Drawing.Point(862, 23)
        Me.cmd_Report.Name = "cmd_Report"
        Me.cmd_Report.Size = New System.Drawing.Size(121, 35)
        Me.cmd_Report.TabIndex = 12
        Me.cmd_Report.Text = "اعمال فیلترها"
        Me.cmd_Report.UseVisualStyleBackColor = False
        '
        'MSH
        '
        Me.MSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.DataSource = Nothing
        Me.MSH.Find_text = ""
        Me.MSH.Find_Visible = True
        Me.MSH.Location = New System.Drawing.Point(11, 12)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH.SelectedIndex = 0
        Me.MSH.Size = New System.Drawing.Size(492, 516)
        Me.MSH.TabIndex = 0
        Me.MSH.Toolbar_Expand = False
        Me.MSH.Visible_Top_Tools = True
        Me.MSH.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH.xCon = Nothing
        '
        'ChartControl1
        '
        Me.ChartControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChartControl1.DataBindings = Nothing
        CType(Me.ChartControl1.Legend, DevExpress.XtraCharts.ChartElementNamed).Name = "Default Legend"
        Me.ChartControl1.Location = New System.Drawing.Point(11, 11)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.ChartControl1.Size = New System.Drawing.Size(495, 521)
        Me.ChartControl1.TabIndex = 3
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(510, 11)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(490, 525)
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.UC_RPT_ST1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(482, 483)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "فیلترها"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'UC_RPT_ST1
        '
        Me.UC_RPT_ST1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_RPT_ST1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.UC_RPT_ST1.Location = New System.Drawing.Point(3, 3)
        Me.UC_RPT_ST1.Name = "UC_RPT_ST1"
        Me.UC_RPT_ST1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.UC_RPT_ST1.Size = New System.Drawing.Size(476, 477)
        Me.UC_RPT_ST1.TabIndex = 2
        '
        'TabPage2
        '
#If NAMES_HIDDEN Then
        Me.TabPage2.Controls.Add(Me.UC_RPT_MO1)
#End If
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(482, 483)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "فیلتر فاکتورها"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'UC_RPT_MO1
        '
#If NAMES_HIDDEN Then
        Me.UC_RPT_MO1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_RPT_MO1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.UC_RPT_MO1.Location = New System.Drawing.Point(3, 3)
        Me.UC_RPT_MO1.Name = "UC_RPT_MO1"
        Me.UC_RPT_MO1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.UC_RPT_MO1.Size = New System.Drawing.Size(476, 477)
        Me.UC_RPT_MO1.TabIndex = 0
#End If
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.UC_RPT_Naghd1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(482, 483)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "فیلتر دریافت وجه"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'UC_RPT_Naghd1
        '
        Me.UC_RPT_Naghd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UC_RPT_Naghd1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.UC_RPT_Naghd1.Location = New System.Drawing.Point(3, 3)
        Me.UC_RPT_Naghd1.Name = "UC_RPT_Naghd1"
        Me.UC_RPT_Naghd1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.UC_RPT_Naghd1.Size = New System.Drawing.Size(476, 477)
        Me.UC_RPT_Naghd1.TabIndex = 0
        '
        'frm_RPT_S
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1003, 602)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ChartControl1)
        Me.MaximizeBox = True
        Me.Name = "frm_RPT_S"
        Me.Text = "گزارش"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox1 As RALVELIN.Tools.Textbox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdKartex As System.Windows.Forms.Button
    Friend WithEvents MSH As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents UC_RPT_ST1 As UC_RPT_Contact
    Friend WithEvents cmd_Report As System.Windows.Forms.Button
    Friend WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents COM_Noe_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents COM_Noe_2 As System.Windows.Forms.ComboBox
    Friend WithEvents CHB_Chart As RALVELIN.Tools.Checkbox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
#If NAMES_HIDDEN Then
    ' The sales-invoice filter needs Cls_F_Faktor_DTL, whose names are hidden.
    Friend WithEvents UC_RPT_MO1 As UC_RPT_Faktor
#End If
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents UC_RPT_Naghd1 As UC_RPT_Naghd
End Class
