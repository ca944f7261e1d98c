<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Shobe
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.txtName = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_ACC1 = New RALVELIN.Tools.Z_ACC()
        Me.Z_ACC2 = New RALVELIN.Tools.Z_ACC()
        Me.Z_ACC3 = New RALVELIN.Tools.Z_ACC()
        Me.Z_ACC4 = New RALVELIN.Tools.Z_ACC()
        Me.Z_ACC5 = New RALVELIN.Tools.Z_ACC()
        Me.User_Info1 = New Amval.User_Info()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي ب" & _
        "انك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.String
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
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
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
        Me.GroupBox1.Location = New System.Drawing.Point(13, 364)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 68)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Z_ACC1
        '
        Me.Z_ACC1.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC1.Caption = "موجودی دارایی:  "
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
        Me.Z_ACC2.Caption = "هزینه استهلاک:  "
        Me.Z_ACC2.Code_Dore = ""
        Me.Z_ACC2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC2.ID = ""
        Me.Z_ACC2.Location = New System.Drawing.Point(13, 143)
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
        Me.Z_ACC3.Location = New System.Drawing.Point(13, 198)
        Me.Z_ACC3.Name = "Z_ACC3"
        Me.Z_ACC3.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC3.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC3.TabIndex = 6
        '
        'Z_ACC4
        '
        Me.Z_ACC4.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC4.Caption = "بستانکاران شعب:"
        Me.Z_ACC4.Code_Dore = ""
        Me.Z_ACC4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC4.ID = ""
        Me.Z_ACC4.Location = New System.Drawing.Point(13, 253)
        Me.Z_ACC4.Name = "Z_ACC4"
        Me.Z_ACC4.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC4.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC4.TabIndex = 7
        '
        'Z_ACC5
        '
        Me.Z_ACC5.BackColor = System.Drawing.Color.Transparent
        Me.Z_ACC5.Caption = "شعبه عامل:           "
        Me.Z_ACC5.Code_Dore = ""
        Me.Z_ACC5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_ACC5.ID = ""
        Me.Z_ACC5.Location = New System.Drawing.Point(13, 308)
        Me.Z_ACC5.Name = "Z_ACC5"
        Me.Z_ACC5.Name_Function = "dbo.H_Name_Hesab"
        Me.Z_ACC5.Size = New System.Drawing.Size(660, 39)
        Me.Z_ACC5.TabIndex = 8
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.ForeColor = System.Drawing.Color.Maroon
        Me.User_Info1.Location = New System.Drawing.Point(483, 0)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(203, 29)
        Me.User_Info1.TabIndex = 32
        '
        'frm_T_Shobe
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(686, 444)
        Me.Controls.Add(Me.User_Info1)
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
        Me.Name = "frm_T_Shobe"
        Me.Text = "تعریف شعبات"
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
    Friend WithEvents User_Info1 As Amval.User_Info
End Class
