<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Hesab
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
        Me.Z_ACC1 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC2 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC3 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC4 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC5 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC6 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC7 = New RALVELIN.Tools.Z_ACC
        Me.Z_ACC8 = New RALVELIN.Tools.Z_ACC
        Me.GroupBox1.SuspendLayout()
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
        Me.Label2.Location = New System.Drawing.Point(490, 40)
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
        Me.CmdSave.Location = New System.Drawing.Point(553, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر ر" & _
                "وي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_No_Clear = False
        Me.txtName.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Same
        Me.txtName.IS_Validate = True
        Me.txtName.Location = New System.Drawing.Point(13, 36)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(471, 36)
        Me.txtName.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(633, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(38, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد :"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Code
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(546, 36)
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
        Me.GroupBox1.Location = New System.Drawing.Point(13, 498)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 68)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Z_ACC1
        '
        Me.Z_ACC1.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC1.Caption = "موجودی انبار اموال:"
        Me.Z_ACC1.Code_Dore = ""
        Me.Z_ACC1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC1.ID = ""
        Me.Z_ACC1.Location = New System.Drawing.Point(13, 88)
        Me.Z_ACC1.Name = "Z_ACC1"
        Me.Z_ACC1.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC1.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC1.TabIndex = 4
        '
        'Z_ACC2
        '
        Me.Z_ACC2.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC2.Caption = "هزینه اسقاط اموال:"
        Me.Z_ACC2.Code_Dore = ""
        Me.Z_ACC2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC2.ID = ""
        Me.Z_ACC2.Location = New System.Drawing.Point(13, 141)
        Me.Z_ACC2.Name = "Z_ACC2"
        Me.Z_ACC2.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC2.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC2.TabIndex = 5
        '
        'Z_ACC3
        '
        Me.Z_ACC3.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC3.Caption = "استهلاک انباشته:"
        Me.Z_ACC3.Code_Dore = ""
        Me.Z_ACC3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC3.ID = ""
        Me.Z_ACC3.Location = New System.Drawing.Point(13, 194)
        Me.Z_ACC3.Name = "Z_ACC3"
        Me.Z_ACC3.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC3.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC3.TabIndex = 6
        '
        'Z_ACC4
        '
        Me.Z_ACC4.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC4.Caption = "هزینه تعمیرات:"
        Me.Z_ACC4.Code_Dore = ""
        Me.Z_ACC4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC4.ID = ""
        Me.Z_ACC4.Location = New System.Drawing.Point(13, 247)
        Me.Z_ACC4.Name = "Z_ACC4"
        Me.Z_ACC4.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC4.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC4.TabIndex = 7
        '
        'Z_ACC5
        '
        Me.Z_ACC5.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC5.Caption = "سرفصل دارایی:  "
        Me.Z_ACC5.Code_Dore = ""
        Me.Z_ACC5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC5.ID = ""
        Me.Z_ACC5.Location = New System.Drawing.Point(13, 300)
        Me.Z_ACC5.Name = "Z_ACC5"
        Me.Z_ACC5.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC5.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC5.TabIndex = 8
        '
        'Z_ACC6
        '
        Me.Z_ACC6.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC6.Caption = "درآمد حاصل از فروش:"
        Me.Z_ACC6.Code_Dore = ""
        Me.Z_ACC6.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC6.ID = ""
        Me.Z_ACC6.Location = New System.Drawing.Point(13, 406)
        Me.Z_ACC6.Name = "Z_ACC6"
        Me.Z_ACC6.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC6.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC6.TabIndex = 10
        '
        'Z_ACC7
        '
        Me.Z_ACC7.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC7.Caption = "هزینه استهلاک:"
        Me.Z_ACC7.Code_Dore = ""
        Me.Z_ACC7.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC7.ID = ""
        Me.Z_ACC7.Location = New System.Drawing.Point(13, 353)
        Me.Z_ACC7.Name = "Z_ACC7"
        Me.Z_ACC7.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC7.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC7.TabIndex = 11
        '
        'Z_ACC8
        '
        Me.Z_ACC8.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC8.Caption = "زیان ناشی از فروش:"
        Me.Z_ACC8.Code_Dore = ""
        Me.Z_ACC8.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC8.ID = ""
        Me.Z_ACC8.Location = New System.Drawing.Point(13, 459)
        Me.Z_ACC8.Name = "Z_ACC8"
        Me.Z_ACC8.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC8.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC8.TabIndex = 12
        '
        'frm_T_Hesab
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(686, 578)
        Me.Controls.Add(Me.Z_ACC8)
        Me.Controls.Add(Me.Z_ACC7)
        Me.Controls.Add(Me.Z_ACC6)
        Me.Controls.Add(Me.Z_ACC5)
        Me.Controls.Add(Me.Z_ACC4)
        Me.Controls.Add(Me.Z_ACC3)
        Me.Controls.Add(Me.Z_ACC2)
        Me.Controls.Add(Me.Z_ACC1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "frm_T_Hesab"
        Me.Text = "ارتباط با حسابداری"
        Me.GroupBox1.ResumeLayout(False)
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
    Friend WithEvents Z_ACC1 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC2 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC3 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC4 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC5 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC6 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC7 As RALVELIN.Tools.Z_ACC
    Friend WithEvents Z_ACC8 As RALVELIN.Tools.Z_ACC
End Class
