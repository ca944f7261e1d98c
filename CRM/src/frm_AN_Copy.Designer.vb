<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AN_Copy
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdSDelete = New System.Windows.Forms.Button()
        Me.cmdSEdit = New System.Windows.Forms.Button()
        Me.cmdSNew = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdSDelete2 = New System.Windows.Forms.Button()
        Me.cmdSEdit2 = New System.Windows.Forms.Button()
        Me.cmdSNew2 = New System.Windows.Forms.Button()
        Me.MSH_U = New RALVELIN.Tools.RALVELINDataGridView()
        Me.MSH_C = New RALVELIN.Tools.RALVELINDataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        Me.CmdExit.TabIndex = 3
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdOK)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 314)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(798, 68)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Location = New System.Drawing.Point(691, 27)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(100, 35)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "تایید"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.MSH_U)
        Me.GroupBox3.Controls.Add(Me.cmdSDelete)
        Me.GroupBox3.Controls.Add(Me.cmdSEdit)
        Me.GroupBox3.Controls.Add(Me.cmdSNew)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(798, 148)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "پرسنل "
        '
        'cmdSDelete
        '
        Me.cmdSDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSDelete.Location = New System.Drawing.Point(10, 107)
        Me.cmdSDelete.Name = "cmdSDelete"
        Me.cmdSDelete.Size = New System.Drawing.Size(100, 35)
        Me.cmdSDelete.TabIndex = 3
        Me.cmdSDelete.Text = "حذف"
        Me.cmdSDelete.UseVisualStyleBackColor = False
        '
        'cmdSEdit
        '
        Me.cmdSEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSEdit.Location = New System.Drawing.Point(10, 66)
        Me.cmdSEdit.Name = "cmdSEdit"
        Me.cmdSEdit.Size = New System.Drawing.Size(100, 35)
        Me.cmdSEdit.TabIndex = 2
        Me.cmdSEdit.Text = "اصلاح"
        Me.cmdSEdit.UseVisualStyleBackColor = False
        '
        'cmdSNew
        '
        Me.cmdSNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSNew.Location = New System.Drawing.Point(10, 25)
        Me.cmdSNew.Name = "cmdSNew"
        Me.cmdSNew.Size = New System.Drawing.Size(100, 35)
        Me.cmdSNew.TabIndex = 1
        Me.cmdSNew.Text = "جديد"
        Me.cmdSNew.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.MSH_C)
        Me.GroupBox4.Controls.Add(Me.cmdSDelete2)
        Me.GroupBox4.Controls.Add(Me.cmdSEdit2)
        Me.GroupBox4.Controls.Add(Me.cmdSNew2)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 166)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(798, 148)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "مخاطبين "
        '
        'cmdSDelete2
        '
        Me.cmdSDelete2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSDelete2.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSDelete2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSDelete2.Location = New System.Drawing.Point(10, 106)
        Me.cmdSDelete2.Name = "cmdSDelete2"
        Me.cmdSDelete2.Size = New System.Drawing.Size(100, 35)
        Me.cmdSDelete2.TabIndex = 3
        Me.cmdSDelete2.Text = "حذف"
        Me.cmdSDelete2.UseVisualStyleBackColor = False
        '
        'cmdSEdit2
        '
        Me.cmdSEdit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSEdit2.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSEdit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSEdit2.Location = New System.Drawing.Point(10, 65)
        Me.cmdSEdit2.Name = "cmdSEdit2"
        Me.cmdSEdit2.Size = New System.Drawing.Size(100, 35)
        Me.cmdSEdit2.TabIndex = 2
        Me.cmdSEdit2.Text = "اصلاح"
        Me.cmdSEdit2.UseVisualStyleBackColor = False
        '
        'cmdSNew2
        '
        Me.cmdSNew2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSNew2.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSNew2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSNew2.Location = New System.Drawing.Point(10, 24)
        Me.cmdSNew2.Name = "cmdSNew2"
        Me.cmdSNew2.Size = New System.Drawing.Size(100, 35)
        Me.cmdSNew2.TabIndex = 1
        Me.cmdSNew2.Text = "جديد"
        Me.cmdSNew2.UseVisualStyleBackColor = False
        '
        'MSH_U
        '
        Me.MSH_U.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH_U.CurrentRowIndex = -1
        Me.MSH_U.Find_text = ""
        Me.MSH_U.Find_Visible = False
        Me.MSH_U.Location = New System.Drawing.Point(113, 25)
        Me.MSH_U.Name = "MSH_U"
        Me.MSH_U.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_U.SelectedIndex = 0
        Me.MSH_U.Size = New System.Drawing.Size(678, 117)
        Me.MSH_U.TabIndex = 4
        Me.MSH_U.Text = "RalvelinDataGridView1"
        Me.MSH_U.Toolbar_Expand = False
        Me.MSH_U.Visible_Top_Tools = False
        Me.MSH_U.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH_U.xCon = Nothing
        '
        'MSH_C
        '
        Me.MSH_C.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH_C.CurrentRowIndex = -1
        Me.MSH_C.Find_text = ""
        Me.MSH_C.Find_Visible = False
        Me.MSH_C.Location = New System.Drawing.Point(113, 24)
        Me.MSH_C.Name = "MSH_C"
        Me.MSH_C.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_C.SelectedIndex = 0
        Me.MSH_C.Size = New System.Drawing.Size(678, 117)
        Me.MSH_C.TabIndex = 5
        Me.MSH_C.Text = "RalvelinDataGridView1"
        Me.MSH_C.Toolbar_Expand = False
        Me.MSH_C.Visible_Top_Tools = False
        Me.MSH_C.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH_C.xCon = Nothing
        '
        'frm_AN_Copy
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(824, 394)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_AN_Copy"
        Me.Text = "رونوشتها"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSEdit As System.Windows.Forms.Button
    Friend WithEvents cmdSNew As System.Windows.Forms.Button
    Friend WithEvents cmdSDelete2 As System.Windows.Forms.Button
    Friend WithEvents cmdSEdit2 As System.Windows.Forms.Button
    Friend WithEvents cmdSNew2 As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents MSH_U As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents MSH_C As RALVELIN.Tools.RALVELINDataGridView
End Class
