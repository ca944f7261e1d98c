<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_A_Enteghal_Dtl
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
        Me.components = New System.ComponentModel.Container
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Z_KH_DTL = New RALVELIN.Tools.Z_SH
        Me.txtFild1 = New RALVELIN.Tools.Textbox
        Me.txtFild2 = New RALVELIN.Tools.Textbox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbl_Fild_2 = New System.Windows.Forms.Label
        Me.lbl_Fild_1 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtPelak = New RALVELIN.Tools.Textbox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPelak_Old = New RALVELIN.Tools.Textbox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Price_1 = New RALVELIN.Tools.Z_Price
        Me.Price_2 = New RALVELIN.Tools.Z_Price
        Me.CMD_Pelak = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(649, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 378)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(756, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Z_KH_DTL)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(756, 69)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Z_KH_DTL
        '
        Me.Z_KH_DTL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_KH_DTL.BackColor = System.Drawing.Color.Transparent
        Me.Z_KH_DTL.Caption = "اموال"
        Me.Z_KH_DTL.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_KH_DTL.ID = "0"
        Me.Z_KH_DTL.IS_NextFocus = True
        Me.Z_KH_DTL.Location = New System.Drawing.Point(5, 27)
        Me.Z_KH_DTL.Name = "Z_KH_DTL"
        Me.Z_KH_DTL.Name_Code = "Code_Amval"
        Me.Z_KH_DTL.Name_Name = "Name_Amval"
        Me.Z_KH_DTL.Name_Table = "AT_Amval"
        Me.Z_KH_DTL.Noe_Form = RALVELIN.Tools.Z_SH.Noe_RENMENO.T_Amval
        Me.Z_KH_DTL.NoeCode = 0
        Me.Z_KH_DTL.Size = New System.Drawing.Size(742, 37)
        Me.Z_KH_DTL.SQL = Nothing
        Me.Z_KH_DTL.TabIndex = 0
        '
        'txtFild1
        '
        Me.txtFild1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFild1.IS_NextFocus = True
        Me.txtFild1.IS_No_Clear = False
        Me.txtFild1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Normal
        Me.txtFild1.IS_Validate = False
        Me.txtFild1.Location = New System.Drawing.Point(517, 34)
        Me.txtFild1.MaxLength = 15
        Me.txtFild1.Name = "txtFild1"
        Me.txtFild1.Size = New System.Drawing.Size(141, 36)
        Me.txtFild1.TabIndex = 1
        '
        'txtFild2
        '
        Me.txtFild2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFild2.IS_NextFocus = True
        Me.txtFild2.IS_No_Clear = False
        Me.txtFild2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Normal
        Me.txtFild2.IS_Validate = False
        Me.txtFild2.Location = New System.Drawing.Point(6, 34)
        Me.txtFild2.MaxLength = 50
        Me.txtFild2.Name = "txtFild2"
        Me.txtFild2.Size = New System.Drawing.Size(406, 36)
        Me.txtFild2.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.lbl_Fild_2)
        Me.GroupBox4.Controls.Add(Me.lbl_Fild_1)
        Me.GroupBox4.Controls.Add(Me.txtFild2)
        Me.GroupBox4.Controls.Add(Me.txtFild1)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 121)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(756, 85)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'lbl_Fild_2
        '
        Me.lbl_Fild_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Fild_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_2.Location = New System.Drawing.Point(418, 38)
        Me.lbl_Fild_2.Name = "lbl_Fild_2"
        Me.lbl_Fild_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Fild_2.Size = New System.Drawing.Size(93, 29)
        Me.lbl_Fild_2.TabIndex = 5
        Me.lbl_Fild_2.Text = "فیلد 2:"
        '
        'lbl_Fild_1
        '
        Me.lbl_Fild_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Fild_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_1.Location = New System.Drawing.Point(664, 38)
        Me.lbl_Fild_1.Name = "lbl_Fild_1"
        Me.lbl_Fild_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Fild_1.Size = New System.Drawing.Size(86, 29)
        Me.lbl_Fild_1.TabIndex = 4
        Me.lbl_Fild_1.Text = "فیلد 1:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.CMD_Pelak)
        Me.GroupBox5.Controls.Add(Me.txtPelak)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtPelak_Old)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 219)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(756, 77)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "شماره پلاک"
        '
        'txtPelak
        '
        Me.txtPelak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPelak.IS_NextFocus = True
        Me.txtPelak.IS_No_Clear = False
        Me.txtPelak.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Normal
        Me.txtPelak.IS_Validate = False
        Me.txtPelak.Location = New System.Drawing.Point(6, 34)
        Me.txtPelak.MaxLength = 50
        Me.txtPelak.Name = "txtPelak"
        Me.txtPelak.Size = New System.Drawing.Size(268, 36)
        Me.txtPelak.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(280, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(129, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "شماره پلاک جدید:"
        '
        'txtPelak_Old
        '
        Me.txtPelak_Old.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPelak_Old.Enabled = False
        Me.txtPelak_Old.IS_NextFocus = True
        Me.txtPelak_Old.IS_No_Clear = False
        Me.txtPelak_Old.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Normal
        Me.txtPelak_Old.IS_Validate = False
        Me.txtPelak_Old.Location = New System.Drawing.Point(482, 34)
        Me.txtPelak_Old.MaxLength = 15
        Me.txtPelak_Old.Name = "txtPelak_Old"
        Me.txtPelak_Old.Size = New System.Drawing.Size(141, 36)
        Me.txtPelak_Old.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(629, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(126, 29)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "شماره پلاک قدیم:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(642, 324)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(113, 29)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ذخیره استهلاک:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(358, 324)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(110, 29)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "هزینه استهلاک:"
        '
        'Price_1
        '
        Me.Price_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_1.Enabled = False
        Me.Price_1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_1.IS_Focus_Format = True
        Me.Price_1.IS_NextFocus = True
        Me.Price_1.Location = New System.Drawing.Point(495, 320)
        Me.Price_1.Name = "Price_1"
        Me.Price_1.Size = New System.Drawing.Size(141, 36)
        Me.Price_1.TabIndex = 8
        Me.Price_1.text = "0"
        Me.Price_1.z_Price = 0
        Me.Price_1.z_RedOnly = False
        '
        'Price_2
        '
        Me.Price_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_2.Enabled = False
        Me.Price_2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_2.IS_Focus_Format = True
        Me.Price_2.IS_NextFocus = True
        Me.Price_2.Location = New System.Drawing.Point(211, 320)
        Me.Price_2.Name = "Price_2"
        Me.Price_2.Size = New System.Drawing.Size(141, 36)
        Me.Price_2.TabIndex = 9
        Me.Price_2.text = "0"
        Me.Price_2.z_Price = 0
        Me.Price_2.z_RedOnly = False
        '
        'CMD_Pelak
        '
        Me.CMD_Pelak.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CMD_Pelak.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMD_Pelak.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMD_Pelak.Location = New System.Drawing.Point(439, 34)
        Me.CMD_Pelak.Name = "CMD_Pelak"
        Me.CMD_Pelak.Size = New System.Drawing.Size(37, 36)
        Me.CMD_Pelak.TabIndex = 43
        Me.CMD_Pelak.Text = "..."
        Me.CMD_Pelak.UseMnemonic = False
        Me.CMD_Pelak.UseVisualStyleBackColor = False
        '
        'frm_A_Enteghal_Dtl
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(778, 457)
        Me.Controls.Add(Me.Price_2)
        Me.Controls.Add(Me.Price_1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_A_Enteghal_Dtl"
        Me.Text = "ثبت جديد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_KH_DTL As RALVELIN.Tools.Z_SH
    Friend WithEvents txtFild1 As RALVELIN.Tools.Textbox
    Friend WithEvents txtFild2 As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPelak As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPelak_Old As RALVELIN.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fild_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Fild_1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Price_1 As RALVELIN.Tools.Z_Price
    Friend WithEvents Price_2 As RALVELIN.Tools.Z_Price
    Friend WithEvents CMD_Pelak As System.Windows.Forms.Button
End Class
