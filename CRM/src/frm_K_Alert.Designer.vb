Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_K_Alert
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
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdPer = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdShow = New System.Windows.Forms.Button
        Me.GR_1 = New System.Windows.Forms.GroupBox
        Me.cmd_S1 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Z_Price_S1 = New RALVELIN.Tools.Z_Price
        Me.GR_2 = New System.Windows.Forms.GroupBox
        Me.cmd_S2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Z_Price_S2 = New RALVELIN.Tools.Z_Price
        Me.GR_3 = New System.Windows.Forms.GroupBox
        Me.cmd_S3 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Z_Price_S3 = New RALVELIN.Tools.Z_Price
        Me.GroupBox1.SuspendLayout()
        Me.GR_1.SuspendLayout()
        Me.GR_2.SuspendLayout()
        Me.GR_3.SuspendLayout()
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
        Me.CmdExit.BackColor = System.Drawing.Color.DarkGray
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdPer
        '
        Me.cmdPer.BackColor = System.Drawing.Color.DarkGray
        Me.cmdPer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPer.Location = New System.Drawing.Point(342, 24)
        Me.cmdPer.Name = "cmdPer"
        Me.cmdPer.Size = New System.Drawing.Size(100, 35)
        Me.cmdPer.TabIndex = 3
        Me.cmdPer.Text = "<<"
        Me.ToltHelp.SetToolTip(Me.cmdPer, "(Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "رفتن به سطح بعدي")
        Me.cmdPer.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.DarkGray
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNext.Location = New System.Drawing.Point(234, 24)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(100, 35)
        Me.cmdNext.TabIndex = 4
        Me.cmdNext.Text = ">>"
        Me.ToltHelp.SetToolTip(Me.cmdNext, "(Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "رفتن به سطح بعدي")
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdPer)
        Me.GroupBox1.Controls.Add(Me.cmdNext)
        Me.GroupBox1.Controls.Add(Me.CmdShow)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 332)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(677, 68)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'CmdShow
        '
        Me.CmdShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdShow.BackColor = System.Drawing.Color.DarkGray
        Me.CmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdShow.Location = New System.Drawing.Point(523, 24)
        Me.CmdShow.Name = "CmdShow"
        Me.CmdShow.Size = New System.Drawing.Size(145, 35)
        Me.CmdShow.TabIndex = 2
        Me.CmdShow.Text = "نمایش تقویم"
        Me.CmdShow.UseVisualStyleBackColor = False
        '
        'GR_1
        '
        Me.GR_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_1.Controls.Add(Me.cmd_S1)
        Me.GR_1.Controls.Add(Me.Label5)
        Me.GR_1.Controls.Add(Me.Z_Price_S1)
        Me.GR_1.Location = New System.Drawing.Point(14, 27)
        Me.GR_1.Name = "GR_1"
        Me.GR_1.Size = New System.Drawing.Size(677, 86)
        Me.GR_1.TabIndex = 3
        Me.GR_1.TabStop = False
        Me.GR_1.Text = "امروز  1392/01/29"
        '
        'cmd_S1
        '
        Me.cmd_S1.BackColor = System.Drawing.Color.DarkGray
        Me.cmd_S1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_S1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_S1.Location = New System.Drawing.Point(323, 35)
        Me.cmd_S1.Name = "cmd_S1"
        Me.cmd_S1.Size = New System.Drawing.Size(36, 36)
        Me.cmd_S1.TabIndex = 35
        Me.cmd_S1.Text = "..."
        Me.cmd_S1.UseMnemonic = False
        Me.cmd_S1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(546, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(127, 29)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "فاکتورهای منقضی:"
        '
        'Z_Price_S1
        '
        Me.Z_Price_S1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_S1.Enabled = False
        Me.Z_Price_S1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_S1.IS_Focus_Format = True
        Me.Z_Price_S1.IS_NextFocus = True
        Me.Z_Price_S1.Location = New System.Drawing.Point(365, 35)
        Me.Z_Price_S1.Name = "Z_Price_S1"
        Me.Z_Price_S1.Size = New System.Drawing.Size(175, 36)
        Me.Z_Price_S1.TabIndex = 7
        Me.Z_Price_S1.text = "0"
        Me.Z_Price_S1.z_Price = 0
        Me.Z_Price_S1.z_RedOnly = False
        '
        'GR_2
        '
        Me.GR_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_2.Controls.Add(Me.cmd_S2)
        Me.GR_2.Controls.Add(Me.Label3)
        Me.GR_2.Controls.Add(Me.Z_Price_S2)
        Me.GR_2.Location = New System.Drawing.Point(14, 130)
        Me.GR_2.Name = "GR_2"
        Me.GR_2.Size = New System.Drawing.Size(677, 86)
        Me.GR_2.TabIndex = 10
        Me.GR_2.TabStop = False
        Me.GR_2.Text = "امروز  1392/01/29"
        '
        'cmd_S2
        '
        Me.cmd_S2.BackColor = System.Drawing.Color.DarkGray
        Me.cmd_S2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_S2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_S2.Location = New System.Drawing.Point(323, 35)
        Me.cmd_S2.Name = "cmd_S2"
        Me.cmd_S2.Size = New System.Drawing.Size(36, 36)
        Me.cmd_S2.TabIndex = 36
        Me.cmd_S2.Text = "..."
        Me.cmd_S2.UseMnemonic = False
        Me.cmd_S2.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(546, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(127, 29)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "فاکتورهای منقضی:"
        '
        'Z_Price_S2
        '
        Me.Z_Price_S2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_S2.Enabled = False
        Me.Z_Price_S2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_S2.IS_Focus_Format = True
        Me.Z_Price_S2.IS_NextFocus = True
        Me.Z_Price_S2.Location = New System.Drawing.Point(365, 35)
        Me.Z_Price_S2.Name = "Z_Price_S2"
        Me.Z_Price_S2.Size = New System.Drawing.Size(175, 36)
        Me.Z_Price_S2.TabIndex = 7
        Me.Z_Price_S2.text = "0"
        Me.Z_Price_S2.z_Price = 0
        Me.Z_Price_S2.z_RedOnly = False
        '
        'GR_3
        '
        Me.GR_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_3.Controls.Add(Me.cmd_S3)
        Me.GR_3.Controls.Add(Me.Label6)
        Me.GR_3.Controls.Add(Me.Z_Price_S3)
        Me.GR_3.Location = New System.Drawing.Point(14, 238)
        Me.GR_3.Name = "GR_3"
        Me.GR_3.Size = New System.Drawing.Size(677, 86)
        Me.GR_3.TabIndex = 10
        Me.GR_3.TabStop = False
        Me.GR_3.Text = "امروز  1392/01/29"
        '
        'cmd_S3
        '
        Me.cmd_S3.BackColor = System.Drawing.Color.DarkGray
        Me.cmd_S3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_S3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_S3.Location = New System.Drawing.Point(323, 35)
        Me.cmd_S3.Name = "cmd_S3"
        Me.cmd_S3.Size = New System.Drawing.Size(36, 36)
        Me.cmd_S3.TabIndex = 36
        Me.cmd_S3.Text = "..."
        Me.cmd_S3.UseMnemonic = False
        Me.cmd_S3.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(546, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(127, 29)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "فاکتورهای منقضی:"
        '
        'Z_Price_S3
        '
        Me.Z_Price_S3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_S3.Enabled = False
        Me.Z_Price_S3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_S3.IS_Focus_Format = True
        Me.Z_Price_S3.IS_NextFocus = True
        Me.Z_Price_S3.Location = New System.Drawing.Point(365, 35)
        Me.Z_Price_S3.Name = "Z_Price_S3"
        Me.Z_Price_S3.Size = New System.Drawing.Size(175, 36)
        Me.Z_Price_S3.TabIndex = 7
        Me.Z_Price_S3.text = "0"
        Me.Z_Price_S3.z_Price = 0
        Me.Z_Price_S3.z_RedOnly = False
        '
        'frm_K_Alert
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(703, 412)
        Me.Controls.Add(Me.GR_3)
        Me.Controls.Add(Me.GR_2)
        Me.Controls.Add(Me.GR_1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_K_Alert"
        Me.Text = "یاد آوری"
        Me.GroupBox1.ResumeLayout(False)
        Me.GR_1.ResumeLayout(False)
        Me.GR_1.PerformLayout()
        Me.GR_2.ResumeLayout(False)
        Me.GR_2.PerformLayout()
        Me.GR_3.ResumeLayout(False)
        Me.GR_3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents Z_Price_S1 As RALVELIN.Tools.Z_Price
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GR_1 As System.Windows.Forms.GroupBox
    Friend WithEvents GR_2 As System.Windows.Forms.GroupBox
    Friend WithEvents GR_3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Z_Price_S2 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Z_Price_S3 As RALVELIN.Tools.Z_Price
    Friend WithEvents CmdShow As System.Windows.Forms.Button
    Friend WithEvents cmd_S1 As System.Windows.Forms.Button
    Friend WithEvents cmd_S2 As System.Windows.Forms.Button
    Friend WithEvents cmd_S3 As System.Windows.Forms.Button
    Friend WithEvents cmdPer As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
End Class
