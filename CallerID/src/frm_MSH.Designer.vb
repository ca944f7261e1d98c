<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_MSH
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
        Me.CmdEdit = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.CmdBGN = New System.Windows.Forms.Button()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TMI_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.MSH = New RALVELIN.Tools.RALVELINDataGridView()
        Me.CMS.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'CmdEdit
        '
        Me.CmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Location = New System.Drawing.Point(889, 23)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(90, 35)
        Me.CmdEdit.TabIndex = 1
        Me.CmdEdit.Text = "اصلاح"
        Me.ToltHelp.SetToolTip(Me.CmdEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صو" & _
                "رتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد كد آن قابل اصلاح " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پيغام خطا داده مي شود.")
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Location = New System.Drawing.Point(771, 23)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(90, 35)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.Text = "حذف"
        Me.ToltHelp.SetToolTip(Me.cmdDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورتي كه داده مورد نظر شما در جاي دي" & _
                "گري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد قابل حذف نمي باشد و پيغام " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Location = New System.Drawing.Point(985, 23)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(90, 35)
        Me.CmdNew.TabIndex = 0
        Me.CmdNew.Text = "جديد"
        Me.ToltHelp.SetToolTip(Me.CmdNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Location = New System.Drawing.Point(389, 23)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(90, 35)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "چاپ"
        Me.ToltHelp.SetToolTip(Me.cmdPrint, "(Ctrl + P)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "چاپ اطلاعات")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelect.Location = New System.Drawing.Point(104, 23)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(90, 35)
        Me.cmdSelect.TabIndex = 4
        Me.cmdSelect.Text = "انتخاب"
        Me.ToltHelp.SetToolTip(Me.cmdSelect, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "انتخاب اطلاعات مورد نظر")
        Me.cmdSelect.UseVisualStyleBackColor = False
        '
        'CmdBGN
        '
        Me.CmdBGN.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdBGN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdBGN.Location = New System.Drawing.Point(485, 23)
        Me.CmdBGN.Name = "CmdBGN"
        Me.CmdBGN.Size = New System.Drawing.Size(90, 35)
        Me.CmdBGN.TabIndex = 8
        Me.CmdBGN.Text = "بایگانی"
        Me.ToltHelp.SetToolTip(Me.CmdBGN, "بایگانی اطلاعات")
        Me.CmdBGN.UseVisualStyleBackColor = False
        Me.CmdBGN.Visible = False
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.ToolStripSeparator1, Me.TMI_Delet, Me.ToolStripSeparator2, Me.TMI_Print})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(144, 104)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.TMI_New.Size = New System.Drawing.Size(143, 22)
        Me.TMI_New.Text = "جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.TMI_Edit.Size = New System.Drawing.Size(143, 22)
        Me.TMI_Edit.Text = "اصلاح"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'TMI_Delet
        '
        Me.TMI_Delet.Name = "TMI_Delet"
        Me.TMI_Delet.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.TMI_Delet.Size = New System.Drawing.Size(143, 22)
        Me.TMI_Delet.Text = "حذف"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(140, 6)
        '
        'TMI_Print
        '
        Me.TMI_Print.Name = "TMI_Print"
        Me.TMI_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.TMI_Print.Size = New System.Drawing.Size(143, 22)
        Me.TMI_Print.Text = "چاپ"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdBGN)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdSelect)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.CmdEdit)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 585)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1085, 68)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'MSH
        '
        Me.MSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.Find_text = ""
        Me.MSH.Find_Visible = True
        Me.MSH.Location = New System.Drawing.Point(11, 12)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH.SelectedIndex = 0
        Me.MSH.Size = New System.Drawing.Size(1084, 573)
        Me.MSH.TabIndex = 0
        Me.MSH.Text = "RalvelinDataGridView1"
        Me.MSH.Toolbar_Expand = False
        Me.MSH.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH.xCon = Nothing
        '
        'frm_MSH
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1108, 661)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_MSH"
        Me.Text = "حذف و اصلاح"
        Me.CMS.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox1 As RALVELIN.Tools.Textbox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdSelect As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TMI_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSH As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents CmdBGN As System.Windows.Forms.Button
    Private WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
End Class
