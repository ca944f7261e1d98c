Namespace RALVELIN.GIS
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Map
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Map))
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.AxMap1 = New AxMapWinGIS.AxMap()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSB_X = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSB_Y = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LBL_Shape = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TL_Progress = New System.Windows.Forms.ToolStripProgressBar()
        Me.TSL_Progress = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tb_Zoom_In = New System.Windows.Forms.ToolStripButton()
        Me.tb_ZoomAll = New System.Windows.Forms.ToolStripButton()
        Me.TB_Zoom = New System.Windows.Forms.ToolStripButton()
        Me.tb_Pan = New System.Windows.Forms.ToolStripButton()
        Me.TB_Mesuer = New System.Windows.Forms.ToolStripButton()
        Me.TB_Select = New System.Windows.Forms.ToolStripButton()
        Me.tb_ADD = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Layers = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TL_Combo_Priv = New System.Windows.Forms.ToolStripComboBox()
        Me.TSL_Export = New System.Windows.Forms.ToolStripButton()
        Me.cmd_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.AxMap1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "- بازگشت"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "به فرم قبلی بازگشته و عملیات ثبت انجام نشود.")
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
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(803, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 2
        Me.CmdSave.Text = "- انتخاب +"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "عملیات انتخاب را انجام داده و به فرم قبلی برمی گردد.")
        Me.CmdSave.UseVisualStyleBackColor = False
        Me.CmdSave.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 490)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(909, 68)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Location = New System.Drawing.Point(682, 24)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(115, 35)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "- حذف موقعیت"
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.AxMap1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(909, 418)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'AxMap1
        '
        Me.AxMap1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxMap1.Enabled = True
        Me.AxMap1.Location = New System.Drawing.Point(6, 19)
        Me.AxMap1.Name = "AxMap1"
        Me.AxMap1.OcxState = CType(resources.GetObject("AxMap1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxMap1.Size = New System.Drawing.Size(899, 394)
        Me.AxMap1.TabIndex = 0
        Me.AxMap1.UseWaitCursor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_X, Me.TSB_Y, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.LBL_Shape, Me.TL_Progress, Me.TSL_Progress})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 574)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.Size = New System.Drawing.Size(933, 22)
        Me.StatusStrip1.TabIndex = 13
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSB_X
        '
        Me.TSB_X.Font = New System.Drawing.Font("B Mitra", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSB_X.Name = "TSB_X"
        Me.TSB_X.Size = New System.Drawing.Size(67, 24)
        Me.TSB_X.Text = " 0 "
        Me.TSB_X.Visible = False
        '
        'TSB_Y
        '
        Me.TSB_Y.Font = New System.Drawing.Font("B Mitra", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSB_Y.Name = "TSB_Y"
        Me.TSB_Y.Size = New System.Drawing.Size(67, 24)
        Me.TSB_Y.Text = " 0 "
        Me.TSB_Y.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(918, 17)
        Me.ToolStripStatusLabel3.Spring = True
        '
        'LBL_Shape
        '
        Me.LBL_Shape.Name = "LBL_Shape"
        Me.LBL_Shape.Size = New System.Drawing.Size(0, 17)
        '
        'TL_Progress
        '
        Me.TL_Progress.Name = "TL_Progress"
        Me.TL_Progress.Size = New System.Drawing.Size(200, 23)
        Me.TL_Progress.Visible = False
        '
        'TSL_Progress
        '
        Me.TSL_Progress.Font = New System.Drawing.Font("B Mitra", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TSL_Progress.Name = "TSL_Progress"
        Me.TSL_Progress.Size = New System.Drawing.Size(77, 17)
        Me.TSL_Progress.Text = "در حال بروز رسانی"
        Me.TSL_Progress.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tb_Zoom_In, Me.tb_ZoomAll, Me.TB_Zoom, Me.tb_Pan, Me.TB_Mesuer, Me.TB_Select, Me.tb_ADD, Me.ToolStripSeparator1, Me.TS_Layers, Me.ToolStripLabel2, Me.TL_Combo_Priv, Me.TSL_Export, Me.cmd_Refresh})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(933, 39)
        Me.ToolStrip1.TabIndex = 14
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tb_Zoom_In
        '
        Me.tb_Zoom_In.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tb_Zoom_In.Image = Global.My.Resources.Resources.In
        Me.tb_Zoom_In.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Zoom_In.Name = "tb_Zoom_In"
        Me.tb_Zoom_In.Size = New System.Drawing.Size(36, 36)
        Me.tb_Zoom_In.Text = "ToolStripButton2"
        Me.tb_Zoom_In.ToolTipText = "                     بزرگنمایی - Zoom In                                 "
        '
        'tb_ZoomAll
        '
        Me.tb_ZoomAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tb_ZoomAll.Image = Global.My.Resources.Resources.out
        Me.tb_ZoomAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_ZoomAll.Name = "tb_ZoomAll"
        Me.tb_ZoomAll.Size = New System.Drawing.Size(36, 36)
        Me.tb_ZoomAll.Text = "ToolStripButton1"
        '
        'TB_Zoom
        '
        Me.TB_Zoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TB_Zoom.Image = Global.My.Resources.Resources.Zoom
        Me.TB_Zoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TB_Zoom.Name = "TB_Zoom"
        Me.TB_Zoom.Size = New System.Drawing.Size(36, 36)
        Me.TB_Zoom.Text = "ToolStripButton1"
        '
        'tb_Pan
        '
        Me.tb_Pan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tb_Pan.Image = Global.My.Resources.Resources.Move
        Me.tb_Pan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_Pan.Name = "tb_Pan"
        Me.tb_Pan.Size = New System.Drawing.Size(36, 36)
        Me.tb_Pan.Text = "Pan"
        '
        'TB_Mesuer
        '
        Me.TB_Mesuer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TB_Mesuer.Image = Global.My.Resources.Resources.MEssure
        Me.TB_Mesuer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TB_Mesuer.Name = "TB_Mesuer"
        Me.TB_Mesuer.Size = New System.Drawing.Size(36, 36)
        Me.TB_Mesuer.Text = "  Measure    "
        '
        'TB_Select
        '
        Me.TB_Select.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TB_Select.Image = Global.My.Resources.Resources.Select
        Me.TB_Select.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TB_Select.Name = "TB_Select"
        Me.TB_Select.Size = New System.Drawing.Size(36, 36)
        Me.TB_Select.Text = "SelectShape"
        '
        'tb_ADD
        '
        Me.tb_ADD.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tb_ADD.Image = Global.My.Resources.Resources.Add_loc
        Me.tb_ADD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tb_ADD.Name = "tb_ADD"
        Me.tb_ADD.Size = New System.Drawing.Size(36, 36)
        Me.tb_ADD.Text = "ADD SHAPE"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'TS_Layers
        '
        Me.TS_Layers.Image = Global.My.Resources.Resources.Layer
        Me.TS_Layers.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Layers.Name = "TS_Layers"
        Me.TS_Layers.Size = New System.Drawing.Size(124, 36)
        Me.TS_Layers.Text = " لایه ها "
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(68, 36)
        Me.ToolStripLabel2.Text = "      زمینه نقشه "
        '
        'TL_Combo_Priv
        '
        Me.TL_Combo_Priv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TL_Combo_Priv.Name = "TL_Combo_Priv"
        Me.TL_Combo_Priv.Size = New System.Drawing.Size(121, 39)
        '
        'TSL_Export
        '
        Me.TSL_Export.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSL_Export.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSL_Export.Name = "TSL_Export"
        Me.TSL_Export.Size = New System.Drawing.Size(84, 36)
        Me.TSL_Export.Text = "Export Data"
        '
        'cmd_Refresh
        '
        Me.cmd_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmd_Refresh.Image = CType(resources.GetObject("cmd_Refresh.Image"), System.Drawing.Image)
        Me.cmd_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Refresh.Name = "cmd_Refresh"
        Me.cmd_Refresh.Size = New System.Drawing.Size(53, 36)
        Me.cmd_Refresh.Text = "بروز رسانی"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(88, 36)
        Me.ToolStripButton1.Text = "اندازه گیری"
        Me.ToolStripButton1.Visible = False
        '
        'frm_Map
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(933, 596)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = True
        Me.Name = "frm_Map"
        Me.ShowIcon = True
        Me.Text = "نقشه"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.AxMap1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSB_X As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSB_Y As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tb_Zoom_In As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_ZoomAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents tb_ADD As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tb_Pan As System.Windows.Forms.ToolStripButton
    Friend WithEvents TB_Zoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents AxMap1 As AxMapWinGIS.AxMap
    Friend WithEvents TL_Combo_Priv As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TL_Progress As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TSL_Export As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Layers As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents TSL_Progress As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmd_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LBL_Shape As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TB_Mesuer As ToolStripButton
    Friend WithEvents TB_Select As ToolStripButton
End Class
End Namespace
