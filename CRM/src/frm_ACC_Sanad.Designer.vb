<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ACC_Sanad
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
        Me.Code_Visitor = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmd_refresh = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Z_Date_Filter2 = New CRM.Z_Date()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Z_Date_Filter1 = New CRM.Z_Date()
        Me.MSH_Faktor = New RALVELIN.Tools.RALVELINDataGridView()
        Me.MSH_Naghd = New RALVELIN.Tools.RALVELINDataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(882, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Code_Visitor
        '
        Me.Code_Visitor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Code_Visitor.BackColor = System.Drawing.Color.White
        Me.Code_Visitor.IS_NextFocus = True
        Me.Code_Visitor.IS_No_Clear = False
        Me.Code_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Code_Visitor.IS_Validate = True
        Me.Code_Visitor.Location = New System.Drawing.Point(811, 28)
        Me.Code_Visitor.MaxLength = 8
        Me.Code_Visitor.Name = "Code_Visitor"
        Me.Code_Visitor.Size = New System.Drawing.Size(80, 36)
        Me.Code_Visitor.TabIndex = 1
        Me.Code_Visitor.Text = "0"
        Me.Code_Visitor.Value = CType(0, Long)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 516)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(989, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(897, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره سند:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmd_refresh)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Z_Date_Filter2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Z_Date_Filter1)
        Me.GroupBox3.Controls.Add(Me.Code_Visitor)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(989, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'cmd_refresh
        '
        Me.cmd_refresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_refresh.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmd_refresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_refresh.Location = New System.Drawing.Point(193, 29)
        Me.cmd_refresh.Name = "cmd_refresh"
        Me.cmd_refresh.Size = New System.Drawing.Size(100, 35)
        Me.cmd_refresh.TabIndex = 2
        Me.cmd_refresh.Text = "مشاهده"
        Me.cmd_refresh.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(486, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 29)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "تا تاریخ:"
        '
        'Z_Date_Filter2
        '
        Me.Z_Date_Filter2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Date_Filter2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Filter2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Filter2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Filter2.IS_NextFocus = True
        Me.Z_Date_Filter2.Location = New System.Drawing.Point(309, 28)
        Me.Z_Date_Filter2.Name = "Z_Date_Filter2"
        Me.Z_Date_Filter2.Size = New System.Drawing.Size(177, 36)
        Me.Z_Date_Filter2.TabIndex = 11
        Me.Z_Date_Filter2.Value = "1387/01/01"
        Me.Z_Date_Filter2.Z_IS_No_Roz = False
        Me.Z_Date_Filter2.z_IS_No_Sale = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(731, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 29)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "از تاریخ:"
        '
        'Z_Date_Filter1
        '
        Me.Z_Date_Filter1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Date_Filter1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Filter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Filter1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Filter1.IS_NextFocus = True
        Me.Z_Date_Filter1.Location = New System.Drawing.Point(552, 28)
        Me.Z_Date_Filter1.Name = "Z_Date_Filter1"
        Me.Z_Date_Filter1.Size = New System.Drawing.Size(177, 36)
        Me.Z_Date_Filter1.TabIndex = 9
        Me.Z_Date_Filter1.Value = "1387/01/01"
        Me.Z_Date_Filter1.Z_IS_No_Roz = False
        Me.Z_Date_Filter1.z_IS_No_Sale = True
        '
        'MSH_Faktor
        '
        Me.MSH_Faktor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH_Faktor.CurrentRowIndex = -1
        Me.MSH_Faktor.DataSource = Nothing
        Me.MSH_Faktor.Find_text = ""
        Me.MSH_Faktor.Find_Visible = False
        Me.MSH_Faktor.Location = New System.Drawing.Point(13, 94)
        Me.MSH_Faktor.Name = "MSH_Faktor"
        Me.MSH_Faktor.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Faktor.SelectedIndex = 0
        Me.MSH_Faktor.Size = New System.Drawing.Size(990, 211)
        Me.MSH_Faktor.TabIndex = 24
        Me.MSH_Faktor.Toolbar_Expand = False
        Me.MSH_Faktor.Visible_Top_Tools = False
        Me.MSH_Faktor.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Faktor.xCon = Nothing
        '
        'MSH_Naghd
        '
        Me.MSH_Naghd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH_Naghd.CurrentRowIndex = -1
        Me.MSH_Naghd.DataSource = Nothing
        Me.MSH_Naghd.Find_text = ""
        Me.MSH_Naghd.Find_Visible = False
        Me.MSH_Naghd.Location = New System.Drawing.Point(13, 311)
        Me.MSH_Naghd.Name = "MSH_Naghd"
        Me.MSH_Naghd.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Naghd.SelectedIndex = 0
        Me.MSH_Naghd.Size = New System.Drawing.Size(990, 211)
        Me.MSH_Naghd.TabIndex = 25
        Me.MSH_Naghd.Toolbar_Expand = False
        Me.MSH_Naghd.Visible_Top_Tools = False
        Me.MSH_Naghd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        Me.MSH_Naghd.xCon = Nothing
        '
        'frm_ACC_Sanad
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1015, 592)
        Me.Controls.Add(Me.MSH_Naghd)
        Me.Controls.Add(Me.MSH_Faktor)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MaximizeBox = True
        Me.Name = "frm_ACC_Sanad"
        Me.Text = "ارسال سند حسابداری"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Code_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents MSH_Faktor As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents MSH_Naghd As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date_Filter1 As CRM.Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Z_Date_Filter2 As CRM.Z_Date
    Friend WithEvents cmd_refresh As System.Windows.Forms.Button
End Class
