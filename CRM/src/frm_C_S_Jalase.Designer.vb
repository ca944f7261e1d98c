<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_S_Jalase
    Inherits Global.RALVELIN.Tools.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmdExit = New System.Windows.Forms.Button
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.COM_Mahr = New RALVELIN.Tools.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMatn = New RALVELIN.Tools.Textbox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Z_SH1 = New CRM.Z_SH
        Me.Label5 = New System.Windows.Forms.Label
        Me.Z_Date1 = New CRM.Z_Date
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.cmdSDelete = New System.Windows.Forms.Button
        Me.cmdSEdit = New System.Windows.Forms.Button
        Me.cmdSNew = New System.Windows.Forms.Button
        Me.cmdSNew2 = New System.Windows.Forms.Button
        Me.cmdSEdit2 = New System.Windows.Forms.Button
        Me.cmdSDelete2 = New System.Windows.Forms.Button
        Me.DGW2 = New System.Windows.Forms.DataGridView
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGW2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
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
        Me.CmdSave.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(691, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر ر" & _
                "وي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 559)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(798, 68)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(386, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 29)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "طبقه بندي:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'COM_Mahr
        '
        Me.COM_Mahr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COM_Mahr.FormattingEnabled = True
        Me.COM_Mahr.Items.AddRange(New Object() {"عادي", "ويژه", "محرمانه", "فوق محرمانه"})
        Me.COM_Mahr.Location = New System.Drawing.Point(258, 22)
        Me.COM_Mahr.Name = "COM_Mahr"
        Me.COM_Mahr.Size = New System.Drawing.Size(122, 37)
        Me.COM_Mahr.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(709, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "مصوبات جلسه:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMatn
        '
        Me.txtMatn.Location = New System.Drawing.Point(13, 110)
        Me.txtMatn.MaxLength = 1000
        Me.txtMatn.Multiline = True
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMatn.Size = New System.Drawing.Size(798, 157)
        Me.txtMatn.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Z_SH1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Z_Date1)
        Me.GroupBox2.Controls.Add(Me.COM_Mahr)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(798, 66)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "زمان مراجعه"
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(470, 22)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(321, 37)
        Me.Z_SH1.TabIndex = 6
        Me.Z_SH1.Caption = "جلسه:"
        Me.Z_SH1.Name_Table = "R_Jalase"
        Me.Z_SH1.ID = "0"
        Me.Z_SH1.Name_Code = "Code_Jalase"
        Me.Z_SH1.Name_Name = "Name_Jalase"
        Me.Z_SH1.Noe_Form = Z_SH.Noe_RENMENO.zn_R_Jalase
        Me.Z_SH1.NoeCode = 0
        Me.Z_SH1.SQL = Nothing
        Me.Z_SH1.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(166, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 29)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "تاريخ تنظيم:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.Location = New System.Drawing.Point(7, 22)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(157, 35)
        Me.Z_Date1.TabIndex = 2
        Me.Z_Date1.z_IS_No_Sale = True
        Me.Z_Date1.Text = "1387/01/01"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGW)
        Me.GroupBox3.Controls.Add(Me.cmdSDelete)
        Me.GroupBox3.Controls.Add(Me.cmdSEdit)
        Me.GroupBox3.Controls.Add(Me.cmdSNew)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(798, 148)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "پرسنل "
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.Location = New System.Drawing.Point(113, 25)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersWidth = 25
        Me.DGW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW.RowTemplate.Height = 25
        Me.DGW.RowTemplate.ReadOnly = True
        Me.DGW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.ShowEditingIcon = False
        Me.DGW.Size = New System.Drawing.Size(678, 117)
        Me.DGW.TabIndex = 0
        '
        'cmdSDelete
        '
        Me.cmdSDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSDelete.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.cmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSDelete.Location = New System.Drawing.Point(10, 107)
        Me.cmdSDelete.Name = "cmdSDelete"
        Me.cmdSDelete.Size = New System.Drawing.Size(100, 35)
        Me.cmdSDelete.TabIndex = 3
        Me.cmdSDelete.Text = "حذف"
        Me.cmdSDelete.UseVisualStyleBackColor = False
        '
        'cmdSEdit
        '
        Me.cmdSEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSEdit.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.cmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSEdit.Location = New System.Drawing.Point(10, 66)
        Me.cmdSEdit.Name = "cmdSEdit"
        Me.cmdSEdit.Size = New System.Drawing.Size(100, 35)
        Me.cmdSEdit.TabIndex = 2
        Me.cmdSEdit.Text = "اصلاح"
        Me.cmdSEdit.UseVisualStyleBackColor = False
        '
        'cmdSNew
        '
        Me.cmdSNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSNew.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.cmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSNew.Location = New System.Drawing.Point(10, 25)
        Me.cmdSNew.Name = "cmdSNew"
        Me.cmdSNew.Size = New System.Drawing.Size(100, 35)
        Me.cmdSNew.TabIndex = 1
        Me.cmdSNew.Text = "جديد"
        Me.cmdSNew.UseVisualStyleBackColor = False
        '
        'cmdSNew2
        '
        Me.cmdSNew2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSNew2.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.cmdSNew2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSNew2.Location = New System.Drawing.Point(10, 24)
        Me.cmdSNew2.Name = "cmdSNew2"
        Me.cmdSNew2.Size = New System.Drawing.Size(100, 35)
        Me.cmdSNew2.TabIndex = 1
        Me.cmdSNew2.Text = "جديد"
        Me.cmdSNew2.UseVisualStyleBackColor = False
        '
        'cmdSEdit2
        '
        Me.cmdSEdit2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSEdit2.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.cmdSEdit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSEdit2.Location = New System.Drawing.Point(10, 65)
        Me.cmdSEdit2.Name = "cmdSEdit2"
        Me.cmdSEdit2.Size = New System.Drawing.Size(100, 35)
        Me.cmdSEdit2.TabIndex = 2
        Me.cmdSEdit2.Text = "اصلاح"
        Me.cmdSEdit2.UseVisualStyleBackColor = False
        '
        'cmdSDelete2
        '
        Me.cmdSDelete2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSDelete2.BackColor = MdlsGraphic.G_Cmd_BackColor
        Me.cmdSDelete2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSDelete2.Location = New System.Drawing.Point(10, 106)
        Me.cmdSDelete2.Name = "cmdSDelete2"
        Me.cmdSDelete2.Size = New System.Drawing.Size(100, 35)
        Me.cmdSDelete2.TabIndex = 3
        Me.cmdSDelete2.Text = "حذف"
        Me.cmdSDelete2.UseVisualStyleBackColor = False
        '
        'DGW2
        '
        Me.DGW2.AllowUserToAddRows = False
        Me.DGW2.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Azure
        Me.DGW2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGW2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW2.ColumnHeadersHeight = 35
        Me.DGW2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW2.Location = New System.Drawing.Point(113, 24)
        Me.DGW2.MultiSelect = False
        Me.DGW2.Name = "DGW2"
        Me.DGW2.ReadOnly = True
        Me.DGW2.RowHeadersWidth = 25
        Me.DGW2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW2.RowTemplate.Height = 25
        Me.DGW2.RowTemplate.ReadOnly = True
        Me.DGW2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW2.ShowEditingIcon = False
        Me.DGW2.Size = New System.Drawing.Size(678, 117)
        Me.DGW2.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DGW2)
        Me.GroupBox4.Controls.Add(Me.cmdSDelete2)
        Me.GroupBox4.Controls.Add(Me.cmdSEdit2)
        Me.GroupBox4.Controls.Add(Me.cmdSNew2)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 418)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(798, 148)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "مخاطبين "
        '
        'frm_C_S_Jalase
        '
        Me.BackColor = MdlsGraphic.G_Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(824, 639)
        Me.Controls.Add(Me.txtMatn)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frm_C_S_Jalase"
        Me.ShowIcon = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "صورت جلسه"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGW2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents COM_Mahr As RALVELIN.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As RALVELIN.Tools.Textbox
    Friend WithEvents Z_Date1 As CRM.Z_Date
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSEdit As System.Windows.Forms.Button
    Friend WithEvents cmdSNew As System.Windows.Forms.Button
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents cmdSNew2 As System.Windows.Forms.Button
    Friend WithEvents cmdSEdit2 As System.Windows.Forms.Button
    Friend WithEvents cmdSDelete2 As System.Windows.Forms.Button
    Friend WithEvents DGW2 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_SH1 As CRM.Z_SH
End Class
