<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_T_Kala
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtLatin = New RALVELIN.Tools.Textbox()
        Me.Z_Groh_D = New RALVELIN.Tools.Z_Groh()
        Me.Z_SH1 = New Amval.Z_SH()
        Me.Z_Vahed = New Amval.Z_Select()
        Me.User_Info1 = New Amval.User_Info()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Omr = New RALVELIN.Tools.Textbox()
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
        Me.Label2.Location = New System.Drawing.Point(361, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام کالا:"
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_No_Clear = False
        Me.txtName.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtName.IS_Validate = True
        Me.txtName.Location = New System.Drawing.Point(13, 45)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(342, 36)
        Me.txtName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(589, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(59, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد کالا:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.txtCode.IS_Validate = True
        Me.txtCode.Location = New System.Drawing.Point(486, 45)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(95, 36)
        Me.txtCode.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 307)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 68)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(589, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "نام لاتین کالا:"
        '
        'txtLatin
        '
        Me.txtLatin.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtLatin.IS_NextFocus = True
        Me.txtLatin.IS_No_Clear = False
        Me.txtLatin.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtLatin.IS_Validate = False
        Me.txtLatin.Location = New System.Drawing.Point(13, 96)
        Me.txtLatin.MaxLength = 50
        Me.txtLatin.Name = "txtLatin"
        Me.txtLatin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLatin.Size = New System.Drawing.Size(568, 32)
        Me.txtLatin.TabIndex = 2
        '
        'Z_Groh_D
        '
        Me.Z_Groh_D.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh_D.Caption = "گروه دارایی:"
        Me.Z_Groh_D.Caption_Visible = True
        Me.Z_Groh_D.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh_D.Get_Funtcion = Nothing
        Me.Z_Groh_D.ID = ""
        Me.Z_Groh_D.IS_NextFocus = True
        Me.Z_Groh_D.Location = New System.Drawing.Point(12, 203)
        Me.Z_Groh_D.Name = "Z_Groh_D"
        Me.Z_Groh_D.Size = New System.Drawing.Size(321, 40)
        Me.Z_Groh_D.TabIndex = 5
        Me.Z_Groh_D.zCode_C_GH = "Code_C_GH"
        Me.Z_Groh_D.zName_Table = "AT_Groh"
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Caption = "روش محاسبه استهلاک:"
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.ID = "0"
        Me.Z_SH1.IS_NextFocus = True
        Me.Z_SH1.Location = New System.Drawing.Point(13, 261)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Name_Code = "Code_Ravesh"
        Me.Z_SH1.Name_Name = "Name_Ravesh"
        Me.Z_SH1.Name_Table = "AT_Ravesh"
        Me.Z_SH1.Noe_Form = Amval.Z_SH.Noe_RENMENO.T_Ravesh
        Me.Z_SH1.NoeCode = 0
        Me.Z_SH1.Size = New System.Drawing.Size(656, 36)
        Me.Z_SH1.SQL = Nothing
        Me.Z_SH1.TabIndex = 6
        '
        'Z_Vahed
        '
        Me.Z_Vahed.BackColor = System.Drawing.Color.Transparent
        Me.Z_Vahed.Caption = "واحد شمارش:"
        Me.Z_Vahed.Caption_Visible = True
        Me.Z_Vahed.Code = 0
        Me.Z_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Vahed.ID = CType(100, Long)
        Me.Z_Vahed.IS_Check = False
        Me.Z_Vahed.IS_NextFocus = True
        Me.Z_Vahed.Location = New System.Drawing.Point(353, 203)
        Me.Z_Vahed.Name = "Z_Vahed"
        Me.Z_Vahed.Noe_Form = Amval.Z_Select.Noe_RENMENO.AT_Vahed
        Me.Z_Vahed.Size = New System.Drawing.Size(321, 36)
        Me.Z_Vahed.SQL_Filter = Nothing
        Me.Z_Vahed.TabIndex = 4
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.ForeColor = System.Drawing.Color.Maroon
        Me.User_Info1.Location = New System.Drawing.Point(483, 1)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(203, 29)
        Me.User_Info1.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(589, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(76, 29)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "توضیحات:"
        '
        'txt_Omr
        '
        Me.txt_Omr.IS_NextFocus = True
        Me.txt_Omr.IS_No_Clear = False
        Me.txt_Omr.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txt_Omr.IS_Validate = True
        Me.txt_Omr.Location = New System.Drawing.Point(13, 145)
        Me.txt_Omr.MaxLength = 50
        Me.txt_Omr.Name = "txt_Omr"
        Me.txt_Omr.Size = New System.Drawing.Size(568, 36)
        Me.txt_Omr.TabIndex = 3
        '
        'frm_T_Kala
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(686, 387)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Omr)
        Me.Controls.Add(Me.User_Info1)
        Me.Controls.Add(Me.Z_Vahed)
        Me.Controls.Add(Me.Z_SH1)
        Me.Controls.Add(Me.Z_Groh_D)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtLatin)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "frm_T_Kala"
        Me.Text = "تعریف کالا"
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtLatin As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Groh_D As RALVELIN.Tools.Z_Groh
    Friend WithEvents Z_SH1 As Amval.Z_SH
    Friend WithEvents Z_Vahed As Amval.Z_Select
    Friend WithEvents User_Info1 As Amval.User_Info
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Omr As RALVELIN.Tools.Textbox
End Class
