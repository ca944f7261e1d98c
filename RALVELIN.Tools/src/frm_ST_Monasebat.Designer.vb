<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Monasebat
    Inherits Form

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
        Me.Name_S_Monasebat = New RALVELIN.Tools.Textbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.components = New System.ComponentModel.Container()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Noe_Tatil = New RALVELIN.Tools.ComboBox()
        Me.Noe_S_Monasebat = New RALVELIN.Tools.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Matn_S_Monasebat = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Date_S_Monasebat = New RALVELIN.Tools.Z_Date()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Name_S_Monasebat
        '
        Me.Name_S_Monasebat.IS_NextFocus = True
        Me.Name_S_Monasebat.IS_No_Clear = False
        Me.Name_S_Monasebat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.Name_S_Monasebat.IS_Validate = False
        Me.Name_S_Monasebat.Location = New System.Drawing.Point(12, 37)
        Me.Name_S_Monasebat.MaxLength = 50
        Me.Name_S_Monasebat.Name = "Name_S_Monasebat"
        Me.Name_S_Monasebat.Size = New System.Drawing.Size(312, 36)
        Me.Name_S_Monasebat.TabIndex = 1
        Me.Name_S_Monasebat.Value = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(330, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "نام :"
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "کلید ترکیبی Alt + X")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(598, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 29)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "نوع :"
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
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(526, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ثبت "
        Me.ToltHelp.SetToolTip(Me.CmdSave, "کلید ترکیبی Alt + Q")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(567, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(76, 29)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "متن یادآوری : "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(230, 103)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 29)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "نوع تاریخ :"
        '
        'Noe_Tatil
        '
        Me.Noe_Tatil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Noe_Tatil.FormattingEnabled = True
        Me.Noe_Tatil.IS_NextFocus = True
        Me.Noe_Tatil.Items.AddRange(New Object() {"قمری", "میلادی"})
        Me.Noe_Tatil.Location = New System.Drawing.Point(12, 99)
        Me.Noe_Tatil.Name = "Noe_Tatil"
        Me.Noe_Tatil.Size = New System.Drawing.Size(212, 37)
        Me.Noe_Tatil.TabIndex = 3
        Me.Noe_Tatil.Value = -1
        '
        'Noe_S_Monasebat
        '
        Me.Noe_S_Monasebat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Noe_S_Monasebat.FormattingEnabled = True
        Me.Noe_S_Monasebat.IS_NextFocus = True
        Me.Noe_S_Monasebat.Items.AddRange(New Object() {"یادآوری", "رسمی"})
        Me.Noe_S_Monasebat.Location = New System.Drawing.Point(398, 37)
        Me.Noe_S_Monasebat.Name = "Noe_S_Monasebat"
        Me.Noe_S_Monasebat.Size = New System.Drawing.Size(154, 37)
        Me.Noe_S_Monasebat.TabIndex = 0
        Me.Noe_S_Monasebat.Value = -1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 275)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(633, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Matn_S_Monasebat
        '
        Me.Matn_S_Monasebat.IS_NextFocus = True
        Me.Matn_S_Monasebat.IS_No_Clear = False
        Me.Matn_S_Monasebat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.Matn_S_Monasebat.IS_Validate = True
        Me.Matn_S_Monasebat.Location = New System.Drawing.Point(12, 168)
        Me.Matn_S_Monasebat.MaxLength = 200
        Me.Matn_S_Monasebat.Multiline = True
        Me.Matn_S_Monasebat.Name = "Matn_S_Monasebat"
        Me.Matn_S_Monasebat.Size = New System.Drawing.Size(540, 107)
        Me.Matn_S_Monasebat.TabIndex = 4
        Me.Matn_S_Monasebat.Value = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(554, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(91, 29)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "موضوع مناسبت :"
        '
        'Date_S_Monasebat
        '
        Me.Date_S_Monasebat.BackColor = System.Drawing.SystemColors.Window
        Me.Date_S_Monasebat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_S_Monasebat.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_S_Monasebat.IS_NextFocus = True
        Me.Date_S_Monasebat.Location = New System.Drawing.Point(330, 99)
        Me.Date_S_Monasebat.Name = "Date_S_Monasebat"
        Me.Date_S_Monasebat.Size = New System.Drawing.Size(222, 37)
        Me.Date_S_Monasebat.TabIndex = 2
        Me.Date_S_Monasebat.Value = "00/00"
        Me.Date_S_Monasebat.Z_IS_No_Roz = False
        Me.Date_S_Monasebat.z_IS_No_Sale = False
        '
        'frm_ST_Monasebat
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(658, 353)
        Me.Controls.Add(Me.Date_S_Monasebat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Noe_Tatil)
        Me.Controls.Add(Me.Noe_S_Monasebat)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Matn_S_Monasebat)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Name_S_Monasebat)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "frm_ST_Monasebat"
        Me.Text = "مشخصات مناسبت"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Name_S_Monasebat As RALVELIN.Tools.Textbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Noe_Tatil As RALVELIN.Tools.ComboBox
    Friend WithEvents Noe_S_Monasebat As RALVELIN.Tools.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Matn_S_Monasebat As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Date_S_Monasebat As RALVELIN.Tools.Z_Date
End Class
