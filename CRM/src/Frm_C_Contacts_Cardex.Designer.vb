<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Contacts_Cardex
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
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PieSeriesView1 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim PieSeriesView2 As DevExpress.XtraCharts.PieSeriesView = New DevExpress.XtraCharts.PieSeriesView()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Z_Label4 = New CRM.Z_Label()
        Me.Z_Label1 = New CRM.Z_Label()
        Me.Z_Label2 = New CRM.Z_Label()
        Me.Z_Label3 = New CRM.Z_Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Z_Price_Etebar = New RALVELIN.Tools.Z_Price()
        Me.Z_Label6 = New CRM.Z_Label()
        Me.Z_Price_Kol = New RALVELIN.Tools.Z_Price()
        Me.Z_Price_Bedehi = New RALVELIN.Tools.Z_Price()
        Me.Z_Label11 = New CRM.Z_Label()
        Me.Z_Label10 = New CRM.Z_Label()
        Me.Z_Star1 = New RALVELIN.Tools.Z_Star()
        Me.PNL_Kala = New System.Windows.Forms.Panel()
        Me.Chart_Kala = New DevExpress.XtraCharts.ChartControl()
        Me.PNL_VISitor = New System.Windows.Forms.Panel()
        Me.Chart_Visitor = New DevExpress.XtraCharts.ChartControl()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Z_Label14 = New CRM.Z_Label()
        Me.Z_Label25 = New CRM.Z_Label()
        Me.Z_Label24 = New CRM.Z_Label()
        Me.Z_Label23 = New CRM.Z_Label()
        Me.Z_Label22 = New CRM.Z_Label()
        Me.Z_Label21 = New CRM.Z_Label()
        Me.Z_Label20 = New CRM.Z_Label()
        Me.Z_Label19 = New CRM.Z_Label()
        Me.Z_Label18 = New CRM.Z_Label()
        Me.Z_Label17 = New CRM.Z_Label()
        Me.Z_Label16 = New CRM.Z_Label()
        Me.Z_Pic1 = New RALVELIN.Tools.Z_Pic()
        Me.Z_Label13 = New CRM.Z_Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.lbl_Date = New System.Windows.Forms.Label()
        Me.lbl_Groh = New System.Windows.Forms.Label()
        Me.lbl_Madrak = New System.Windows.Forms.Label()
        Me.lbl_Jop = New System.Windows.Forms.Label()
        Me.lbl_Camp = New System.Windows.Forms.Label()
        Me.lbl_Moaref = New System.Windows.Forms.Label()
        Me.lbl_Tel = New System.Windows.Forms.Label()
        Me.lbl_Moile = New System.Windows.Forms.Label()
        Me.lbl_Grade = New System.Windows.Forms.Label()
        Me.lbl_Matn = New System.Windows.Forms.Label()
        Me.lbl_Code = New System.Windows.Forms.Label()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Z_Label5 = New CRM.Z_Label()
        Me.PNL_Bar = New System.Windows.Forms.Panel()
        Me.Chart_Bar = New DevExpress.XtraCharts.ChartControl()
        Me.MSH_Tamas = New RALVELIN.Tools.RALVELINDataGridView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.MSH_Hesab = New RALVELIN.Tools.RALVELINDataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.MSH_Kala = New RALVELIN.Tools.RALVELINDataGridView()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.MSH_Khadamat = New RALVELIN.Tools.RALVELINDataGridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.MSH_SMS = New RALVELIN.Tools.RALVELINDataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.MSH_Moaref = New RALVELIN.Tools.RALVELINDataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.MSH_Tags = New RALVELIN.Tools.RALVELINDataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PNL_Kala.SuspendLayout()
        CType(Me.Chart_Kala, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PNL_VISitor.SuspendLayout()
        CType(Me.Chart_Visitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.PNL_Bar.SuspendLayout()
        CType(Me.Chart_Bar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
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
        Me.CmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(61, 542)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(93, 34)
        Me.CmdExit.TabIndex = 19
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Z_Label4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Z_Label1, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Z_Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Z_Label3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Z_Star1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PNL_Kala, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PNL_VISitor, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(231, 7)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(796, 154)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'Z_Label4
        '
        Me.Z_Label4.AutoSize = True
        Me.Z_Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label4.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label4.Location = New System.Drawing.Point(601, 1)
        Me.Z_Label4.Name = "Z_Label4"
        Me.Z_Label4.Size = New System.Drawing.Size(191, 20)
        Me.Z_Label4.TabIndex = 17
        Me.Z_Label4.Text = "درصد خرید از عوامل"
        Me.Z_Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Z_Label1
        '
        Me.Z_Label1.AutoSize = True
        Me.Z_Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label1.Location = New System.Drawing.Point(4, 1)
        Me.Z_Label1.Name = "Z_Label1"
        Me.Z_Label1.Size = New System.Drawing.Size(194, 20)
        Me.Z_Label1.TabIndex = 14
        Me.Z_Label1.Text = "آخرین عملیات"
        Me.Z_Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Z_Label2
        '
        Me.Z_Label2.AutoSize = True
        Me.Z_Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label2.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label2.Location = New System.Drawing.Point(205, 1)
        Me.Z_Label2.Name = "Z_Label2"
        Me.Z_Label2.Size = New System.Drawing.Size(191, 20)
        Me.Z_Label2.TabIndex = 15
        Me.Z_Label2.Text = "امتیازات"
        Me.Z_Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Z_Label3
        '
        Me.Z_Label3.AutoSize = True
        Me.Z_Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label3.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label3.Location = New System.Drawing.Point(403, 1)
        Me.Z_Label3.Name = "Z_Label3"
        Me.Z_Label3.Size = New System.Drawing.Size(191, 20)
        Me.Z_Label3.TabIndex = 16
        Me.Z_Label3.Text = "درصد خرید در نوع کالا"
        Me.Z_Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Z_Price_Etebar)
        Me.Panel1.Controls.Add(Me.Z_Label6)
        Me.Panel1.Controls.Add(Me.Z_Price_Kol)
        Me.Panel1.Controls.Add(Me.Z_Price_Bedehi)
        Me.Panel1.Controls.Add(Me.Z_Label11)
        Me.Panel1.Controls.Add(Me.Z_Label10)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(4, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(194, 125)
        Me.Panel1.TabIndex = 20
        '
        'Z_Price_Etebar
        '
        Me.Z_Price_Etebar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_Etebar.Enabled = False
        Me.Z_Price_Etebar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_Etebar.IS_Focus_Format = True
        Me.Z_Price_Etebar.IS_NextFocus = True
        Me.Z_Price_Etebar.Location = New System.Drawing.Point(4, 5)
        Me.Z_Price_Etebar.Name = "Z_Price_Etebar"
        Me.Z_Price_Etebar.Size = New System.Drawing.Size(110, 35)
        Me.Z_Price_Etebar.TabIndex = 19
        Me.Z_Price_Etebar.text = "0"
        Me.Z_Price_Etebar.Value = 0R
        Me.Z_Price_Etebar.z_Price = 0R
        Me.Z_Price_Etebar.z_RedOnly = True
        '
        'Z_Label6
        '
        Me.Z_Label6.AutoSize = True
        Me.Z_Label6.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label6.Location = New System.Drawing.Point(117, 52)
        Me.Z_Label6.Name = "Z_Label6"
        Me.Z_Label6.Size = New System.Drawing.Size(72, 23)
        Me.Z_Label6.TabIndex = 18
        Me.Z_Label6.Text = "مانده حساب:"
        Me.Z_Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Price_Kol
        '
        Me.Z_Price_Kol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_Kol.Enabled = False
        Me.Z_Price_Kol.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_Kol.IS_Focus_Format = True
        Me.Z_Price_Kol.IS_NextFocus = True
        Me.Z_Price_Kol.Location = New System.Drawing.Point(4, 85)
        Me.Z_Price_Kol.Name = "Z_Price_Kol"
        Me.Z_Price_Kol.Size = New System.Drawing.Size(110, 35)
        Me.Z_Price_Kol.TabIndex = 1
        Me.Z_Price_Kol.text = "0"
        Me.Z_Price_Kol.Value = 0R
        Me.Z_Price_Kol.z_Price = 0R
        Me.Z_Price_Kol.z_RedOnly = True
        '
        'Z_Price_Bedehi
        '
        Me.Z_Price_Bedehi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_Bedehi.Enabled = False
        Me.Z_Price_Bedehi.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_Bedehi.IS_Focus_Format = True
        Me.Z_Price_Bedehi.IS_NextFocus = True
        Me.Z_Price_Bedehi.Location = New System.Drawing.Point(4, 46)
        Me.Z_Price_Bedehi.Name = "Z_Price_Bedehi"
        Me.Z_Price_Bedehi.Size = New System.Drawing.Size(110, 35)
        Me.Z_Price_Bedehi.TabIndex = 0
        Me.Z_Price_Bedehi.text = "0"
        Me.Z_Price_Bedehi.Value = 0R
        Me.Z_Price_Bedehi.z_Price = 0R
        Me.Z_Price_Bedehi.z_RedOnly = True
        '
        'Z_Label11
        '
        Me.Z_Label11.AutoSize = True
        Me.Z_Label11.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label11.Location = New System.Drawing.Point(120, 91)
        Me.Z_Label11.Name = "Z_Label11"
        Me.Z_Label11.Size = New System.Drawing.Size(60, 23)
        Me.Z_Label11.TabIndex = 16
        Me.Z_Label11.Text = "جمع مبلغ:"
        Me.Z_Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Z_Label10
        '
        Me.Z_Label10.AutoSize = True
        Me.Z_Label10.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label10.Location = New System.Drawing.Point(117, 13)
        Me.Z_Label10.Name = "Z_Label10"
        Me.Z_Label10.Size = New System.Drawing.Size(65, 23)
        Me.Z_Label10.TabIndex = 15
        Me.Z_Label10.Text = "مبلغ اعتبار:"
        Me.Z_Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Star1
        '
        Me.Z_Star1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Z_Star1.Location = New System.Drawing.Point(205, 25)
        Me.Z_Star1.Name = "Z_Star1"
        Me.Z_Star1.Size = New System.Drawing.Size(191, 49)
        Me.Z_Star1.Stars = 3
        Me.Z_Star1.TabIndex = 20
        '
        'PNL_Kala
        '
        Me.PNL_Kala.Controls.Add(Me.Chart_Kala)
        Me.PNL_Kala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_Kala.Location = New System.Drawing.Point(403, 25)
        Me.PNL_Kala.Name = "PNL_Kala"
        Me.PNL_Kala.Size = New System.Drawing.Size(191, 125)
        Me.PNL_Kala.TabIndex = 46
        '
        'Chart_Kala
        '
        Me.Chart_Kala.DataBindings = Nothing
        Me.Chart_Kala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Kala.Legend.Name = "Default Legend"
        Me.Chart_Kala.Location = New System.Drawing.Point(0, 0)
        Me.Chart_Kala.Name = "Chart_Kala"
        Series1.Name = "Series 1"
        Series1.View = PieSeriesView1
        Me.Chart_Kala.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.Chart_Kala.Size = New System.Drawing.Size(191, 125)
        Me.Chart_Kala.TabIndex = 1
        '
        'PNL_VISitor
        '
        Me.PNL_VISitor.Controls.Add(Me.Chart_Visitor)
        Me.PNL_VISitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_VISitor.Location = New System.Drawing.Point(601, 25)
        Me.PNL_VISitor.Name = "PNL_VISitor"
        Me.PNL_VISitor.Size = New System.Drawing.Size(191, 125)
        Me.PNL_VISitor.TabIndex = 46
        '
        'Chart_Visitor
        '
        Me.Chart_Visitor.DataBindings = Nothing
        Me.Chart_Visitor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Visitor.Legend.Name = "Default Legend"
        Me.Chart_Visitor.Location = New System.Drawing.Point(0, 0)
        Me.Chart_Visitor.Name = "Chart_Visitor"
        Series2.Name = "Series 1"
        Series2.View = PieSeriesView2
        Me.Chart_Visitor.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        Me.Chart_Visitor.Size = New System.Drawing.Size(191, 125)
        Me.Chart_Visitor.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 63.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label14, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label25, 0, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label24, 0, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label23, 0, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label22, 0, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label21, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label20, 0, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label19, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label18, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label17, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label16, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Pic1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CmdExit, 1, 13)
        Me.TableLayoutPanel2.Controls.Add(Me.Z_Label13, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Name, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Date, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Groh, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Madrak, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Jop, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Camp, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Moaref, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Tel, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Moile, 1, 10)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Grade, 1, 11)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Matn, 1, 12)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl_Code, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(5, 7)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 14
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(222, 580)
        Me.TableLayoutPanel2.TabIndex = 6
        '
        'Z_Label14
        '
        Me.Z_Label14.AutoSize = True
        Me.Z_Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label14.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label14.Location = New System.Drawing.Point(161, 1)
        Me.Z_Label14.Name = "Z_Label14"
        Me.Z_Label14.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label14.TabIndex = 45
        Me.Z_Label14.Text = "کد:"
        Me.Z_Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label25
        '
        Me.Z_Label25.AutoSize = True
        Me.Z_Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label25.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label25.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label25.Location = New System.Drawing.Point(161, 403)
        Me.Z_Label25.Name = "Z_Label25"
        Me.Z_Label25.Size = New System.Drawing.Size(57, 100)
        Me.Z_Label25.TabIndex = 44
        Me.Z_Label25.Text = "توضیحات:"
        Me.Z_Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label24
        '
        Me.Z_Label24.AutoSize = True
        Me.Z_Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label24.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label24.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label24.Location = New System.Drawing.Point(161, 382)
        Me.Z_Label24.Name = "Z_Label24"
        Me.Z_Label24.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label24.TabIndex = 43
        Me.Z_Label24.Text = "گرید:"
        Me.Z_Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label23
        '
        Me.Z_Label23.AutoSize = True
        Me.Z_Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label23.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label23.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label23.Location = New System.Drawing.Point(161, 361)
        Me.Z_Label23.Name = "Z_Label23"
        Me.Z_Label23.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label23.TabIndex = 42
        Me.Z_Label23.Text = "همراه:"
        Me.Z_Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label22
        '
        Me.Z_Label22.AutoSize = True
        Me.Z_Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label22.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label22.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label22.Location = New System.Drawing.Point(161, 340)
        Me.Z_Label22.Name = "Z_Label22"
        Me.Z_Label22.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label22.TabIndex = 41
        Me.Z_Label22.Text = "تلفن:"
        Me.Z_Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label21
        '
        Me.Z_Label21.AutoSize = True
        Me.Z_Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label21.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label21.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label21.Location = New System.Drawing.Point(161, 319)
        Me.Z_Label21.Name = "Z_Label21"
        Me.Z_Label21.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label21.TabIndex = 40
        Me.Z_Label21.Text = "معرف:"
        Me.Z_Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label20
        '
        Me.Z_Label20.AutoSize = True
        Me.Z_Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label20.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label20.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label20.Location = New System.Drawing.Point(161, 298)
        Me.Z_Label20.Name = "Z_Label20"
        Me.Z_Label20.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label20.TabIndex = 39
        Me.Z_Label20.Text = "کمپین:"
        Me.Z_Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label19
        '
        Me.Z_Label19.AutoSize = True
        Me.Z_Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label19.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label19.Location = New System.Drawing.Point(161, 277)
        Me.Z_Label19.Name = "Z_Label19"
        Me.Z_Label19.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label19.TabIndex = 38
        Me.Z_Label19.Text = "شغل:"
        Me.Z_Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label18
        '
        Me.Z_Label18.AutoSize = True
        Me.Z_Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label18.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label18.Location = New System.Drawing.Point(161, 256)
        Me.Z_Label18.Name = "Z_Label18"
        Me.Z_Label18.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label18.TabIndex = 37
        Me.Z_Label18.Text = "تحصیلات:"
        Me.Z_Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label17
        '
        Me.Z_Label17.AutoSize = True
        Me.Z_Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label17.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label17.Location = New System.Drawing.Point(161, 235)
        Me.Z_Label17.Name = "Z_Label17"
        Me.Z_Label17.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label17.TabIndex = 36
        Me.Z_Label17.Text = "گروه:"
        Me.Z_Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Label16
        '
        Me.Z_Label16.AutoSize = True
        Me.Z_Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label16.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label16.Location = New System.Drawing.Point(161, 214)
        Me.Z_Label16.Name = "Z_Label16"
        Me.Z_Label16.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label16.TabIndex = 35
        Me.Z_Label16.Text = "تاریخ تولد:"
        Me.Z_Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Pic1
        '
        Me.Z_Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Pic1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.Z_Pic1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Pic1.Image = Nothing
        Me.Z_Pic1.Location = New System.Drawing.Point(4, 25)
        Me.Z_Pic1.Name = "Z_Pic1"
        Me.Z_Pic1.Scan_Visible = False
        Me.Z_Pic1.Size = New System.Drawing.Size(150, 164)
        Me.Z_Pic1.TabIndex = 13
        '
        'Z_Label13
        '
        Me.Z_Label13.AutoSize = True
        Me.Z_Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label13.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label13.Location = New System.Drawing.Point(161, 193)
        Me.Z_Label13.Name = "Z_Label13"
        Me.Z_Label13.Size = New System.Drawing.Size(57, 20)
        Me.Z_Label13.TabIndex = 20
        Me.Z_Label13.Text = "نام:"
        Me.Z_Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Name
        '
        Me.lbl_Name.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Name.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(4, 193)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Name.TabIndex = 21
        Me.lbl_Name.Text = "تست نام"
        '
        'lbl_Date
        '
        Me.lbl_Date.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Date.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Date.Location = New System.Drawing.Point(4, 214)
        Me.lbl_Date.Name = "lbl_Date"
        Me.lbl_Date.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Date.TabIndex = 23
        Me.lbl_Date.Text = "تست نام"
        '
        'lbl_Groh
        '
        Me.lbl_Groh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Groh.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Groh.Location = New System.Drawing.Point(4, 235)
        Me.lbl_Groh.Name = "lbl_Groh"
        Me.lbl_Groh.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Groh.TabIndex = 24
        Me.lbl_Groh.Text = "تست نام"
        '
        'lbl_Madrak
        '
        Me.lbl_Madrak.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Madrak.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Madrak.Location = New System.Drawing.Point(4, 256)
        Me.lbl_Madrak.Name = "lbl_Madrak"
        Me.lbl_Madrak.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Madrak.TabIndex = 25
        Me.lbl_Madrak.Text = "تست نام"
        '
        'lbl_Jop
        '
        Me.lbl_Jop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Jop.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Jop.Location = New System.Drawing.Point(4, 277)
        Me.lbl_Jop.Name = "lbl_Jop"
        Me.lbl_Jop.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Jop.TabIndex = 26
        Me.lbl_Jop.Text = "تست نام"
        '
        'lbl_Camp
        '
        Me.lbl_Camp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Camp.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Camp.Location = New System.Drawing.Point(4, 298)
        Me.lbl_Camp.Name = "lbl_Camp"
        Me.lbl_Camp.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Camp.TabIndex = 27
        Me.lbl_Camp.Text = "تست نام"
        '
        'lbl_Moaref
        '
        Me.lbl_Moaref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Moaref.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Moaref.Location = New System.Drawing.Point(4, 319)
        Me.lbl_Moaref.Name = "lbl_Moaref"
        Me.lbl_Moaref.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Moaref.TabIndex = 28
        Me.lbl_Moaref.Text = "تست نام"
        '
        'lbl_Tel
        '
        Me.lbl_Tel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Tel.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Tel.Location = New System.Drawing.Point(4, 340)
        Me.lbl_Tel.Name = "lbl_Tel"
        Me.lbl_Tel.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Tel.TabIndex = 29
        Me.lbl_Tel.Text = "تست نام"
        '
        'lbl_Moile
        '
        Me.lbl_Moile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Moile.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Moile.Location = New System.Drawing.Point(4, 361)
        Me.lbl_Moile.Name = "lbl_Moile"
        Me.lbl_Moile.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Moile.TabIndex = 30
        Me.lbl_Moile.Text = "تست نام"
        '
        'lbl_Grade
        '
        Me.lbl_Grade.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Grade.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Grade.Location = New System.Drawing.Point(4, 382)
        Me.lbl_Grade.Name = "lbl_Grade"
        Me.lbl_Grade.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Grade.TabIndex = 31
        Me.lbl_Grade.Text = "تست نام"
        '
        'lbl_Matn
        '
        Me.lbl_Matn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Matn.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Matn.Location = New System.Drawing.Point(4, 403)
        Me.lbl_Matn.Name = "lbl_Matn"
        Me.lbl_Matn.Size = New System.Drawing.Size(150, 100)
        Me.lbl_Matn.TabIndex = 32
        Me.lbl_Matn.Text = "تست نام"
        '
        'lbl_Code
        '
        Me.lbl_Code.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Code.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Code.Location = New System.Drawing.Point(4, 1)
        Me.lbl_Code.Name = "lbl_Code"
        Me.lbl_Code.Size = New System.Drawing.Size(150, 20)
        Me.lbl_Code.TabIndex = 0
        Me.lbl_Code.Text = "تست نام"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Z_Label5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.PNL_Bar, 0, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(231, 167)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(796, 161)
        Me.TableLayoutPanel3.TabIndex = 6
        '
        'Z_Label5
        '
        Me.Z_Label5.AutoSize = True
        Me.Z_Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Label5.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Z_Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Z_Label5.Location = New System.Drawing.Point(4, 1)
        Me.Z_Label5.Name = "Z_Label5"
        Me.Z_Label5.Size = New System.Drawing.Size(788, 20)
        Me.Z_Label5.TabIndex = 15
        Me.Z_Label5.Text = "گزارش خرید و تماسها"
        Me.Z_Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PNL_Bar
        '
        Me.PNL_Bar.Controls.Add(Me.Chart_Bar)
        Me.PNL_Bar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PNL_Bar.Location = New System.Drawing.Point(4, 25)
        Me.PNL_Bar.Name = "PNL_Bar"
        Me.PNL_Bar.Size = New System.Drawing.Size(788, 132)
        Me.PNL_Bar.TabIndex = 46
        '
        'Chart_Bar
        '
        Me.Chart_Bar.DataBindings = Nothing
        Me.Chart_Bar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart_Bar.Legend.Name = "Default Legend"
        Me.Chart_Bar.Location = New System.Drawing.Point(0, 0)
        Me.Chart_Bar.Name = "Chart_Bar"
        Me.Chart_Bar.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.Chart_Bar.Size = New System.Drawing.Size(788, 132)
        Me.Chart_Bar.TabIndex = 0
        '
        'MSH_Tamas
        '
        Me.MSH_Tamas.CurrentRowIndex = -1
        Me.MSH_Tamas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSH_Tamas.Find_text = ""
        Me.MSH_Tamas.Find_Visible = False
        Me.MSH_Tamas.Location = New System.Drawing.Point(3, 3)
        Me.MSH_Tamas.Name = "MSH_Tamas"
        Me.MSH_Tamas.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Tamas.SelectedIndex = 0
        Me.MSH_Tamas.Size = New System.Drawing.Size(782, 204)
        Me.MSH_Tamas.TabIndex = 22
        Me.MSH_Tamas.Text = "RalvelinDataGridView2"
        Me.MSH_Tamas.Toolbar_Expand = False
        Me.MSH_Tamas.Visible_Top_Tools = False
        Me.MSH_Tamas.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Tamas.xCon = Nothing
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(231, 335)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(796, 252)
        Me.TabControl1.TabIndex = 8
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.MSH_Hesab)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(788, 210)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "دفتر حساب"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'MSH_Hesab
        '
        Me.MSH_Hesab.CurrentRowIndex = -1
        Me.MSH_Hesab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSH_Hesab.Find_text = ""
        Me.MSH_Hesab.Find_Visible = False
        Me.MSH_Hesab.Location = New System.Drawing.Point(3, 3)
        Me.MSH_Hesab.Name = "MSH_Hesab"
        Me.MSH_Hesab.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Hesab.SelectedIndex = 0
        Me.MSH_Hesab.Size = New System.Drawing.Size(782, 204)
        Me.MSH_Hesab.TabIndex = 21
        Me.MSH_Hesab.Text = "RalvelinDataGridView1"
        Me.MSH_Hesab.Toolbar_Expand = False
        Me.MSH_Hesab.Visible_Top_Tools = False
        Me.MSH_Hesab.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Hesab.xCon = Nothing
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.MSH_Kala)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(788, 210)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "لیست کالاها"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'MSH_Kala
        '
        Me.MSH_Kala.CurrentRowIndex = -1
        Me.MSH_Kala.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSH_Kala.Find_text = ""
        Me.MSH_Kala.Find_Visible = False
        Me.MSH_Kala.Location = New System.Drawing.Point(3, 3)
        Me.MSH_Kala.Name = "MSH_Kala"
        Me.MSH_Kala.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Kala.SelectedIndex = 0
        Me.MSH_Kala.Size = New System.Drawing.Size(782, 204)
        Me.MSH_Kala.TabIndex = 24
        Me.MSH_Kala.Text = "RalvelinDataGridView3"
        Me.MSH_Kala.Toolbar_Expand = False
        Me.MSH_Kala.Visible_Top_Tools = False
        Me.MSH_Kala.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Kala.xCon = Nothing
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.MSH_Khadamat)
        Me.TabPage7.Location = New System.Drawing.Point(4, 38)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(788, 210)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "لیست خدمات"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'MSH_Khadamat
        '
        Me.MSH_Khadamat.CurrentRowIndex = -1
        Me.MSH_Khadamat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSH_Khadamat.Find_text = ""
        Me.MSH_Khadamat.Find_Visible = False
        Me.MSH_Khadamat.Location = New System.Drawing.Point(3, 3)
        Me.MSH_Khadamat.Name = "MSH_Khadamat"
        Me.MSH_Khadamat.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Khadamat.SelectedIndex = 0
        Me.MSH_Khadamat.Size = New System.Drawing.Size(782, 204)
        Me.MSH_Khadamat.TabIndex = 25
        Me.MSH_Khadamat.Text = "RalvelinDataGridView3"
        Me.MSH_Khadamat.Toolbar_Expand = False
        Me.MSH_Khadamat.Visible_Top_Tools = False
        Me.MSH_Khadamat.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Khadamat.xCon = Nothing
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MSH_Tamas)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(788, 210)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "لیست تماسها"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.MSH_SMS)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(788, 210)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "لیست پیامکها"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'MSH_SMS
        '
        Me.MSH_SMS.CurrentRowIndex = -1
        Me.MSH_SMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSH_SMS.Find_text = ""
        Me.MSH_SMS.Find_Visible = False
        Me.MSH_SMS.Location = New System.Drawing.Point(3, 3)
        Me.MSH_SMS.Name = "MSH_SMS"
        Me.MSH_SMS.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_SMS.SelectedIndex = 0
        Me.MSH_SMS.Size = New System.Drawing.Size(782, 204)
        Me.MSH_SMS.TabIndex = 22
        Me.MSH_SMS.Text = "RalvelinDataGridView1"
        Me.MSH_SMS.Toolbar_Expand = False
        Me.MSH_SMS.Visible_Top_Tools = False
        Me.MSH_SMS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_SMS.xCon = Nothing
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.MSH_Moaref)
        Me.TabPage5.Location = New System.Drawing.Point(4, 38)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(788, 210)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "لیست معرفی شده ها"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'MSH_Moaref
        '
        Me.MSH_Moaref.CurrentRowIndex = -1
        Me.MSH_Moaref.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSH_Moaref.Find_text = ""
        Me.MSH_Moaref.Find_Visible = False
        Me.MSH_Moaref.Location = New System.Drawing.Point(3, 3)
        Me.MSH_Moaref.Name = "MSH_Moaref"
        Me.MSH_Moaref.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Moaref.SelectedIndex = 0
        Me.MSH_Moaref.Size = New System.Drawing.Size(782, 204)
        Me.MSH_Moaref.TabIndex = 22
        Me.MSH_Moaref.Text = "RalvelinDataGridView1"
        Me.MSH_Moaref.Toolbar_Expand = False
        Me.MSH_Moaref.Visible_Top_Tools = False
        Me.MSH_Moaref.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Moaref.xCon = Nothing
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.MSH_Tags)
        Me.TabPage6.Location = New System.Drawing.Point(4, 38)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(788, 210)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "یادداشتها"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'MSH_Tags
        '
        Me.MSH_Tags.CurrentRowIndex = -1
        Me.MSH_Tags.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSH_Tags.Find_text = ""
        Me.MSH_Tags.Find_Visible = False
        Me.MSH_Tags.Location = New System.Drawing.Point(3, 3)
        Me.MSH_Tags.Name = "MSH_Tags"
        Me.MSH_Tags.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Tags.SelectedIndex = 0
        Me.MSH_Tags.Size = New System.Drawing.Size(782, 204)
        Me.MSH_Tags.TabIndex = 23
        Me.MSH_Tags.Text = "RalvelinDataGridView1"
        Me.MSH_Tags.Toolbar_Expand = False
        Me.MSH_Tags.Visible_Top_Tools = False
        Me.MSH_Tags.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Tags.xCon = Nothing
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frm_C_Contacts_Cardex
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1034, 592)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frm_C_Contacts_Cardex"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PNL_Kala.ResumeLayout(False)
        CType(PieSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart_Kala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PNL_VISitor.ResumeLayout(False)
        CType(PieSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Chart_Visitor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.PNL_Bar.ResumeLayout(False)
        CType(Me.Chart_Bar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Z_Label1 As CRM.Z_Label
    Friend WithEvents Z_Label4 As CRM.Z_Label
    Friend WithEvents Z_Label2 As CRM.Z_Label
    Friend WithEvents Z_Label3 As CRM.Z_Label
    Friend WithEvents Z_Label5 As CRM.Z_Label
    Friend WithEvents MSH_Tamas As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Z_Price_Bedehi As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Price_Kol As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Label11 As CRM.Z_Label
    Friend WithEvents Z_Label10 As CRM.Z_Label
    Friend WithEvents Z_Pic1 As RALVELIN.Tools.Z_Pic
    Friend WithEvents Z_Label12 As CRM.Z_Label
    Friend WithEvents Z_Label13 As Z_Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_Code As System.Windows.Forms.Label
    Friend WithEvents lbl_Date As System.Windows.Forms.Label
    Friend WithEvents lbl_Groh As System.Windows.Forms.Label
    Friend WithEvents lbl_Madrak As System.Windows.Forms.Label
    Friend WithEvents lbl_Jop As System.Windows.Forms.Label
    Friend WithEvents lbl_Camp As System.Windows.Forms.Label
    Friend WithEvents lbl_Moaref As System.Windows.Forms.Label
    Friend WithEvents lbl_Tel As System.Windows.Forms.Label
    Friend WithEvents lbl_Moile As System.Windows.Forms.Label
    Friend WithEvents lbl_Grade As System.Windows.Forms.Label
    Friend WithEvents Z_Label25 As Z_Label
    Friend WithEvents Z_Label24 As Z_Label
    Friend WithEvents Z_Label23 As Z_Label
    Friend WithEvents Z_Label22 As Z_Label
    Friend WithEvents Z_Label21 As Z_Label
    Friend WithEvents Z_Label20 As Z_Label
    Friend WithEvents Z_Label19 As Z_Label
    Friend WithEvents Z_Label18 As Z_Label
    Friend WithEvents Z_Label17 As Z_Label
    Friend WithEvents Z_Label16 As Z_Label
    Friend WithEvents lbl_Matn As System.Windows.Forms.Label
    Friend WithEvents Z_Label14 As Z_Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents MSH_SMS As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents MSH_Kala As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents MSH_Hesab As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents MSH_Moaref As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents Z_Label6 As CRM.Z_Label
    Friend WithEvents Z_Star1 As RALVELIN.Tools.Z_Star
    Friend WithEvents PNL_Kala As System.Windows.Forms.Panel
    Friend WithEvents PNL_VISitor As System.Windows.Forms.Panel
    Friend WithEvents PNL_Bar As System.Windows.Forms.Panel
    Friend WithEvents Z_Price_Etebar As RALVELIN.Tools.Z_Price
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents MSH_Tags As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents MSH_Khadamat As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents Chart_Bar As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Chart_Kala As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Chart_Visitor As DevExpress.XtraCharts.ChartControl
End Class
