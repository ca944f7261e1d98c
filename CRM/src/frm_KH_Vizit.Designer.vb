<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_KH_Vizit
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
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbRavesh = New RALVELIN.Tools.ComboBox()
        Me.Z_S_Vizitor = New CRM.Z_SH()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdSave
        '
        Me.CmdSave.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(383, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Location = New System.Drawing.Point(10, 117)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(39, 29)
        Me.lbl.Text = "ريال"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(66, 113)
        Me.txtCode.MaxLength = 10
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(74, 36)
        Me.txtCode.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 170)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(490, 68)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(360, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 29)
        Me.Label3.Text = "روش محاسبه:"
        '
        'cmbRavesh
        '
        Me.cmbRavesh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRavesh.FormattingEnabled = True
        Me.cmbRavesh.Items.AddRange(New Object() {"مبلغ ثابت", "درصدي (محاسبه از روي جمع اقلام فاكتور)"})
        Me.cmbRavesh.Location = New System.Drawing.Point(146, 113)
        Me.cmbRavesh.Name = "cmbRavesh"
        Me.cmbRavesh.Size = New System.Drawing.Size(208, 37)
        Me.cmbRavesh.TabIndex = 2
        '
        'Z_S_Vizitor
        '
        Me.Z_S_Vizitor.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Vizitor.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Vizitor.Location = New System.Drawing.Point(10, 54)
        Me.Z_S_Vizitor.Name = "Z_S_Vizitor"
        Me.Z_S_Vizitor.Size = New System.Drawing.Size(490, 37)
        Me.Z_S_Vizitor.TabIndex = 0
        Me.Z_S_Vizitor.Caption = "واسطه:"
        Me.Z_S_Vizitor.Name_Table = "KH_T_Vizitor"
        Me.Z_S_Vizitor.ID = "0"
        Me.Z_S_Vizitor.Name_Code = "Code_AV"
        Me.Z_S_Vizitor.Name_Name = "Name_AV"
        Me.Z_S_Vizitor.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_KH_T_Vizitor
        Me.Z_S_Vizitor.NoeCode = 0
        Me.Z_S_Vizitor.SQL = Nothing
        Me.Z_S_Vizitor.Text = ""
        '
        'frm_KH_Vizit
        '
        Me.BackColor = MdlsGraphic.G_Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(512, 250)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbRavesh)
        Me.Controls.Add(Me.Z_S_Vizitor)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "frm_KH_Vizit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "واسطه فروش فاكتور"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_S_Vizitor As CRM.Z_SH
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbRavesh As RALVELIN.Tools.ComboBox
End Class
