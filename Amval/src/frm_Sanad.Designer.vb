<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Sanad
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
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MSH = New RALVELIN.Tools.RALVELINDataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbDore = New RALVELIN.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Z_Date1 = New Amval.Z_Date()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.txtSharh = New RALVELIN.Tools.Textbox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.CmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(5, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(90, 35)
        Me.CmdExit.TabIndex = 32
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.cmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelect.Location = New System.Drawing.Point(791, 26)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(120, 35)
        Me.cmdSelect.TabIndex = 44
        Me.cmdSelect.Text = "صدور سند"
        Me.cmdSelect.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdSelect)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 546)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(917, 71)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(626, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(159, 35)
        Me.Button1.TabIndex = 45
        Me.Button1.Text = "ذخیره بدون سند"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'MSH
        '
        Me.MSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.Location = New System.Drawing.Point(10, 12)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH.SelectedIndex = 0
        Me.MSH.Size = New System.Drawing.Size(917, 389)
        Me.MSH.TabIndex = 54
        Me.MSH.Text = "RalvelinDataGridView1"
        Me.MSH.Toolbar_Expand = False
        Me.MSH.VisualStyle = Janus.Windows.GridEX.VisualStyle.VS2005
        Me.MSH.xCon = Nothing
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbDore)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Z_Date1)
        Me.GroupBox2.Controls.Add(Me.lbl1)
        Me.GroupBox2.Controls.Add(Me.lbl5)
        Me.GroupBox2.Controls.Add(Me.txtCode)
        Me.GroupBox2.Controls.Add(Me.txtSharh)
        Me.GroupBox2.Controls.Add(Me.lbl2)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 407)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(917, 133)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        '
        'cmbDore
        '
        Me.cmbDore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDore.FormattingEnabled = True
        Me.cmbDore.IS_NextFocus = True
        Me.cmbDore.Location = New System.Drawing.Point(6, 32)
        Me.cmbDore.Name = "cmbDore"
        Me.cmbDore.Size = New System.Drawing.Size(139, 37)
        Me.cmbDore.TabIndex = 58
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(147, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 29)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "سال مالی:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(485, 33)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(170, 35)
        Me.Z_Date1.TabIndex = 56
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Location = New System.Drawing.Point(819, 36)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl1.Size = New System.Drawing.Size(86, 29)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "شماره سند:"
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.BackColor = System.Drawing.Color.Transparent
        Me.lbl5.Location = New System.Drawing.Point(819, 92)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl5.Size = New System.Drawing.Size(79, 29)
        Me.lbl5.TabIndex = 8
        Me.lbl5.Text = "شرح سند:"
        '
        'txtCode
        '
        Me.txtCode.Enabled = False
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(749, 32)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(69, 36)
        Me.txtCode.TabIndex = 1
        '
        'txtSharh
        '
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(6, 89)
        Me.txtSharh.MaxLength = 60
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(812, 36)
        Me.txtSharh.TabIndex = 9
        Me.txtSharh.Text = "سند اموال"
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Location = New System.Drawing.Point(672, 36)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl2.Size = New System.Drawing.Size(78, 29)
        Me.lbl2.TabIndex = 2
        Me.lbl2.Text = "تاريخ سند:"
        '
        'frm_Sanad
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(936, 629)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.Name = "frm_Sanad"
        Me.Text = "ارسال سند حسابداری"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WITHEVENTS ToltHelp As System.Windows.Forms.ToolTip
    Friend WITHEVENTS cmdSelect As System.Windows.Forms.Button
    Friend WITHEVENTS CmdExit As System.Windows.Forms.Button
    Friend WITHEVENTS GroupBox1 As System.Windows.Forms.GroupBox
    Friend WITHEVENTS MSH As RALVELIN.Tools.RALVELINDataGridView
    Friend WITHEVENTS GroupBox2 As System.Windows.Forms.GroupBox
    Friend WITHEVENTS lbl1 As System.Windows.Forms.Label
    Friend WITHEVENTS lbl5 As System.Windows.Forms.Label
    Friend WITHEVENTS txtCode As RALVELIN.Tools.Textbox
    Friend WITHEVENTS txtSharh As RALVELIN.Tools.Textbox
    Friend WITHEVENTS lbl2 As System.Windows.Forms.Label
    Friend WITHEVENTS Z_Date1 As Amval.Z_Date
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WITHEVENTS cmbDore As RALVELIN.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
