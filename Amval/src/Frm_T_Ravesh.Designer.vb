<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Ravesh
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
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.txtName = New RALVELIN.Tools.Textbox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New RALVELIN.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RB_Most = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RB_Sabet = New System.Windows.Forms.RadioButton
        Me.RB_Sood = New System.Windows.Forms.RadioButton
        Me.RB_No = New System.Windows.Forms.RadioButton
        Me.txtVahed = New RALVELIN.Tools.Textbox
        Me.RB_Nozol = New System.Windows.Forms.RadioButton
        Me.lblVahed = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(479, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "عنوان:"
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
        Me.CmdSave.Location = New System.Drawing.Point(588, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با " & _
                "زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.String
        Me.txtName.IS_Validate = True
        Me.txtName.Location = New System.Drawing.Point(13, 45)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(460, 36)
        Me.txtName.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(638, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(35, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(535, 45)
        Me.txtCode.MaxLength = 5
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(95, 36)
        Me.txtCode.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 173)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(695, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'RB_Most
        '
        Me.RB_Most.AutoSize = True
        Me.RB_Most.Checked = True
        Me.RB_Most.Location = New System.Drawing.Point(485, 31)
        Me.RB_Most.Name = "RB_Most"
        Me.RB_Most.Size = New System.Drawing.Size(79, 33)
        Me.RB_Most.TabIndex = 1
        Me.RB_Most.TabStop = True
        Me.RB_Most.Text = "مستقیم"
        Me.RB_Most.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_Sabet)
        Me.GroupBox2.Controls.Add(Me.RB_Sood)
        Me.GroupBox2.Controls.Add(Me.RB_No)
        Me.GroupBox2.Controls.Add(Me.txtVahed)
        Me.GroupBox2.Controls.Add(Me.RB_Nozol)
        Me.GroupBox2.Controls.Add(Me.RB_Most)
        Me.GroupBox2.Controls.Add(Me.lblVahed)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 87)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(695, 85)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "روش محاسبه استهلاک"
        '
        'RB_Sabet
        '
        Me.RB_Sabet.AutoSize = True
        Me.RB_Sabet.Location = New System.Drawing.Point(198, 31)
        Me.RB_Sabet.Name = "RB_Sabet"
        Me.RB_Sabet.Size = New System.Drawing.Size(91, 33)
        Me.RB_Sabet.TabIndex = 4
        Me.RB_Sabet.Text = "مبلغ ثابت"
        Me.RB_Sabet.UseVisualStyleBackColor = True
        '
        'RB_Sood
        '
        Me.RB_Sood.AutoSize = True
        Me.RB_Sood.Location = New System.Drawing.Point(306, 31)
        Me.RB_Sood.Name = "RB_Sood"
        Me.RB_Sood.Size = New System.Drawing.Size(79, 33)
        Me.RB_Sood.TabIndex = 3
        Me.RB_Sood.Text = "صعودی"
        Me.RB_Sood.UseVisualStyleBackColor = True
        '
        'RB_No
        '
        Me.RB_No.AutoSize = True
        Me.RB_No.Location = New System.Drawing.Point(581, 31)
        Me.RB_No.Name = "RB_No"
        Me.RB_No.Size = New System.Drawing.Size(101, 33)
        Me.RB_No.TabIndex = 0
        Me.RB_No.Text = "بدون روش"
        Me.RB_No.UseVisualStyleBackColor = True
        '
        'txtVahed
        '
        Me.txtVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVahed.IS_NextFocus = True
        Me.txtVahed.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.String
        Me.txtVahed.IS_Validate = False
        Me.txtVahed.Location = New System.Drawing.Point(68, 29)
        Me.txtVahed.MaxLength = 7
        Me.txtVahed.Name = "txtVahed"
        Me.txtVahed.Size = New System.Drawing.Size(124, 36)
        Me.txtVahed.TabIndex = 5
        '
        'RB_Nozol
        '
        Me.RB_Nozol.AutoSize = True
        Me.RB_Nozol.Location = New System.Drawing.Point(402, 31)
        Me.RB_Nozol.Name = "RB_Nozol"
        Me.RB_Nozol.Size = New System.Drawing.Size(66, 33)
        Me.RB_Nozol.TabIndex = 2
        Me.RB_Nozol.Text = "نزولی"
        Me.RB_Nozol.UseVisualStyleBackColor = True
        '
        'lblVahed
        '
        Me.lblVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed.AutoSize = True
        Me.lblVahed.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed.Location = New System.Drawing.Point(18, 33)
        Me.lblVahed.Name = "lblVahed"
        Me.lblVahed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVahed.Size = New System.Drawing.Size(39, 29)
        Me.lblVahed.TabIndex = 4
        Me.lblVahed.Text = "ریال"
        '
        'frm_T_Ravesh
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(721, 253)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "frm_T_Ravesh"
        Me.Text = "تعریف قوانین استهلاک"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents RB_Most As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_No As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Nozol As System.Windows.Forms.RadioButton
    Friend WithEvents lblVahed As System.Windows.Forms.Label
    Friend WithEvents txtVahed As RALVELIN.Tools.Textbox
    Friend WithEvents RB_Sood As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Sabet As System.Windows.Forms.RadioButton
End Class
