<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_C_SMS_Setting
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Z_Magic_SMS_J = New RALVELIN.SMS.Z_Magic_SMS()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.IS_SMS_Jalase = New RALVELIN.Tools.Checkbox()
        Me.SMS_Jalase = New RALVELIN.Tools.Textbox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Z_Magic_SMS_G = New RALVELIN.SMS.Z_Magic_SMS()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.IS_SMS_Gharar = New RALVELIN.Tools.Checkbox()
        Me.SMS_Gharar = New RALVELIN.Tools.Textbox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Z_Magic_SMS_JS = New RALVELIN.SMS.Z_Magic_SMS()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New RALVELIN.Tools.Checkbox()
        Me.txt_Sorat = New RALVELIN.Tools.Textbox()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(813, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي " &
        "بانك اطلاعاتي ذخيره مي شوند")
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
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 524)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(920, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Z_Magic_SMS_J)
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.IS_SMS_Jalase)
        Me.TabPage3.Controls.Add(Me.SMS_Jalase)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(915, 460)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "جلسات"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Z_Magic_SMS_J
        '
        Me.Z_Magic_SMS_J.Location = New System.Drawing.Point(733, 45)
        Me.Z_Magic_SMS_J.Name = "Z_Magic_SMS_J"
        Me.Z_Magic_SMS_J.Size = New System.Drawing.Size(175, 408)
        Me.Z_Magic_SMS_J.TabIndex = 53
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(6, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(121, 35)
        Me.Button2.TabIndex = 47
        Me.Button2.Text = "پیش نمایش"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'IS_SMS_Jalase
        '
        Me.IS_SMS_Jalase.AutoSize = True
        Me.IS_SMS_Jalase.IS_NextFocus = True
        Me.IS_SMS_Jalase.Location = New System.Drawing.Point(686, 9)
        Me.IS_SMS_Jalase.Name = "IS_SMS_Jalase"
        Me.IS_SMS_Jalase.Size = New System.Drawing.Size(222, 33)
        Me.IS_SMS_Jalase.TabIndex = 38
        Me.IS_SMS_Jalase.Text = "ارسال پیامک خودکار فعال باشد"
        Me.IS_SMS_Jalase.UseVisualStyleBackColor = True
        '
        'SMS_Jalase
        '
        Me.SMS_Jalase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SMS_Jalase.BackColor = System.Drawing.Color.White
        Me.SMS_Jalase.IS_NextFocus = True
        Me.SMS_Jalase.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.SMS_Jalase.IS_Validate = False
        Me.SMS_Jalase.Location = New System.Drawing.Point(5, 48)
        Me.SMS_Jalase.MaxLength = 300
        Me.SMS_Jalase.Multiline = True
        Me.SMS_Jalase.Name = "SMS_Jalase"
        Me.SMS_Jalase.Size = New System.Drawing.Size(722, 405)
        Me.SMS_Jalase.TabIndex = 36
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Z_Magic_SMS_G)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.IS_SMS_Gharar)
        Me.TabPage2.Controls.Add(Me.SMS_Gharar)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(915, 460)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "قرار ملاقاتها"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Z_Magic_SMS_G
        '
        Me.Z_Magic_SMS_G.Location = New System.Drawing.Point(733, 45)
        Me.Z_Magic_SMS_G.Name = "Z_Magic_SMS_G"
        Me.Z_Magic_SMS_G.Size = New System.Drawing.Size(175, 408)
        Me.Z_Magic_SMS_G.TabIndex = 53
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(6, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 35)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "پیش نمایش"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'IS_SMS_Gharar
        '
        Me.IS_SMS_Gharar.AutoSize = True
        Me.IS_SMS_Gharar.IS_NextFocus = True
        Me.IS_SMS_Gharar.Location = New System.Drawing.Point(686, 9)
        Me.IS_SMS_Gharar.Name = "IS_SMS_Gharar"
        Me.IS_SMS_Gharar.Size = New System.Drawing.Size(222, 33)
        Me.IS_SMS_Gharar.TabIndex = 25
        Me.IS_SMS_Gharar.Text = "ارسال پیامک خودکار فعال باشد"
        Me.IS_SMS_Gharar.UseVisualStyleBackColor = True
        '
        'SMS_Gharar
        '
        Me.SMS_Gharar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SMS_Gharar.BackColor = System.Drawing.Color.White
        Me.SMS_Gharar.IS_NextFocus = True
        Me.SMS_Gharar.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.SMS_Gharar.IS_Validate = False
        Me.SMS_Gharar.Location = New System.Drawing.Point(5, 48)
        Me.SMS_Gharar.MaxLength = 300
        Me.SMS_Gharar.Multiline = True
        Me.SMS_Gharar.Name = "SMS_Gharar"
        Me.SMS_Gharar.Size = New System.Drawing.Size(722, 405)
        Me.SMS_Gharar.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(923, 502)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Z_Magic_SMS_JS)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.txt_Sorat)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(915, 460)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "صورت جلسات"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Z_Magic_SMS_JS
        '
        Me.Z_Magic_SMS_JS.Location = New System.Drawing.Point(733, 48)
        Me.Z_Magic_SMS_JS.Name = "Z_Magic_SMS_JS"
        Me.Z_Magic_SMS_JS.Size = New System.Drawing.Size(175, 408)
        Me.Z_Magic_SMS_JS.TabIndex = 52
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(6, 7)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(121, 35)
        Me.Button3.TabIndex = 50
        Me.Button3.Text = "پیش نمایش"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(686, 9)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(222, 33)
        Me.CheckBox1.TabIndex = 49
        Me.CheckBox1.Text = "ارسال پیامک خودکار فعال باشد"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txt_Sorat
        '
        Me.txt_Sorat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Sorat.BackColor = System.Drawing.Color.White
        Me.txt_Sorat.IS_NextFocus = True
        Me.txt_Sorat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txt_Sorat.IS_Validate = False
        Me.txt_Sorat.Location = New System.Drawing.Point(5, 48)
        Me.txt_Sorat.MaxLength = 300
        Me.txt_Sorat.Multiline = True
        Me.txt_Sorat.Name = "txt_Sorat"
        Me.txt_Sorat.Size = New System.Drawing.Size(722, 405)
        Me.txt_Sorat.TabIndex = 48
        '
        'frm_C_SMS_Setting
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(946, 604)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_C_SMS_Setting"
        Me.Text = "تنظيمات پیامک هوشمند"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SMS_Gharar As RALVELIN.Tools.Textbox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents IS_SMS_Gharar As RALVELIN.Tools.Checkbox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents IS_SMS_Jalase As RALVELIN.Tools.Checkbox
    Friend WithEvents SMS_Jalase As RALVELIN.Tools.Textbox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As RALVELIN.Tools.Checkbox
    Friend WithEvents txt_Sorat As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Magic_SMS_J As RALVELIN.SMS.Z_Magic_SMS
    Friend WithEvents Z_Magic_SMS_G As RALVELIN.SMS.Z_Magic_SMS
    Friend WithEvents Z_Magic_SMS_JS As RALVELIN.SMS.Z_Magic_SMS
End Class
