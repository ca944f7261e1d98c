<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_A_Zayeat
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbUser = New RALVELIN.Tools.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSharh = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSN = New RALVELIN.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Price_Vahed = New RALVELIN.Tools.Z_Price()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Z_Price1 = New RALVELIN.Tools.Z_Price()
        Me.Z_Anbar = New Amval.Z_SH()
        Me.Z_KH_DTL = New Amval.Z_SH()
        Me.Z_Date1 = New Amval.Z_Date()
        Me.User_Info1 = New Amval.User_Info()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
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
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(527, 23)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخيره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره" & _
        " مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmbUser)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 365)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(636, 68)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'cmbUser
        '
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Items.AddRange(New Object() {"مانده بدهكار", "مانده بستانكار", "مانده بدهكار و بستانكار"})
        Me.cmbUser.Location = New System.Drawing.Point(215, 21)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(145, 37)
        Me.cmbUser.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(360, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(89, 29)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "قفل كاربري:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(603, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(55, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Enable_Number
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(508, 51)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(89, 36)
        Me.txtCode.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(455, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(47, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاريخ:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(570, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSharh
        '
        Me.txtSharh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Enable_Text
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(11, 329)
        Me.txtSharh.MaxLength = 100
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(553, 36)
        Me.txtSharh.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(154, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(122, 29)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "شماره درخواست:"
        '
        'txtSN
        '
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Enable_Number
        Me.txtSN.IS_Validate = False
        Me.txtSN.Location = New System.Drawing.Point(11, 51)
        Me.txtSN.MaxLength = 7
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(137, 36)
        Me.txtSN.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(492, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(139, 29)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "مبلغ افزایش/کاهش:"
        '
        'Price_Vahed
        '
        Me.Price_Vahed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Vahed.Enabled = False
        Me.Price_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Vahed.IS_Focus_Format = True
        Me.Price_Vahed.IS_NextFocus = True
        Me.Price_Vahed.Location = New System.Drawing.Point(360, 32)
        Me.Price_Vahed.Name = "Price_Vahed"
        Me.Price_Vahed.Size = New System.Drawing.Size(126, 36)
        Me.Price_Vahed.TabIndex = 0
        Me.Price_Vahed.text = "0"
        Me.Price_Vahed.z_Price = 0.0R
        Me.Price_Vahed.z_RedOnly = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Z_Price1)
        Me.GroupBox2.Controls.Add(Me.Price_Vahed)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(635, 77)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مبلغ"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(169, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(183, 29)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "ارزش دارایی پس از عملیات:"
        '
        'Z_Price1
        '
        Me.Z_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price1.Enabled = False
        Me.Z_Price1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price1.IS_Focus_Format = True
        Me.Z_Price1.IS_NextFocus = True
        Me.Z_Price1.Location = New System.Drawing.Point(5, 32)
        Me.Z_Price1.Name = "Z_Price1"
        Me.Z_Price1.Size = New System.Drawing.Size(158, 36)
        Me.Z_Price1.TabIndex = 1
        Me.Z_Price1.text = "0"
        Me.Z_Price1.z_Price = 0.0R
        Me.Z_Price1.z_RedOnly = False
        '
        'Z_Anbar
        '
        Me.Z_Anbar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.Z_Anbar.Caption = "انبار:"
        Me.Z_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Anbar.ID = "0"
        Me.Z_Anbar.IS_NextFocus = True
        Me.Z_Anbar.Location = New System.Drawing.Point(11, 173)
        Me.Z_Anbar.Name = "Z_Anbar"
        Me.Z_Anbar.Name_Code = "Code_Anbar"
        Me.Z_Anbar.Name_Name = "Name_Anbar"
        Me.Z_Anbar.Name_Table = "AT_Anbar"
        Me.Z_Anbar.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Anbar
        Me.Z_Anbar.NoeCode = 0
        Me.Z_Anbar.Size = New System.Drawing.Size(620, 36)
        Me.Z_Anbar.SQL = Nothing
        Me.Z_Anbar.TabIndex = 4
        '
        'Z_KH_DTL
        '
        Me.Z_KH_DTL.BackColor = System.Drawing.Color.Transparent
        Me.Z_KH_DTL.Caption = "دارایی:"
        Me.Z_KH_DTL.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_KH_DTL.ID = "0"
        Me.Z_KH_DTL.IS_NextFocus = True
        Me.Z_KH_DTL.Location = New System.Drawing.Point(11, 112)
        Me.Z_KH_DTL.Name = "Z_KH_DTL"
        Me.Z_KH_DTL.Name_Code = "Code_Amval"
        Me.Z_KH_DTL.Name_Name = "Name_Amval"
        Me.Z_KH_DTL.Name_Table = "AT_Amval"
        Me.Z_KH_DTL.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Amval
        Me.Z_KH_DTL.NoeCode = 0
        Me.Z_KH_DTL.Size = New System.Drawing.Size(635, 37)
        Me.Z_KH_DTL.SQL = "AND Code_Amval in (Select Code_Amval From V_Jamdar)"
        Me.Z_KH_DTL.TabIndex = 3
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(281, 51)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(175, 36)
        Me.Z_Date1.TabIndex = 1
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.ForeColor = System.Drawing.Color.Maroon
        Me.User_Info1.Location = New System.Drawing.Point(450, 22)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(203, 29)
        Me.User_Info1.TabIndex = 32
        '
        'frm_A_Zayeat
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(658, 444)
        Me.Controls.Add(Me.Z_Anbar)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Z_KH_DTL)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSharh)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.User_Info1)
        Me.DoubleBuffered = True
        Me.Name = "frm_A_Zayeat"
        Me.Text = "اسقاط کالا"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Amval.Z_Date
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSharh As RALVELIN.Tools.Textbox
    Friend WithEvents cmbUser As RALVELIN.Tools.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSN As RALVELIN.Tools.Textbox
    Friend WithEvents User_Info1 As Amval.User_Info
    Friend WithEvents Z_KH_DTL As Amval.Z_SH
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Price_Vahed As RALVELIN.Tools.Z_Price
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Z_Price1 As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Anbar As Z_SH
End Class
