<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_F_Faktor_DTL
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
        Me.cmdMojodi = New CRM.Button()
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtNUM = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_Save = New System.Windows.Forms.Label()
        Me.cmbVahed = New RALVELIN.Tools.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSharh = New RALVELIN.Tools.Textbox()
        Me.lblVahed = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMoadel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Z_S_Kala = New CRM.Z_Kala_Sel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtZarib = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHorof = New System.Windows.Forms.Label()
        Me.Z_Price_Jame = New RALVELIN.Tools.Z_Price()
        Me.Z_Price_Vahed = New RALVELIN.Tools.Z_Price()
        Me.lblMojodi = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GB_Price = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Price_Jame2 = New RALVELIN.Tools.Z_Price()
        Me.txt_Takhfif_P = New RALVELIN.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Z_Price_Takhfif = New RALVELIN.Tools.Z_Price()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbl_LastPrice = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Code_SL_Foroshande = New CRM.Z_Select()
        Me.Z_S_Anbar = New CRM.Z_SH()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Z_Costume1 = New CRM.Z_Costume()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GB_Price.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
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
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(689, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره " &
                "مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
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
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdMojodi
        '
        Me.cmdMojodi.BackgroundImage = My.Resources.Resources.calculator
        Me.cmdMojodi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMojodi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMojodi.Location = New System.Drawing.Point(9, 14)
        Me.cmdMojodi.Name = "cmdMojodi"
        Me.cmdMojodi.ShortKey = Nothing
        Me.cmdMojodi.Size = New System.Drawing.Size(36, 36)
        Me.cmdMojodi.TabIndex = 19
        Me.ToltHelp.SetToolTip(Me.cmdMojodi, "موجودی کالا")
        Me.cmdMojodi.UseVisualStyleBackColor = True
        '
        'lbl
        '
        Me.lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Location = New System.Drawing.Point(488, 34)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl.Size = New System.Drawing.Size(52, 29)
        Me.lbl.TabIndex = 2
        Me.lbl.Text = "مقدار:"
        '
        'txtNUM
        '
        Me.txtNUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNUM.IS_NextFocus = True
        Me.txtNUM.IS_No_Clear = False
        Me.txtNUM.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Adad
        Me.txtNUM.IS_Validate = True
        Me.txtNUM.Location = New System.Drawing.Point(374, 30)
        Me.txtNUM.MaxLength = 6
        Me.txtNUM.Name = "txtNUM"
        Me.txtNUM.Size = New System.Drawing.Size(108, 36)
        Me.txtNUM.TabIndex = 1
        Me.txtNUM.Text = "0"
        Me.txtNUM.Value = CType(New Decimal(New Integer() {0, 0, 0, 0}), Object)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lbl_Save)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 474)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(796, 68)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lbl_Save
        '
        Me.lbl_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Save.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Save.ForeColor = System.Drawing.Color.DarkGreen
        Me.lbl_Save.Location = New System.Drawing.Point(125, 27)
        Me.lbl_Save.Name = "lbl_Save"
        Me.lbl_Save.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Save.Size = New System.Drawing.Size(539, 29)
        Me.lbl_Save.TabIndex = 9
        Me.lbl_Save.Text = "ذخیره با موفقیت انجام شد"
        Me.lbl_Save.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_Save.Visible = False
        '
        'cmbVahed
        '
        Me.cmbVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVahed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVahed.FormattingEnabled = True
        Me.cmbVahed.IS_NextFocus = True
        Me.cmbVahed.Location = New System.Drawing.Point(542, 30)
        Me.cmbVahed.Name = "cmbVahed"
        Me.cmbVahed.Size = New System.Drawing.Size(141, 37)
        Me.cmbVahed.TabIndex = 0
        Me.cmbVahed.Value = -1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(684, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "واحد كالا:"
        '
        'txtSharh
        '
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Matn
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(5, 27)
        Me.txtSharh.MaxLength = 50
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(248, 36)
        Me.txtSharh.TabIndex = 1
        Me.txtSharh.Value = ""
        '
        'lblVahed
        '
        Me.lblVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed.AutoSize = True
        Me.lblVahed.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed.Location = New System.Drawing.Point(304, 34)
        Me.lblVahed.Name = "lblVahed"
        Me.lblVahed.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed.TabIndex = 4
        Me.lblVahed.Text = "كيلوگرم"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(254, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 29)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "شرح ثبت كالا:"
        '
        'lblMoadel
        '
        Me.lblMoadel.AutoSize = True
        Me.lblMoadel.BackColor = System.Drawing.Color.Transparent
        Me.lblMoadel.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblMoadel.Location = New System.Drawing.Point(3, 34)
        Me.lblMoadel.Name = "lblMoadel"
        Me.lblMoadel.Size = New System.Drawing.Size(103, 29)
        Me.lblMoadel.TabIndex = 7
        Me.lblMoadel.Text = "معادل 1000 گرم"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Brown
        Me.Label6.Location = New System.Drawing.Point(165, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(63, 29)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "جمع كل:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Z_S_Kala)
        Me.GroupBox2.Controls.Add(Me.txtSharh)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 79)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(758, 69)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Z_S_Kala
        '
        Me.Z_S_Kala.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala.Caption = "کالا:"
        Me.Z_S_Kala.Code_AN = 0L
        Me.Z_S_Kala.Code_F_Dore = 0L
        Me.Z_S_Kala.Code_Faktor = 0L
        Me.Z_S_Kala.Date_Faktor = Nothing
        Me.Z_S_Kala.Faktor_Noe = CRM.Z_MVC.Cls_F_Faktor.Enum_Faktor.VAGOZAR
        Me.Z_S_Kala.ID = "0"
        Me.Z_S_Kala.Location = New System.Drawing.Point(367, 25)
        Me.Z_S_Kala.Name = "Z_S_Kala"
        Me.Z_S_Kala.Size = New System.Drawing.Size(380, 38)
        Me.Z_S_Kala.SQL = Nothing
        Me.Z_S_Kala.TabIndex = 0
        Me.Z_S_Kala.Value = 0L
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtZarib)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtNUM)
        Me.GroupBox3.Controls.Add(Me.lbl)
        Me.GroupBox3.Controls.Add(Me.cmbVahed)
        Me.GroupBox3.Controls.Add(Me.lblMoadel)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.lblVahed)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 151)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(758, 80)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'txtZarib
        '
        Me.txtZarib.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZarib.IS_NextFocus = True
        Me.txtZarib.IS_No_Clear = False
        Me.txtZarib.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Matn
        Me.txtZarib.IS_Validate = True
        Me.txtZarib.Location = New System.Drawing.Point(172, 30)
        Me.txtZarib.MaxLength = 6
        Me.txtZarib.Name = "txtZarib"
        Me.txtZarib.Size = New System.Drawing.Size(71, 36)
        Me.txtZarib.TabIndex = 2
        Me.txtZarib.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(243, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(60, 29)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "ضريب:"
        '
        'lblHorof
        '
        Me.lblHorof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHorof.BackColor = System.Drawing.Color.Transparent
        Me.lblHorof.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblHorof.Location = New System.Drawing.Point(434, 76)
        Me.lblHorof.Name = "lblHorof"
        Me.lblHorof.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHorof.Size = New System.Drawing.Size(318, 29)
        Me.lblHorof.TabIndex = 14
        Me.lblHorof.Text = "------------------"
        Me.lblHorof.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Z_Price_Jame
        '
        Me.Z_Price_Jame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_Jame.Enabled = False
        Me.Z_Price_Jame.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_Jame.IS_Focus_Format = True
        Me.Z_Price_Jame.IS_NextFocus = True
        Me.Z_Price_Jame.Location = New System.Drawing.Point(6, 71)
        Me.Z_Price_Jame.Name = "Z_Price_Jame"
        Me.Z_Price_Jame.Size = New System.Drawing.Size(158, 36)
        Me.Z_Price_Jame.TabIndex = 4
        Me.Z_Price_Jame.text = "0"
        Me.Z_Price_Jame.Value = 0.0R
        Me.Z_Price_Jame.z_Price = 0R
        Me.Z_Price_Jame.z_RedOnly = False
        '
        'Z_Price_Vahed
        '
        Me.Z_Price_Vahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Price_Vahed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_Vahed.IS_Focus_Format = True
        Me.Z_Price_Vahed.IS_NextFocus = True
        Me.Z_Price_Vahed.Location = New System.Drawing.Point(479, 26)
        Me.Z_Price_Vahed.Name = "Z_Price_Vahed"
        Me.Z_Price_Vahed.Size = New System.Drawing.Size(172, 36)
        Me.Z_Price_Vahed.TabIndex = 0
        Me.Z_Price_Vahed.text = "0"
        Me.Z_Price_Vahed.Value = 0.0R
        Me.Z_Price_Vahed.z_Price = 0R
        Me.Z_Price_Vahed.z_RedOnly = False
        '
        'lblMojodi
        '
        Me.lblMojodi.AutoSize = True
        Me.lblMojodi.BackColor = System.Drawing.Color.Transparent
        Me.lblMojodi.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblMojodi.Location = New System.Drawing.Point(47, 17)
        Me.lblMojodi.Name = "lblMojodi"
        Me.lblMojodi.Size = New System.Drawing.Size(103, 29)
        Me.lblMojodi.TabIndex = 8
        Me.lblMojodi.Text = "                              "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(156, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(92, 29)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "موجودی کالا:"
        '
        'GB_Price
        '
        Me.GB_Price.Controls.Add(Me.Label11)
        Me.GB_Price.Controls.Add(Me.Label3)
        Me.GB_Price.Controls.Add(Me.Label9)
        Me.GB_Price.Controls.Add(Me.Price_Jame2)
        Me.GB_Price.Controls.Add(Me.txt_Takhfif_P)
        Me.GB_Price.Controls.Add(Me.Label7)
        Me.GB_Price.Controls.Add(Me.Z_Price_Takhfif)
        Me.GB_Price.Controls.Add(Me.Label5)
        Me.GB_Price.Controls.Add(Me.Z_Price_Vahed)
        Me.GB_Price.Controls.Add(Me.Label6)
        Me.GB_Price.Controls.Add(Me.lblHorof)
        Me.GB_Price.Controls.Add(Me.Z_Price_Jame)
        Me.GB_Price.Location = New System.Drawing.Point(9, 237)
        Me.GB_Price.Name = "GB_Price"
        Me.GB_Price.Size = New System.Drawing.Size(758, 118)
        Me.GB_Price.TabIndex = 3
        Me.GB_Price.TabStop = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(675, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(48, 29)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "(جزء)"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(655, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(97, 29)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "مبلغ هر واحد:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(165, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(97, 29)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "مبلغ واحد کل:"
        '
        'Price_Jame2
        '
        Me.Price_Jame2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Jame2.Enabled = False
        Me.Price_Jame2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Jame2.IS_Focus_Format = True
        Me.Price_Jame2.IS_NextFocus = True
        Me.Price_Jame2.Location = New System.Drawing.Point(5, 26)
        Me.Price_Jame2.Name = "Price_Jame2"
        Me.Price_Jame2.Size = New System.Drawing.Size(158, 36)
        Me.Price_Jame2.TabIndex = 3
        Me.Price_Jame2.text = "0"
        Me.Price_Jame2.Value = 0.0R
        Me.Price_Jame2.z_Price = 0R
        Me.Price_Jame2.z_RedOnly = False
        '
        'txt_Takhfif_P
        '
        Me.txt_Takhfif_P.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Takhfif_P.IS_NextFocus = True
        Me.txt_Takhfif_P.IS_No_Clear = False
        Me.txt_Takhfif_P.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Adad
        Me.txt_Takhfif_P.IS_Validate = True
        Me.txt_Takhfif_P.Location = New System.Drawing.Point(262, 71)
        Me.txt_Takhfif_P.MaxLength = 2
        Me.txt_Takhfif_P.Name = "txt_Takhfif_P"
        Me.txt_Takhfif_P.Size = New System.Drawing.Size(62, 36)
        Me.txt_Takhfif_P.TabIndex = 2
        Me.txt_Takhfif_P.Text = "0"
        Me.txt_Takhfif_P.Value = CType(New Decimal(New Integer() {0, 0, 0, 0}), Object)
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(336, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(114, 29)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "تخفیف درصدی:"
        '
        'Z_Price_Takhfif
        '
        Me.Z_Price_Takhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Price_Takhfif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_Takhfif.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_Takhfif.IS_Focus_Format = True
        Me.Z_Price_Takhfif.IS_NextFocus = True
        Me.Z_Price_Takhfif.Location = New System.Drawing.Point(262, 26)
        Me.Z_Price_Takhfif.Name = "Z_Price_Takhfif"
        Me.Z_Price_Takhfif.Size = New System.Drawing.Size(123, 36)
        Me.Z_Price_Takhfif.TabIndex = 1
        Me.Z_Price_Takhfif.text = "0"
        Me.Z_Price_Takhfif.Value = 0.0R
        Me.Z_Price_Takhfif.z_Price = 0R
        Me.Z_Price_Takhfif.z_RedOnly = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(391, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(59, 29)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "تخفیف:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(11, 17)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(796, 463)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmdMojodi)
        Me.TabPage1.Controls.Add(Me.lbl_LastPrice)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Code_SL_Foroshande)
        Me.TabPage1.Controls.Add(Me.lblMojodi)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GB_Price)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Z_S_Anbar)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(788, 421)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ثبت کالا"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lbl_LastPrice
        '
        Me.lbl_LastPrice.AutoSize = True
        Me.lbl_LastPrice.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LastPrice.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lbl_LastPrice.Location = New System.Drawing.Point(47, 51)
        Me.lbl_LastPrice.Name = "lbl_LastPrice"
        Me.lbl_LastPrice.Size = New System.Drawing.Size(103, 29)
        Me.lbl_LastPrice.TabIndex = 18
        Me.lbl_LastPrice.Text = "                              "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(156, 51)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(98, 29)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "آخرین قیمت:"
        '
        'Code_SL_Foroshande
        '
        Me.Code_SL_Foroshande.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Foroshande.Caption = "کارشناس فروش:    "
        Me.Code_SL_Foroshande.Caption_Visible = True
        Me.Code_SL_Foroshande.Code = 0L
        Me.Code_SL_Foroshande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Foroshande.ID = 153L
        Me.Code_SL_Foroshande.IS_Check = False
        Me.Code_SL_Foroshande.IS_NextFocus = True
        Me.Code_SL_Foroshande.Location = New System.Drawing.Point(9, 367)
        Me.Code_SL_Foroshande.Name = "Code_SL_Foroshande"
        Me.Code_SL_Foroshande.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Sub_Child_Kargozar
        Me.Code_SL_Foroshande.Size = New System.Drawing.Size(758, 36)
        Me.Code_SL_Foroshande.SQL_Filter = Nothing
        Me.Code_SL_Foroshande.TabIndex = 4
        Me.Code_SL_Foroshande.Value = 153L
        '
        'Z_S_Anbar
        '
        Me.Z_S_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar.Caption = "انبار:"
        Me.Z_S_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar.ID = "0"
        Me.Z_S_Anbar.IS_NextFocus = True
        Me.Z_S_Anbar.Kala_NoeCode = 0
        Me.Z_S_Anbar.Location = New System.Drawing.Point(376, 30)
        Me.Z_S_Anbar.Name = "Z_S_Anbar"
        Me.Z_S_Anbar.Name_Code = "Code_F_Anbar"
        Me.Z_S_Anbar.Name_Name = "Name_F_Anbar"
        Me.Z_S_Anbar.Name_Table = "TM_F_Anbar"
        Me.Z_S_Anbar.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.TM_F_Anbar
        Me.Z_S_Anbar.NoeCode = 0
        Me.Z_S_Anbar.Size = New System.Drawing.Size(391, 36)
        Me.Z_S_Anbar.SQL = Nothing
        Me.Z_S_Anbar.TabIndex = 0
        Me.Z_S_Anbar.Value = 0L
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Z_Costume1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(788, 421)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "اطلاعات اختصاصی"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(3, 3)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "F_Faktor_DTL"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(782, 415)
        Me.Z_Costume1.TabIndex = 1
        '
        'Timer1
        '
        '
        'frm_F_Faktor_DTL
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(818, 550)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_F_Faktor_DTL"
        Me.Text = "ثبت جديد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GB_Price.ResumeLayout(False)
        Me.GB_Price.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lbl As Label
    Friend WithEvents txtNUM As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbVahed As RALVELIN.Tools.ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtSharh As RALVELIN.Tools.Textbox
    Friend WithEvents lblVahed As Label
    Friend WithEvents Z_Price_Vahed As RALVELIN.Tools.Z_Price
    Friend WithEvents Label4 As Label
    Friend WithEvents lblMoadel As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Z_Price_Jame As RALVELIN.Tools.Z_Price
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lblHorof As Label
    Friend WithEvents txtZarib As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblMojodi As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Z_S_Anbar As Z_SH
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents Z_S_Kala As Z_Kala_Sel
    Friend WithEvents GB_Price As GroupBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Z_Costume1 As Z_Costume
    Friend WithEvents Z_Price_Takhfif As RALVELIN.Tools.Z_Price
    Friend WithEvents Label5 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_Takhfif_P As RALVELIN.Tools.Textbox
    Friend WithEvents Price_Jame2 As RALVELIN.Tools.Z_Price
    Friend WithEvents Timer1 As Timer
    Friend WithEvents lbl_Save As Label
    Friend WithEvents Code_SL_Foroshande As Z_Select
    Friend WithEvents lbl_LastPrice As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents cmdMojodi As Button
End Class
