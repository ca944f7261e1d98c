<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_KH_Hazine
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
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbRavesh = New RALVELIN.Tools.ComboBox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.cmbNoe = New RALVELIN.Tools.ComboBox()
        Me.Z_S_Vizitor = New CRM.Z_SH()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New RALVELIN.Tools.Textbox()
        Me.GroupBox1.SuspendLayout()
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
        Me.CmdSave.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(383, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر رو" & _
                "ي بانك اطلاعاتي ذخيره مي شوند")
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
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Location = New System.Drawing.Point(10, 177)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl.Size = New System.Drawing.Size(39, 29)
        Me.lbl.TabIndex = 6
        Me.lbl.Text = "ريال"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(66, 173)
        Me.txtCode.MaxLength = 10
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(74, 36)
        Me.txtCode.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 276)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(490, 68)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(360, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 29)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "روش محاسبه هزينه:"
        '
        'cmbRavesh
        '
        Me.cmbRavesh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRavesh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRavesh.FormattingEnabled = True
        Me.cmbRavesh.Items.AddRange(New Object() {"مبلغ ثابت", "درصدي (محاسبه از روي جمع اقلام فاكتور)"})
        Me.cmbRavesh.Location = New System.Drawing.Point(146, 173)
        Me.cmbRavesh.Name = "cmbRavesh"
        Me.cmbRavesh.Size = New System.Drawing.Size(208, 37)
        Me.cmbRavesh.TabIndex = 4
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Location = New System.Drawing.Point(362, 234)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(137, 29)
        Me.lbl2.TabIndex = 7
        Me.lbl2.Text = "نحوه محاسبه هزينه:"
        '
        'cmbNoe
        '
        Me.cmbNoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNoe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoe.FormattingEnabled = True
        Me.cmbNoe.Items.AddRange(New Object() {"كسر شود", "اضافه شود"})
        Me.cmbNoe.Location = New System.Drawing.Point(17, 231)
        Me.cmbNoe.Name = "cmbNoe"
        Me.cmbNoe.Size = New System.Drawing.Size(339, 37)
        Me.cmbNoe.TabIndex = 8
        '
        'Z_S_Vizitor
        '
        Me.Z_S_Vizitor.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Vizitor.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Vizitor.Location = New System.Drawing.Point(10, 54)
        Me.Z_S_Vizitor.Name = "Z_S_Vizitor"
        Me.Z_S_Vizitor.Size = New System.Drawing.Size(490, 37)
        Me.Z_S_Vizitor.TabIndex = 0
        Me.Z_S_Vizitor.Caption = "هزينه:"
        Me.Z_S_Vizitor.Name_Table = "KH_T_Hazine"
        Me.Z_S_Vizitor.ID = "0"
        Me.Z_S_Vizitor.Name_Code = "Code_AHZ"
        Me.Z_S_Vizitor.Name_Name = "Name_AHZ"
        Me.Z_S_Vizitor.Noe_Form = CRM.Z_SH.Noe_RENMENO.zn_KH_T_Hazine
        Me.Z_S_Vizitor.NoeCode = 0
        Me.Z_S_Vizitor.SQL = Nothing
        Me.Z_S_Vizitor.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(410, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "شرح هزينه:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(10, 114)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(394, 36)
        Me.txtName.TabIndex = 2
        '
        'frm_KH_Hazine
        '
        Me.BackColor = MdlsGraphic.G_Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(512, 356)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.cmbNoe)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbRavesh)
        Me.Controls.Add(Me.Z_S_Vizitor)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "frm_KH_Hazine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "هزينه فاكتور"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_S_Vizitor As CRM.Z_SH
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbRavesh As RALVELIN.Tools.ComboBox
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents cmbNoe As RALVELIN.Tools.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As RALVELIN.Tools.Textbox
End Class
