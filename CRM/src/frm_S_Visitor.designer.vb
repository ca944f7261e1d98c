<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_S_Visitor
    Inherits RALVELIN.Tools.Form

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
        Me.Z_User_Combo1 = New Z_User_Combo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Matn_Visitor = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_Visitor = New RALVELIN.Tools.Textbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Fame_Visitor = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_1 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Fax_Visitor = New RALVELIN.Tools.Textbox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Mobile_Visitor = New RALVELIN.Tools.Textbox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Tel2_Visitor = New RALVELIN.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Tel1_Visitor = New RALVELIN.Tools.Textbox()
        Me.Z_ADD1 = New Z_ADD()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Code_SL_Noe = New Z_Select()
        Me.TP_3 = New System.Windows.Forms.TabPage()
        Me.Z_Costume1 = New Z_Costume()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_1.SuspendLayout()
        Me.TP_3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.Settings.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & vbCrLf & "بستن فرم")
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
        Me.CmdSave.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.CmdSave.BackColor = My.Settings.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(761, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & vbCrLf & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & vbCrLf & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Code_Visitor
        '
        Me.Code_Visitor.BackColor = System.Drawing.Color.White
        Me.Code_Visitor.IS_NextFocus = True
        Me.Code_Visitor.IS_No_Clear = False
        Me.Code_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Code_Visitor.IS_Validate = True
        Me.Code_Visitor.Location = New System.Drawing.Point(660, 28)
        Me.Code_Visitor.MaxLength = 8
        Me.Code_Visitor.Name = "Code_Visitor"
        Me.Code_Visitor.Size = New System.Drawing.Size(80, 36)
        Me.Code_Visitor.TabIndex = 1
        Me.Code_Visitor.Text = "0"
        Me.Code_Visitor.Value = 0L
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 447)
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(788, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 29)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "توضيحات:"
        '
        'Matn_Visitor
        '
        Me.Matn_Visitor.BackColor = System.Drawing.Color.White
        Me.Matn_Visitor.IS_NextFocus = True
        Me.Matn_Visitor.IS_No_Clear = False
        Me.Matn_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Matn_Visitor.IS_Validate = False
        Me.Matn_Visitor.Location = New System.Drawing.Point(7, 24)
        Me.Matn_Visitor.MaxLength = 200
        Me.Matn_Visitor.Name = "Matn_Visitor"
        Me.Matn_Visitor.Size = New System.Drawing.Size(775, 36)
        Me.Matn_Visitor.TabIndex = 10
        Me.Matn_Visitor.Value = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(746, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد عوامل فروش:"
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
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Fame_Visitor)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Name_Visitor)
        Me.GroupBox3.Controls.Add(Me.Code_Visitor)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(868, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(376, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 29)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "نام خانوادگی:"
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
        Me.Fame_Visitor.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(620, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نام:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox2.Controls.Add(Me.Matn_Visitor)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 382)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(868, 68)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabControl1.Controls.Add(Me.TP_1)
        Me.TabControl1.Controls.Add(Me.TP_3)
        Me.TabControl1.Location = New System.Drawing.Point(13, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 293)
        Me.TabControl1.TabIndex = 1
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.Label12)
        Me.TP_1.Controls.Add(Me.Fax_Visitor)
        Me.TP_1.Controls.Add(Me.Label13)
        Me.TP_1.Controls.Add(Me.Mobile_Visitor)
        Me.TP_1.Controls.Add(Me.Label9)
        Me.TP_1.Controls.Add(Me.Tel2_Visitor)
        Me.TP_1.Controls.Add(Me.Label11)
        Me.TP_1.Controls.Add(Me.Tel1_Visitor)
        Me.TP_1.Controls.Add(Me.Z_ADD1)
        Me.TP_1.Controls.Add(Me.Label6)
        Me.TP_1.Controls.Add(Me.Code_SL_Noe)
        Me.TP_1.Location = New System.Drawing.Point(4, 38)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(860, 251)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "عمومی"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(314, 198)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 29)
        Me.Label12.TabIndex = 108
        Me.Label12.Text = "فکس:"
        '
        'Fax_Visitor
        '
        Me.Fax_Visitor.BackColor = System.Drawing.Color.White
        Me.Fax_Visitor.IS_NextFocus = True
        Me.Fax_Visitor.IS_No_Clear = False
        Me.Fax_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Tel
        Me.Fax_Visitor.IS_Validate = False
        Me.Fax_Visitor.Location = New System.Drawing.Point(20, 194)
        Me.Fax_Visitor.MaxLength = 50
        Me.Fax_Visitor.Name = "Fax_Visitor"
        Me.Fax_Visitor.Size = New System.Drawing.Size(288, 36)
        Me.Fax_Visitor.TabIndex = 6
        Me.Fax_Visitor.Value = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(789, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 29)
        Me.Label13.TabIndex = 107
        Me.Label13.Text = "همراه:"
        '
        'Mobile_Visitor
        '
        Me.Mobile_Visitor.BackColor = System.Drawing.Color.White
        Me.Mobile_Visitor.IS_NextFocus = True
        Me.Mobile_Visitor.IS_No_Clear = False
        Me.Mobile_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Tel
        Me.Mobile_Visitor.IS_Validate = True
        Me.Mobile_Visitor.Location = New System.Drawing.Point(458, 194)
        Me.Mobile_Visitor.MaxLength = 50
        Me.Mobile_Visitor.Name = "Mobile_Visitor"
        Me.Mobile_Visitor.Size = New System.Drawing.Size(290, 36)
        Me.Mobile_Visitor.TabIndex = 5
        Me.Mobile_Visitor.Value = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(314, 141)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 29)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "تلفن:"
        '
        'Tel2_Visitor
        '
        Me.Tel2_Visitor.BackColor = System.Drawing.Color.White
        Me.Tel2_Visitor.IS_NextFocus = True
        Me.Tel2_Visitor.IS_No_Clear = False
        Me.Tel2_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Tel
        Me.Tel2_Visitor.IS_Validate = False
        Me.Tel2_Visitor.Location = New System.Drawing.Point(20, 137)
        Me.Tel2_Visitor.MaxLength = 50
        Me.Tel2_Visitor.Name = "Tel2_Visitor"
        Me.Tel2_Visitor.Size = New System.Drawing.Size(288, 36)
        Me.Tel2_Visitor.TabIndex = 4
        Me.Tel2_Visitor.Value = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(798, 141)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 29)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "تلفن:"
        '
        'Tel1_Visitor
        '
        Me.Tel1_Visitor.BackColor = System.Drawing.Color.White
        Me.Tel1_Visitor.IS_NextFocus = True
        Me.Tel1_Visitor.IS_No_Clear = False
        Me.Tel1_Visitor.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Tel
        Me.Tel1_Visitor.IS_Validate = False
        Me.Tel1_Visitor.Location = New System.Drawing.Point(458, 137)
        Me.Tel1_Visitor.MaxLength = 50
        Me.Tel1_Visitor.Name = "Tel1_Visitor"
        Me.Tel1_Visitor.Size = New System.Drawing.Size(290, 36)
        Me.Tel1_Visitor.TabIndex = 3
        Me.Tel1_Visitor.Value = ""
        '
        'Z_ADD1
        '
        Me.Z_ADD1.ADD_Desc = ""
        Me.Z_ADD1.ADD_Pelak = 0R
        Me.Z_ADD1.ADD_Vahed = 0L
        Me.Z_ADD1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_ADD1.ID = 0R
        Me.Z_ADD1.Location = New System.Drawing.Point(20, 75)
        Me.Z_ADD1.Name = "Z_ADD1"
        Me.Z_ADD1.Noe_List = 0
        Me.Z_ADD1.Noe_Map = CRM.Z_MVC.MVC_Classes.Table_Type.Visitor
        Me.Z_ADD1.Size = New System.Drawing.Size(758, 36)
        Me.Z_ADD1.TabIndex = 2
        Me.Z_ADD1.Value = 0R
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(785, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 29)
        Me.Label6.TabIndex = 104
        Me.Label6.Text = "آدرس:"
        '
        'Code_SL_Noe
        '
        Me.Code_SL_Noe.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Noe.Caption = "نوع:"
        Me.Code_SL_Noe.Caption_Visible = True
        Me.Code_SL_Noe.Code = 0L
        Me.Code_SL_Noe.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Noe.ID = 120L
        Me.Code_SL_Noe.IS_Check = False
        Me.Code_SL_Noe.IS_NextFocus = True
        Me.Code_SL_Noe.Location = New System.Drawing.Point(20, 20)
        Me.Code_SL_Noe.Name = "Code_SL_Noe"
        Me.Code_SL_Noe.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Noe_Visitor
        Me.Code_SL_Noe.Size = New System.Drawing.Size(818, 36)
        Me.Code_SL_Noe.SQL_Filter = Nothing
        Me.Code_SL_Noe.TabIndex = 1
        Me.Code_SL_Noe.Value = 120L
        '
        'TP_3
        '
        Me.TP_3.Controls.Add(Me.Z_Costume1)
        Me.TP_3.Location = New System.Drawing.Point(4, 38)
        Me.TP_3.Name = "TP_3"
        Me.TP_3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_3.Size = New System.Drawing.Size(860, 251)
        Me.TP_3.TabIndex = 2
        Me.TP_3.Text = "اطلاعات اختصاصی"
        Me.TP_3.UseVisualStyleBackColor = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(69, 9)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "C_Contacts"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(723, 235)
        Me.Z_Costume1.TabIndex = 0
        '
        'frm_S_Visitor
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(894, 523)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_S_Visitor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.TP_3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Code_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Matn_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents Code_SL_Noe As Z_Select
    Friend WithEvents TP_3 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Costume1 As Z_Costume
    Friend WithEvents Z_User_Combo1 As Z_User_Combo
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Fax_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Mobile_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Tel2_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Tel1_Visitor As RALVELIN.Tools.Textbox
    Friend WithEvents Z_ADD1 As Z_ADD
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fame_Visitor As RALVELIN.Tools.Textbox
End Class
