<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_K_Kala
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
        Me.Code_K_Kala = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_K_Kala = New RALVELIN.Tools.Textbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SN_K_Kala = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_1 = New System.Windows.Forms.TabPage()
        Me.Price_K_Kala_3 = New RALVELIN.Tools.Z_Price()
        Me.Price_K_Kala_2 = New RALVELIN.Tools.Z_Price()
        Me.Price_K_Kala_1 = New RALVELIN.Tools.Z_Price()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Code_SL_Vahed = New CRM.Z_Select()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Matn_K_Kala = New RALVELIN.Tools.Textbox()
        Me.TP_3 = New System.Windows.Forms.TabPage()
        Me.Z_Costume1 = New CRM.Z_Costume()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_1.SuspendLayout()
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
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(761, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & vbCrLf & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & vbCrLf & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Code_K_Kala
        '
        Me.Code_K_Kala.BackColor = System.Drawing.Color.White
        Me.Code_K_Kala.IS_NextFocus = True
        Me.Code_K_Kala.IS_No_Clear = False
        Me.Code_K_Kala.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Code_K_Kala.IS_Validate = True
        Me.Code_K_Kala.Location = New System.Drawing.Point(694, 28)
        Me.Code_K_Kala.MaxLength = 8
        Me.Code_K_Kala.Name = "Code_K_Kala"
        Me.Code_K_Kala.Size = New System.Drawing.Size(80, 36)
        Me.Code_K_Kala.TabIndex = 0
        Me.Code_K_Kala.Text = "0"
        Me.Code_K_Kala.Value = 0L
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 399)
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
        Me.Label1.Size = New System.Drawing.Size(86, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد خدمات:"
        '
        'Name_K_Kala
        '
        Me.Name_K_Kala.BackColor = System.Drawing.Color.White
        Me.Name_K_Kala.IS_NextFocus = True
        Me.Name_K_Kala.IS_No_Clear = False
        Me.Name_K_Kala.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Name_K_Kala.IS_Validate = True
        Me.Name_K_Kala.Location = New System.Drawing.Point(280, 28)
        Me.Name_K_Kala.MaxLength = 70
        Me.Name_K_Kala.Name = "Name_K_Kala"
        Me.Name_K_Kala.Size = New System.Drawing.Size(318, 36)
        Me.Name_K_Kala.TabIndex = 1
        Me.Name_K_Kala.Value = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.SN_K_Kala)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Name_K_Kala)
        Me.GroupBox3.Controls.Add(Me.Code_K_Kala)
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
        Me.Label5.Location = New System.Drawing.Point(223, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 29)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "بارکد:"
        '
        'SN_K_Kala
        '
        Me.SN_K_Kala.BackColor = System.Drawing.Color.White
        Me.SN_K_Kala.IS_NextFocus = True
        Me.SN_K_Kala.IS_No_Clear = False
        Me.SN_K_Kala.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.English
        Me.SN_K_Kala.IS_Validate = False
        Me.SN_K_Kala.Location = New System.Drawing.Point(7, 28)
        Me.SN_K_Kala.MaxLength = 20
        Me.SN_K_Kala.Name = "SN_K_Kala"
        Me.SN_K_Kala.Size = New System.Drawing.Size(210, 36)
        Me.SN_K_Kala.TabIndex = 2
        Me.SN_K_Kala.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(603, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نام خدمات:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_1)
        Me.TabControl1.Controls.Add(Me.TP_3)
        Me.TabControl1.Location = New System.Drawing.Point(13, 94)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(868, 308)
        Me.TabControl1.TabIndex = 1
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.Price_K_Kala_3)
        Me.TP_1.Controls.Add(Me.Price_K_Kala_2)
        Me.TP_1.Controls.Add(Me.Price_K_Kala_1)
        Me.TP_1.Controls.Add(Me.Label7)
        Me.TP_1.Controls.Add(Me.Label6)
        Me.TP_1.Controls.Add(Me.Label3)
        Me.TP_1.Controls.Add(Me.Code_SL_Vahed)
        Me.TP_1.Controls.Add(Me.Label2)
        Me.TP_1.Controls.Add(Me.Matn_K_Kala)
        Me.TP_1.Location = New System.Drawing.Point(4, 38)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(860, 266)
        Me.TP_1.TabIndex = 3
        Me.TP_1.Text = "خدمات"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'Price_K_Kala_3
        '
        Me.Price_K_Kala_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_K_Kala_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_K_Kala_3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_K_Kala_3.IS_Focus_Format = True
        Me.Price_K_Kala_3.IS_NextFocus = True
        Me.Price_K_Kala_3.Location = New System.Drawing.Point(566, 169)
        Me.Price_K_Kala_3.Name = "Price_K_Kala_3"
        Me.Price_K_Kala_3.Size = New System.Drawing.Size(172, 36)
        Me.Price_K_Kala_3.TabIndex = 3
        Me.Price_K_Kala_3.text = "0"
        Me.Price_K_Kala_3.Value = 0.0R
        Me.Price_K_Kala_3.z_Price = 0.0R
        Me.Price_K_Kala_3.z_RedOnly = False
        '
        'Price_K_Kala_2
        '
        Me.Price_K_Kala_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_K_Kala_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_K_Kala_2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_K_Kala_2.IS_Focus_Format = True
        Me.Price_K_Kala_2.IS_NextFocus = True
        Me.Price_K_Kala_2.Location = New System.Drawing.Point(566, 122)
        Me.Price_K_Kala_2.Name = "Price_K_Kala_2"
        Me.Price_K_Kala_2.Size = New System.Drawing.Size(172, 36)
        Me.Price_K_Kala_2.TabIndex = 2
        Me.Price_K_Kala_2.text = "0"
        Me.Price_K_Kala_2.Value = 0.0R
        Me.Price_K_Kala_2.z_Price = 0.0R
        Me.Price_K_Kala_2.z_RedOnly = False
        '
        'Price_K_Kala_1
        '
        Me.Price_K_Kala_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_K_Kala_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_K_Kala_1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_K_Kala_1.IS_Focus_Format = True
        Me.Price_K_Kala_1.IS_NextFocus = True
        Me.Price_K_Kala_1.Location = New System.Drawing.Point(566, 75)
        Me.Price_K_Kala_1.Name = "Price_K_Kala_1"
        Me.Price_K_Kala_1.Size = New System.Drawing.Size(172, 36)
        Me.Price_K_Kala_1.TabIndex = 1
        Me.Price_K_Kala_1.text = "0"
        Me.Price_K_Kala_1.Value = 0.0R
        Me.Price_K_Kala_1.z_Price = 0.0R
        Me.Price_K_Kala_1.z_RedOnly = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(752, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 29)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "قیمت 3:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(752, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 29)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "قیمت 2:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(752, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 29)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "قیمت 1:"
        '
        'Code_SL_Vahed
        '
        Me.Code_SL_Vahed.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Vahed.Caption = "واحد شمارس:"
        Me.Code_SL_Vahed.Caption_Visible = True
        Me.Code_SL_Vahed.Code = 0L
        Me.Code_SL_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Vahed.ID = 154L
        Me.Code_SL_Vahed.IS_Check = False
        Me.Code_SL_Vahed.IS_NextFocus = True
        Me.Code_SL_Vahed.Location = New System.Drawing.Point(382, 28)
        Me.Code_SL_Vahed.Name = "Code_SL_Vahed"
        Me.Code_SL_Vahed.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.SL_Vahed
        Me.Code_SL_Vahed.Size = New System.Drawing.Size(455, 36)
        Me.Code_SL_Vahed.SQL_Filter = Nothing
        Me.Code_SL_Vahed.TabIndex = 0
        Me.Code_SL_Vahed.Value = 154L
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(752, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 29)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "توضیحات:"
        '
        'Matn_K_Kala
        '
        Me.Matn_K_Kala.BackColor = System.Drawing.Color.White
        Me.Matn_K_Kala.IS_NextFocus = True
        Me.Matn_K_Kala.IS_No_Clear = False
        Me.Matn_K_Kala.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.Matn_K_Kala.IS_Validate = False
        Me.Matn_K_Kala.Location = New System.Drawing.Point(6, 216)
        Me.Matn_K_Kala.MaxLength = 50
        Me.Matn_K_Kala.Name = "Matn_K_Kala"
        Me.Matn_K_Kala.Size = New System.Drawing.Size(732, 36)
        Me.Matn_K_Kala.TabIndex = 4
        Me.Matn_K_Kala.Value = ""
        '
        'TP_3
        '
        Me.TP_3.Controls.Add(Me.Z_Costume1)
        Me.TP_3.Location = New System.Drawing.Point(4, 38)
        Me.TP_3.Name = "TP_3"
        Me.TP_3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_3.Size = New System.Drawing.Size(860, 266)
        Me.TP_3.TabIndex = 2
        Me.TP_3.Text = "اطلاعات اختصاصی"
        Me.TP_3.UseVisualStyleBackColor = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(69, 9)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "K_Kala"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(723, 250)
        Me.Z_Costume1.TabIndex = 0
        '
        'frm_K_Kala
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(894, 475)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_K_Kala"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.TP_3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Code_K_Kala As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_K_Kala As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_3 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Costume1 As CRM.Z_Costume
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SN_K_Kala As RALVELIN.Tools.Textbox
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Matn_K_Kala As RALVELIN.Tools.Textbox
    Friend WithEvents Code_SL_Vahed As CRM.Z_Select
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Price_K_Kala_3 As RALVELIN.Tools.Z_Price
    Friend WithEvents Price_K_Kala_2 As RALVELIN.Tools.Z_Price
    Friend WithEvents Price_K_Kala_1 As RALVELIN.Tools.Z_Price

End Class
