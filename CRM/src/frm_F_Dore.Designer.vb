<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_F_Dore
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.Code_Visitor = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_Visitor = New RALVELIN.Tools.Textbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Fame_Visitor = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_3 = New System.Windows.Forms.TabPage()
        Me.Z_Costume1 = New CRM.Z_Costume()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Darad_Maliat = New RALVELIN.Tools.Textbox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_3.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(761, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
                "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Code_Visitor
        '
        Me.Code_Visitor.BackColor = System.Drawing.Color.White
        Me.Code_Visitor.IS_NextFocus = True
        Me.Code_Visitor.IS_No_Clear = False
        Me.Code_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Code_Visitor.IS_Validate = True
        Me.Code_Visitor.Location = New System.Drawing.Point(694, 28)
        Me.Code_Visitor.MaxLength = 8
        Me.Code_Visitor.Name = "Code_Visitor"
        Me.Code_Visitor.Size = New System.Drawing.Size(80, 36)
        Me.Code_Visitor.TabIndex = 1
        Me.Code_Visitor.Text = "0"
        Me.Code_Visitor.Value = CType(0, Long)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 465)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(868, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(208, 24)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(453, 37)
        Me.Z_User_Combo1.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(780, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد دوره:"
        '
        'Name_Visitor
        '
        Me.Name_Visitor.BackColor = System.Drawing.Color.White
        Me.Name_Visitor.IS_NextFocus = True
        Me.Name_Visitor.IS_No_Clear = False
        Me.Name_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Name_Visitor.IS_Validate = True
        Me.Name_Visitor.Location = New System.Drawing.Point(475, 28)
        Me.Name_Visitor.MaxLength = 50
        Me.Name_Visitor.Name = "Name_Visitor"
        Me.Name_Visitor.Size = New System.Drawing.Size(140, 36)
        Me.Name_Visitor.TabIndex = 2
        Me.Name_Visitor.Value = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Darad_Maliat)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Fame_Visitor)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Name_Visitor)
        Me.GroupBox3.Controls.Add(Me.Code_Visitor)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(868, 131)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(376, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 29)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "نام دیتابیس:"
        '
        'Fame_Visitor
        '
        Me.Fame_Visitor.BackColor = System.Drawing.Color.White
        Me.Fame_Visitor.IS_NextFocus = True
        Me.Fame_Visitor.IS_No_Clear = False
        Me.Fame_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Fame_Visitor.IS_Validate = True
        Me.Fame_Visitor.Location = New System.Drawing.Point(7, 28)
        Me.Fame_Visitor.MaxLength = 50
        Me.Fame_Visitor.Name = "Fame_Visitor"
        Me.Fame_Visitor.Size = New System.Drawing.Size(363, 36)
        Me.Fame_Visitor.TabIndex = 4
        Me.Fame_Visitor.Text = "EHS_Maly_1_95"
        Me.Fame_Visitor.Value = "EHS_Maly_1_95"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(620, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نام دوره:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_3)
        Me.TabControl1.Location = New System.Drawing.Point(13, 149)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 319)
        Me.TabControl1.TabIndex = 1
        '
        'TP_3
        '
        Me.TP_3.Controls.Add(Me.Z_Costume1)
        Me.TP_3.Location = New System.Drawing.Point(4, 38)
        Me.TP_3.Name = "TP_3"
        Me.TP_3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_3.Size = New System.Drawing.Size(860, 277)
        Me.TP_3.TabIndex = 2
        Me.TP_3.Text = "اطلاعات اختصاصی"
        Me.TP_3.UseVisualStyleBackColor = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(69, 9)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "C_Contacts"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(723, 261)
        Me.Z_Costume1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(620, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 29)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "درصد مالیات بر ارزش افزوده:"
        '
        'Darad_Maliat
        '
        Me.Darad_Maliat.BackColor = System.Drawing.Color.White
        Me.Darad_Maliat.IS_NextFocus = True
        Me.Darad_Maliat.IS_No_Clear = False
        Me.Darad_Maliat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Darad_Maliat.IS_Validate = False
        Me.Darad_Maliat.Location = New System.Drawing.Point(534, 75)
        Me.Darad_Maliat.MaxLength = 2
        Me.Darad_Maliat.Name = "Darad_Maliat"
        Me.Darad_Maliat.Size = New System.Drawing.Size(80, 36)
        Me.Darad_Maliat.TabIndex = 8
        Me.Darad_Maliat.Text = "0"
        Me.Darad_Maliat.Value = CType(0, Long)
        '
        'frm_F_Dore
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(894, 541)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_F_Dore"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Code_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_3 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Costume1 As CRM.Z_Costume
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fame_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Darad_Maliat As RALVELIN.Tools.Textbox
End Class
