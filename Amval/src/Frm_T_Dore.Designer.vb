<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Dore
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
        Me.CmdExit = New System.Windows.Forms.Button
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Z_ACC1 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC2 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC3 = New RALVELIN.Tools.Z_ACC
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_Mal = New RALVELIN.Tools.Textbox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAvarez = New RALVELIN.Tools.Textbox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(553, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(607, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(69, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد دوره:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Int
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(520, 34)
        Me.txtCode.MaxLength = 5
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(81, 36)
        Me.txtCode.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 295)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 68)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Z_ACC1
        '
        Me.Z_ACC1.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC1.Caption = "ارتباط با حسابداری:"
        Me.Z_ACC1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC1.ID = ""
        Me.Z_ACC1.Location = New System.Drawing.Point(13, 32)
        Me.Z_ACC1.Name = "Z_ACC1"
        Me.Z_ACC1.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC1.Size = New System.Drawing.Size(518, 39)
        Me.Z_ACC1.TabIndex = 4
        '
        'Z_ACC2
        '
        Me.Z_ACC2.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC2.Caption = "ارتباط با حسابداری:"
        Me.Z_ACC2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC2.ID = ""
        Me.Z_ACC2.Location = New System.Drawing.Point(13, 31)
        Me.Z_ACC2.Name = "Z_ACC2"
        Me.Z_ACC2.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC2.Size = New System.Drawing.Size(518, 39)
        Me.Z_ACC2.TabIndex = 5
        '
        'Z_ACC3
        '
        Me.Z_ACC3.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC3.Caption = "تخفیفات:"
        Me.Z_ACC3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC3.ID = ""
        Me.Z_ACC3.Location = New System.Drawing.Point(15, 249)
        Me.Z_ACC3.Name = "Z_ACC3"
        Me.Z_ACC3.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC3.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC3.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(594, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 29)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "درصد:"
        '
        'txt_Mal
        '
        Me.txt_Mal.IS_NextFocus = True
        Me.txt_Mal.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.SngLbl
        Me.txt_Mal.IS_Validate = False
        Me.txt_Mal.Location = New System.Drawing.Point(537, 35)
        Me.txt_Mal.MaxLength = 3
        Me.txt_Mal.Name = "txt_Mal"
        Me.txt_Mal.Size = New System.Drawing.Size(51, 36)
        Me.txt_Mal.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(594, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 29)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "درصد:"
        '
        'txtAvarez
        '
        Me.txtAvarez.IS_NextFocus = True
        Me.txtAvarez.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.SngLbl
        Me.txtAvarez.IS_Validate = False
        Me.txtAvarez.Location = New System.Drawing.Point(537, 32)
        Me.txtAvarez.MaxLength = 3
        Me.txtAvarez.Name = "txtAvarez"
        Me.txtAvarez.Size = New System.Drawing.Size(51, 36)
        Me.txtAvarez.TabIndex = 27
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txt_Mal)
        Me.GroupBox2.Controls.Add(Me.Z_ACC1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(662, 77)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مالیات بر ارزش افزوده"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Z_ACC2)
        Me.GroupBox3.Controls.Add(Me.txtAvarez)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 158)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(662, 77)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "عوارض شهرداری"
        '
        'frm_T_Dore
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(686, 375)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Z_ACC3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "frm_T_Dore"
        Me.Text = "تعریف انبار"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_ACC1 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC2 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC3 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Mal As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAvarez As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
