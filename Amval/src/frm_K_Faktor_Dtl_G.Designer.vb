<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_K_Faktor_Dtl_G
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Z_Amval1 = New RALVELIN.Tools.Z_SH()
        Me.lblVahed1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Price_Takhfif = New RALVELIN.Tools.Z_Price()
        Me.lblHorof = New System.Windows.Forms.Label()
        Me.Price_Jame = New RALVELIN.Tools.Z_Price()
        Me.Price_Vahed = New RALVELIN.Tools.Z_Price()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Z_Amval2 = New RALVELIN.Tools.Z_SH()
        Me.lblVahed2 = New System.Windows.Forms.Label()
        Me.CHB_Price = New RALVELIN.Tools.Checkbox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(649, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اط" & _
                "لاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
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
        Me.GroupBox1.Location = New System.Drawing.Point(10, 331)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(756, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(647, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(97, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "مبلغ هر واحد:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(171, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(63, 29)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "جمع كل:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Z_Amval1)
        Me.GroupBox2.Controls.Add(Me.lblVahed1)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(756, 69)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "از"
        '
        'Z_Amval1
        '
        Me.Z_Amval1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Amval1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Amval1.Caption = "اموال"
        Me.Z_Amval1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Amval1.ID = "0"
        Me.Z_Amval1.IS_NextFocus = True
        Me.Z_Amval1.Location = New System.Drawing.Point(117, 27)
        Me.Z_Amval1.Name = "Z_Amval1"
        Me.Z_Amval1.Name_Code = "Code_Amval"
        Me.Z_Amval1.Name_Name = "Name_Amval"
        Me.Z_Amval1.Name_Table = "AT_Amval"
        Me.Z_Amval1.Noe_Form = RALVELIN.Tools.Z_SH.Noe_RENMENO.T_Amval
        Me.Z_Amval1.NoeCode = 0
        Me.Z_Amval1.Size = New System.Drawing.Size(630, 37)
        Me.Z_Amval1.SQL = Nothing
        Me.Z_Amval1.TabIndex = 0
        Me.Z_Amval1.Value = CType(0, Long)
        '
        'lblVahed1
        '
        Me.lblVahed1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed1.AutoSize = True
        Me.lblVahed1.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed1.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed1.Location = New System.Drawing.Point(16, 31)
        Me.lblVahed1.Name = "lblVahed1"
        Me.lblVahed1.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed1.TabIndex = 4
        Me.lblVahed1.Text = "كيلوگرم"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Price_Takhfif)
        Me.GroupBox3.Controls.Add(Me.lblHorof)
        Me.GroupBox3.Controls.Add(Me.Price_Jame)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Price_Vahed)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 205)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(756, 120)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(415, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(59, 29)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "تخفیف:"
        '
        'Price_Takhfif
        '
        Me.Price_Takhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Takhfif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Takhfif.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Takhfif.IS_Focus_Format = True
        Me.Price_Takhfif.IS_NextFocus = True
        Me.Price_Takhfif.Location = New System.Drawing.Point(251, 35)
        Me.Price_Takhfif.Name = "Price_Takhfif"
        Me.Price_Takhfif.Size = New System.Drawing.Size(158, 36)
        Me.Price_Takhfif.TabIndex = 2
        Me.Price_Takhfif.text = "0"
        Me.Price_Takhfif.Value = 0R
        Me.Price_Takhfif.z_Price = 0R
        Me.Price_Takhfif.z_RedOnly = False
        '
        'lblHorof
        '
        Me.lblHorof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHorof.AutoSize = True
        Me.lblHorof.BackColor = System.Drawing.Color.Transparent
        Me.lblHorof.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblHorof.Location = New System.Drawing.Point(454, 84)
        Me.lblHorof.Name = "lblHorof"
        Me.lblHorof.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHorof.Size = New System.Drawing.Size(295, 29)
        Me.lblHorof.TabIndex = 14
        Me.lblHorof.Text = "يكصد و بيست و پنج ريال معدل پنج هزار تومان"
        Me.lblHorof.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Price_Jame
        '
        Me.Price_Jame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Jame.Enabled = False
        Me.Price_Jame.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Jame.IS_Focus_Format = True
        Me.Price_Jame.IS_NextFocus = True
        Me.Price_Jame.Location = New System.Drawing.Point(7, 35)
        Me.Price_Jame.Name = "Price_Jame"
        Me.Price_Jame.Size = New System.Drawing.Size(158, 36)
        Me.Price_Jame.TabIndex = 13
        Me.Price_Jame.text = "0"
        Me.Price_Jame.Value = 0R
        Me.Price_Jame.z_Price = 0R
        Me.Price_Jame.z_RedOnly = False
        '
        'Price_Vahed
        '
        Me.Price_Vahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Vahed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Vahed.IS_Focus_Format = True
        Me.Price_Vahed.IS_NextFocus = True
        Me.Price_Vahed.Location = New System.Drawing.Point(483, 35)
        Me.Price_Vahed.Name = "Price_Vahed"
        Me.Price_Vahed.Size = New System.Drawing.Size(158, 36)
        Me.Price_Vahed.TabIndex = 1
        Me.Price_Vahed.text = "0"
        Me.Price_Vahed.Value = 0R
        Me.Price_Vahed.z_Price = 0R
        Me.Price_Vahed.z_RedOnly = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Z_Amval2)
        Me.GroupBox4.Controls.Add(Me.lblVahed2)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 108)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(756, 69)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "تا"
        '
        'Z_Amval2
        '
        Me.Z_Amval2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Amval2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Amval2.Caption = "اموال"
        Me.Z_Amval2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Amval2.ID = "0"
        Me.Z_Amval2.IS_NextFocus = True
        Me.Z_Amval2.Location = New System.Drawing.Point(117, 27)
        Me.Z_Amval2.Name = "Z_Amval2"
        Me.Z_Amval2.Name_Code = "Code_Amval"
        Me.Z_Amval2.Name_Name = "Name_Amval"
        Me.Z_Amval2.Name_Table = "AT_Amval"
        Me.Z_Amval2.Noe_Form = RALVELIN.Tools.Z_SH.Noe_RENMENO.T_Amval
        Me.Z_Amval2.NoeCode = 0
        Me.Z_Amval2.Size = New System.Drawing.Size(630, 37)
        Me.Z_Amval2.SQL = Nothing
        Me.Z_Amval2.TabIndex = 0
        Me.Z_Amval2.Value = CType(0, Long)
        '
        'lblVahed2
        '
        Me.lblVahed2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed2.AutoSize = True
        Me.lblVahed2.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed2.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed2.Location = New System.Drawing.Point(16, 31)
        Me.lblVahed2.Name = "lblVahed2"
        Me.lblVahed2.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed2.TabIndex = 4
        Me.lblVahed2.Text = "كيلوگرم"
        '
        'CHB_Price
        '
        Me.CHB_Price.AutoSize = True
        Me.CHB_Price.IS_NextFocus = True
        Me.CHB_Price.Location = New System.Drawing.Point(573, 183)
        Me.CHB_Price.Name = "CHB_Price"
        Me.CHB_Price.Size = New System.Drawing.Size(193, 33)
        Me.CHB_Price.TabIndex = 16
        Me.CHB_Price.Text = "قیمت از ارزش دفتری کالا:"
        Me.CHB_Price.UseVisualStyleBackColor = True
        '
        'frm_K_Faktor_Dtl_G
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(778, 410)
        Me.Controls.Add(Me.CHB_Price)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_K_Faktor_Dtl_G"
        Me.Text = "ثبت جديد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Amval1 As RALVELIN.Tools.Z_SH
    Friend WithEvents Price_Vahed As RALVELIN.Tools.Z_Price
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Price_Jame As RALVELIN.Tools.Z_Price
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHorof As System.Windows.Forms.Label
    Friend WithEvents lblVahed1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Price_Takhfif As RALVELIN.Tools.Z_Price
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Amval2 As RALVELIN.Tools.Z_SH
    Friend WithEvents lblVahed2 As System.Windows.Forms.Label
    Friend WithEvents CHB_Price As RALVELIN.Tools.Checkbox
End Class
