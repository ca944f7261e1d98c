<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_A_Tahvil_Dtl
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Z_KH_DTL = New Z_SH
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblHorof = New System.Windows.Forms.Label
        Me.Z_Price1 = New RALVELIN.Tools.Z_Price
        Me.lbl_Fild_1 = New System.Windows.Forms.Label
        Me.txtFild1 = New RALVELIN.Tools.Textbox
        Me.lbl_Fild_2 = New System.Windows.Forms.Label
        Me.txtFild2 = New RALVELIN.Tools.Textbox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtPelak = New RALVELIN.Tools.Textbox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPelak_Old = New RALVELIN.Tools.Textbox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.GroupBox1.Location = New System.Drawing.Point(11, 357)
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
        Me.Label3.Location = New System.Drawing.Point(663, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(86, 29)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ارزش ریالی:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Z_KH_DTL)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 33)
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
        Me.Z_KH_DTL.Noe_Form = Z_SH.Noe_RENMENO.T_Amval
        Me.Z_KH_DTL.NoeCode = 0
        Me.Z_KH_DTL.Size = New System.Drawing.Size(742, 37)
        Me.Z_KH_DTL.SQL = Nothing
        Me.Z_KH_DTL.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lblHorof)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Z_Price1)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(756, 76)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'lblHorof
        '
        Me.lblHorof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHorof.BackColor = System.Drawing.Color.Transparent
        Me.lblHorof.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblHorof.Location = New System.Drawing.Point(7, 29)
        Me.lblHorof.Name = "lblHorof"
        Me.lblHorof.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHorof.Size = New System.Drawing.Size(486, 29)
        Me.lblHorof.TabIndex = 2
        Me.lblHorof.Text = "يكصد و بيست و پنج ريال معدل پنج هزار تومان"
        Me.lblHorof.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Z_Price1
        '
        Me.Z_Price1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price1.IS_Focus_Format = True
        Me.Z_Price1.IS_NextFocus = True
        Me.Z_Price1.Location = New System.Drawing.Point(499, 25)
        Me.Z_Price1.Name = "Z_Price1"
        Me.Z_Price1.Size = New System.Drawing.Size(158, 36)
        Me.Z_Price1.TabIndex = 1
        Me.Z_Price1.text = "0"
        Me.Z_Price1.z_Price = 0
        Me.Z_Price1.z_RedOnly = False
        '
        'lbl_Fild_1
        '
        Me.lbl_Fild_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Fild_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_1.Location = New System.Drawing.Point(663, 38)
        Me.lbl_Fild_1.Name = "lbl_Fild_1"
        Me.lbl_Fild_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Fild_1.Size = New System.Drawing.Size(86, 29)
        Me.lbl_Fild_1.TabIndex = 0
        Me.lbl_Fild_1.Text = "فیلد 1:"
        '
        'txtFild1
        '
        Me.txtFild1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFild1.IS_NextFocus = True
        Me.txtFild1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Yes
        Me.txtFild1.IS_Validate = False
        Me.txtFild1.Location = New System.Drawing.Point(516, 34)
        Me.txtFild1.MaxLength = 15
        Me.txtFild1.Name = "txtFild1"
        Me.txtFild1.Size = New System.Drawing.Size(141, 36)
        Me.txtFild1.TabIndex = 1
        '
        'lbl_Fild_2
        '
        Me.lbl_Fild_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Fild_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_2.Location = New System.Drawing.Point(417, 37)
        Me.lbl_Fild_2.Name = "lbl_Fild_2"
        Me.lbl_Fild_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Fild_2.Size = New System.Drawing.Size(93, 29)
        Me.lbl_Fild_2.TabIndex = 2
        Me.lbl_Fild_2.Text = "فیلد 2:"
        '
        'txtFild2
        '
        Me.txtFild2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFild2.IS_NextFocus = True
        Me.txtFild2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Yes
        Me.txtFild2.IS_Validate = False
        Me.txtFild2.Location = New System.Drawing.Point(6, 34)
        Me.txtFild2.MaxLength = 50
        Me.txtFild2.Name = "txtFild2"
        Me.txtFild2.Size = New System.Drawing.Size(405, 36)
        Me.txtFild2.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.txtFild2)
        Me.GroupBox4.Controls.Add(Me.lbl_Fild_2)
        Me.GroupBox4.Controls.Add(Me.txtFild1)
        Me.GroupBox4.Controls.Add(Me.lbl_Fild_1)
        Me.GroupBox4.Location = New System.Drawing.Point(11, 266)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(756, 85)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.txtPelak)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtPelak_Old)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 187)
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
        Me.txtPelak.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Yes
        Me.txtPelak.IS_Validate = False
        Me.txtPelak.Location = New System.Drawing.Point(6, 34)
        Me.txtPelak.MaxLength = 50
        Me.txtPelak.Name = "txtPelak"
        Me.txtPelak.Size = New System.Drawing.Size(333, 36)
        Me.txtPelak.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(347, 38)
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
        Me.txtPelak_Old.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Yes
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
        'frm_A_Tahvil_Dtl
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(778, 436)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frm_A_Tahvil_Dtl"
        Me.Text = "ثبت جديد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Price1 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHorof As System.Windows.Forms.Label
    Friend WithEvents Z_KH_DTL As Z_SH
    Friend WithEvents lbl_Fild_1 As System.Windows.Forms.Label
    Friend WithEvents txtFild1 As RALVELIN.Tools.Textbox
    Friend WithEvents lbl_Fild_2 As System.Windows.Forms.Label
    Friend WithEvents txtFild2 As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPelak As RALVELIN.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPelak_Old As RALVELIN.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
