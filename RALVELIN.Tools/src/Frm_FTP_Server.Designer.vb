<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FTP_Server
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FTP_Server))
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FTP_Address = New RALVELIN.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TXTPass = New RALVELIN.Tools.Textbox()
        Me.TXTName = New RALVELIN.Tools.Textbox()
        Me.TXTCode = New RALVELIN.Tools.Textbox()
        Me.TXTUser = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CHB_Zip = New System.Windows.Forms.CheckBox()
        Me.CHB_Enc = New System.Windows.Forms.CheckBox()
        Me.TXT_ENC1 = New RALVELIN.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TXT_ENC2 = New RALVELIN.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TXTPreWord = New RALVELIN.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(6, 25)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 39
        Me.CmdExit.Text = "Thoát [Esc]"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "Quay lại trình đơn chính")
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(530, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 38
        Me.CmdSave.Text = "Ghi [F4]"
        Me.CmdSave.UseVisualStyleBackColor = True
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
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 272)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(641, 68)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'FTP_Address
        '
        Me.FTP_Address.IS_NextFocus = True
        Me.FTP_Address.IS_No_Clear = False
        Me.FTP_Address.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.FTP_Address.IS_Validate = True
        Me.FTP_Address.Location = New System.Drawing.Point(15, 76)
        Me.FTP_Address.MaxLength = 50
        Me.FTP_Address.Name = "FTP_Address"
        Me.FTP_Address.Size = New System.Drawing.Size(531, 36)
        Me.FTP_Address.TabIndex = 3
        Me.FTP_Address.Value = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(552, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 29)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Địa chỉ FTP"
        '
        'TXTPass
        '
        Me.TXTPass.IS_NextFocus = True
        Me.TXTPass.IS_No_Clear = False
        Me.TXTPass.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXTPass.IS_Validate = True
        Me.TXTPass.Location = New System.Drawing.Point(15, 130)
        Me.TXTPass.MaxLength = 50
        Me.TXTPass.Name = "TXTPass"
        Me.TXTPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXTPass.Size = New System.Drawing.Size(221, 36)
        Me.TXTPass.TabIndex = 5
        Me.TXTPass.Value = ""
        '
        'TXTName
        '
        Me.TXTName.IS_NextFocus = True
        Me.TXTName.IS_No_Clear = False
        Me.TXTName.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXTName.IS_Validate = True
        Me.TXTName.Location = New System.Drawing.Point(155, 25)
        Me.TXTName.MaxLength = 50
        Me.TXTName.Name = "TXTName"
        Me.TXTName.Size = New System.Drawing.Size(237, 36)
        Me.TXTName.TabIndex = 1
        Me.TXTName.Value = ""
        '
        'TXTCode
        '
        Me.TXTCode.IS_NextFocus = True
        Me.TXTCode.IS_No_Clear = False
        Me.TXTCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        Me.TXTCode.IS_Validate = False
        Me.TXTCode.Location = New System.Drawing.Point(492, 25)
        Me.TXTCode.MaxLength = 7
        Me.TXTCode.Name = "TXTCode"
        Me.TXTCode.Size = New System.Drawing.Size(54, 36)
        Me.TXTCode.TabIndex = 0
        Me.TXTCode.Text = "123456"
        Me.TXTCode.Value = 0L
        '
        'TXTUser
        '
        Me.TXTUser.IS_NextFocus = True
        Me.TXTUser.IS_No_Clear = False
        Me.TXTUser.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXTUser.IS_Validate = True
        Me.TXTUser.Location = New System.Drawing.Point(343, 130)
        Me.TXTUser.MaxLength = 50
        Me.TXTUser.Name = "TXTUser"
        Me.TXTUser.Size = New System.Drawing.Size(203, 36)
        Me.TXTUser.TabIndex = 4
        Me.TXTUser.Value = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(102, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(37, 29)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Mã"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"FTP"})
        Me.ComboBox1.Location = New System.Drawing.Point(15, 25)
        Me.ComboBox1.MaxLength = 50
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(78, 37)
        Me.ComboBox1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(247, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 29)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Pass"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(608, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(35, 29)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Tên"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(570, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 29)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "UserID"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 1000
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(398, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 29)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Chương"
        '
        'CHB_Zip
        '
        Me.CHB_Zip.AutoSize = True
        Me.CHB_Zip.Location = New System.Drawing.Point(492, 191)
        Me.CHB_Zip.Name = "CHB_Zip"
        Me.CHB_Zip.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Zip.TabIndex = 6
        Me.CHB_Zip.Text = "Có nén File"
        Me.CHB_Zip.UseVisualStyleBackColor = True
        '
        'CHB_Enc
        '
        Me.CHB_Enc.AutoSize = True
        Me.CHB_Enc.Location = New System.Drawing.Point(515, 238)
        Me.CHB_Enc.Name = "CHB_Enc"
        Me.CHB_Enc.Size = New System.Drawing.Size(123, 33)
        Me.CHB_Enc.TabIndex = 7
        Me.CHB_Enc.Text = "Có Pass Zip"
        Me.CHB_Enc.UseVisualStyleBackColor = True
        '
        'TXT_ENC1
        '
        Me.TXT_ENC1.IS_NextFocus = True
        Me.TXT_ENC1.IS_No_Clear = False
        Me.TXT_ENC1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_ENC1.IS_Validate = False
        Me.TXT_ENC1.Location = New System.Drawing.Point(285, 236)
        Me.TXT_ENC1.MaxLength = 50
        Me.TXT_ENC1.Name = "TXT_ENC1"
        Me.TXT_ENC1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_ENC1.Size = New System.Drawing.Size(150, 36)
        Me.TXT_ENC1.TabIndex = 8
        Me.TXT_ENC1.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(441, 240)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 29)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Pass"
        '
        'TXT_ENC2
        '
        Me.TXT_ENC2.IS_NextFocus = True
        Me.TXT_ENC2.IS_No_Clear = False
        Me.TXT_ENC2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXT_ENC2.IS_Validate = False
        Me.TXT_ENC2.Location = New System.Drawing.Point(12, 236)
        Me.TXT_ENC2.MaxLength = 50
        Me.TXT_ENC2.Name = "TXT_ENC2"
        Me.TXT_ENC2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TXT_ENC2.Size = New System.Drawing.Size(150, 36)
        Me.TXT_ENC2.TabIndex = 9
        Me.TXT_ENC2.Value = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(176, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 29)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Re-Pass"
        '
        'TXTPreWord
        '
        Me.TXTPreWord.IS_NextFocus = True
        Me.TXTPreWord.IS_No_Clear = False
        Me.TXTPreWord.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.TXTPreWord.IS_Validate = True
        Me.TXTPreWord.Location = New System.Drawing.Point(15, 183)
        Me.TXTPreWord.MaxLength = 50
        Me.TXTPreWord.Name = "TXTPreWord"
        Me.TXTPreWord.Size = New System.Drawing.Size(221, 36)
        Me.TXTPreWord.TabIndex = 45
        Me.TXTPreWord.Value = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(247, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 29)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "PreWord"
        '
        'frm_FTP_Server
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(665, 351)
        Me.Controls.Add(Me.TXTPreWord)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TXT_ENC2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TXT_ENC1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CHB_Enc)
        Me.Controls.Add(Me.CHB_Zip)
        Me.Controls.Add(Me.FTP_Address)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TXTPass)
        Me.Controls.Add(Me.TXTName)
        Me.Controls.Add(Me.TXTCode)
        Me.Controls.Add(Me.TXTUser)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_FTP_Server"
        Me.Text = "Cấu hình FTP Server"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FTP_Address As Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TXTPass As Textbox
    Friend WithEvents TXTName As Textbox
    Friend WithEvents TXTCode As Textbox
    Friend WithEvents TXTUser As Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CHB_Zip As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_Enc As System.Windows.Forms.CheckBox
    Friend WithEvents TXT_ENC1 As Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TXT_ENC2 As Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TXTPreWord As Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
