<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S_SMS_Setting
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
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.CHB_BGN = New RALVELIN.Tools.Checkbox()
        Me.cmd_Pish = New System.Windows.Forms.Button()
        Me.CHB_SMS = New RALVELIN.Tools.Checkbox()
        Me.txt_Matn = New RALVELIN.Tools.Textbox()
        Me.Z_Magic_SMS1 = New RALVELIN.SMS.Z_Magic_SMS()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_Name = New RALVELIN.Tools.Textbox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CB_Form = New RALVELIN.Tools.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_Send = New RALVELIN.Tools.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.CmdSave.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(802, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 1
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلا" & _
                "عات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.DarkGray
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CHB_BGN)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.cmd_Pish)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 517)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(909, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(282, 23)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(447, 37)
        Me.Z_User_Combo1.TabIndex = 5
        '
        'CHB_BGN
        '
        Me.CHB_BGN.AutoSize = True
        Me.CHB_BGN.Checked = True
        Me.CHB_BGN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_BGN.IS_NextFocus = True
        Me.CHB_BGN.Location = New System.Drawing.Point(735, 24)
        Me.CHB_BGN.Name = "CHB_BGN"
        Me.CHB_BGN.Size = New System.Drawing.Size(60, 33)
        Me.CHB_BGN.TabIndex = 3
        Me.CHB_BGN.Text = "فعال"
        Me.CHB_BGN.UseVisualStyleBackColor = True
        '
        'cmd_Pish
        '
        Me.cmd_Pish.BackColor = System.Drawing.Color.DarkGray
        Me.cmd_Pish.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Pish.Location = New System.Drawing.Point(155, 24)
        Me.cmd_Pish.Name = "cmd_Pish"
        Me.cmd_Pish.Size = New System.Drawing.Size(121, 35)
        Me.cmd_Pish.TabIndex = 0
        Me.cmd_Pish.Text = "پیش نمایش"
        Me.cmd_Pish.UseVisualStyleBackColor = False
        '
        'CHB_SMS
        '
        Me.CHB_SMS.AutoSize = True
        Me.CHB_SMS.IS_NextFocus = True
        Me.CHB_SMS.Location = New System.Drawing.Point(236, 23)
        Me.CHB_SMS.Name = "CHB_SMS"
        Me.CHB_SMS.Size = New System.Drawing.Size(222, 33)
        Me.CHB_SMS.TabIndex = 2
        Me.CHB_SMS.Text = "ارسال پیامک خودکار فعال باشد"
        Me.CHB_SMS.UseVisualStyleBackColor = True
        '
        'txt_Matn
        '
        Me.txt_Matn.BackColor = System.Drawing.Color.White
        Me.txt_Matn.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Matn.IS_NextFocus = False
        Me.txt_Matn.IS_No_Clear = False
        Me.txt_Matn.IS_Number = CType(0, Byte)
        Me.txt_Matn.IS_Validate = True
        Me.txt_Matn.Location = New System.Drawing.Point(12, 67)
        Me.txt_Matn.MaxLength = 300
        Me.txt_Matn.Multiline = True
        Me.txt_Matn.Name = "txt_Matn"
        Me.txt_Matn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Matn.Size = New System.Drawing.Size(733, 451)
        Me.txt_Matn.TabIndex = 4
        Me.txt_Matn.Value = ""
        '
        'Z_Magic_SMS1
        '
        Me.Z_Magic_SMS1.Location = New System.Drawing.Point(747, 67)
        Me.Z_Magic_SMS1.Name = "Z_Magic_SMS1"
        Me.Z_Magic_SMS1.Size = New System.Drawing.Size(175, 451)
        Me.Z_Magic_SMS1.TabIndex = 51
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(630, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 29)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "عنوان:"
        '
        'txt_Name
        '
        Me.txt_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Name.IS_NextFocus = True
        Me.txt_Name.IS_No_Clear = False
        Me.txt_Name.IS_Number = CType(0, Byte)
        Me.txt_Name.IS_Validate = True
        Me.txt_Name.Location = New System.Drawing.Point(464, 20)
        Me.txt_Name.MaxLength = 200
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.Size = New System.Drawing.Size(160, 36)
        Me.txt_Name.TabIndex = 1
        Me.txt_Name.Value = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(887, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 29)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "فرم:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_Form
        '
        Me.CB_Form.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Form.FormattingEnabled = True
        Me.CB_Form.IS_NextFocus = True
        Me.CB_Form.Location = New System.Drawing.Point(688, 20)
        Me.CB_Form.Name = "CB_Form"
        Me.CB_Form.Size = New System.Drawing.Size(196, 37)
        Me.CB_Form.TabIndex = 0
        Me.CB_Form.Value = -1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(157, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 29)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "نوع ارسال:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_Send
        '
        Me.CB_Send.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Send.FormattingEnabled = True
        Me.CB_Send.IS_NextFocus = True
        Me.CB_Send.Items.AddRange(New Object() {"با امکان تغییر متن", "بدون امکان تغییر متن", "بدون مشاهده ارسال شود"})
        Me.CB_Send.Location = New System.Drawing.Point(12, 16)
        Me.CB_Send.Name = "CB_Send"
        Me.CB_Send.Size = New System.Drawing.Size(139, 37)
        Me.CB_Send.TabIndex = 3
        Me.CB_Send.Value = -1
        '
        'frm_S_SMS_Setting
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(935, 597)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_Send)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.CB_Form)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.Z_Magic_SMS1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txt_Matn)
        Me.Controls.Add(Me.CHB_SMS)
        Me.Name = "frm_S_SMS_Setting"
        Me.Text = "تنظيمات پیامک هوشمند"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents cmd_Pish As System.Windows.Forms.Button
    Friend WithEvents CHB_SMS As RALVELIN.Tools.Checkbox
    Friend WithEvents txt_Matn As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Magic_SMS1 As RALVELIN.SMS.Z_Magic_SMS
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Name As RALVELIN.Tools.Textbox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CB_Form As RALVELIN.Tools.ComboBox
    Friend WithEvents CHB_BGN As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_Send As RALVELIN.Tools.ComboBox
End Class
