Namespace RALVELIN.Data
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Restore
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Modal and disposing of itself (its exit button): closed first, so its owner is enabled again.
        If disposing AndAlso Modal AndAlso Visible Then Close()
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_DIR = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmd_Dir = New System.Windows.Forms.Button()
        Me.CHB_Close = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LI_DatabaseVersion = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LI_DatabaseCreationDate = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LI_DatabaseName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LI_ServerName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LI_BackupName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.XI_Server = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.XI_Dbname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.XI_Dir = New System.Windows.Forms.TextBox()
        Me.CHB_Replace = New System.Windows.Forms.CheckBox()
        Me.CHB_IS_Back = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_DIR
        '
        Me.txt_DIR.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_DIR.Location = New System.Drawing.Point(50, 34)
        Me.txt_DIR.MaxLength = 100
        Me.txt_DIR.Name = "txt_DIR"
        Me.txt_DIR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_DIR.Size = New System.Drawing.Size(394, 26)
        Me.txt_DIR.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(486, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 29)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "مسیر فایل بک آپ گیری"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(6, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 34
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(451, 25)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(138, 35)
        Me.CmdSave.TabIndex = 33
        Me.CmdSave.Text = "بازیابی اطلاعات"
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CHB_IS_Back)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 511)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 68)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'cmd_Dir
        '
        Me.cmd_Dir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Dir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Dir.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd_Dir.Location = New System.Drawing.Point(17, 34)
        Me.cmd_Dir.Name = "cmd_Dir"
        Me.cmd_Dir.Size = New System.Drawing.Size(31, 26)
        Me.cmd_Dir.TabIndex = 46
        Me.cmd_Dir.Text = "..."
        Me.cmd_Dir.UseVisualStyleBackColor = True
        '
        'CHB_Close
        '
        Me.CHB_Close.AutoSize = True
        Me.CHB_Close.ForeColor = System.Drawing.Color.Red
        Me.CHB_Close.Location = New System.Drawing.Point(384, 474)
        Me.CHB_Close.Name = "CHB_Close"
        Me.CHB_Close.Size = New System.Drawing.Size(229, 33)
        Me.CHB_Close.TabIndex = 47
        Me.CHB_Close.Text = "خروج از برنامه پس از اتمام عملیات"
        Me.CHB_Close.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.LI_DatabaseVersion)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.LI_DatabaseCreationDate)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.LI_DatabaseName)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.LI_ServerName)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.LI_BackupName)
        Me.GroupBox2.Location = New System.Drawing.Point(17, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(598, 242)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "اطلاعات پایگاه داده در فایل بک آپ"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label11.Location = New System.Drawing.Point(435, 195)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(156, 29)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "نسخه پایگاه داده"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LI_DatabaseVersion
        '
        Me.LI_DatabaseVersion.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LI_DatabaseVersion.Location = New System.Drawing.Point(6, 196)
        Me.LI_DatabaseVersion.MaxLength = 100
        Me.LI_DatabaseVersion.Name = "LI_DatabaseVersion"
        Me.LI_DatabaseVersion.ReadOnly = True
        Me.LI_DatabaseVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LI_DatabaseVersion.Size = New System.Drawing.Size(421, 26)
        Me.LI_DatabaseVersion.TabIndex = 56
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label10.Location = New System.Drawing.Point(435, 151)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(156, 29)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "تاریخ ایجاد پایگاه داده"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LI_DatabaseCreationDate
        '
        Me.LI_DatabaseCreationDate.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LI_DatabaseCreationDate.Location = New System.Drawing.Point(6, 152)
        Me.LI_DatabaseCreationDate.MaxLength = 100
        Me.LI_DatabaseCreationDate.Name = "LI_DatabaseCreationDate"
        Me.LI_DatabaseCreationDate.ReadOnly = True
        Me.LI_DatabaseCreationDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LI_DatabaseCreationDate.Size = New System.Drawing.Size(421, 26)
        Me.LI_DatabaseCreationDate.TabIndex = 54
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label9.Location = New System.Drawing.Point(433, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(156, 29)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "نام پایگاه داده"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LI_DatabaseName
        '
        Me.LI_DatabaseName.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LI_DatabaseName.Location = New System.Drawing.Point(6, 112)
        Me.LI_DatabaseName.MaxLength = 100
        Me.LI_DatabaseName.Name = "LI_DatabaseName"
        Me.LI_DatabaseName.ReadOnly = True
        Me.LI_DatabaseName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LI_DatabaseName.Size = New System.Drawing.Size(421, 26)
        Me.LI_DatabaseName.TabIndex = 52
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label8.Location = New System.Drawing.Point(433, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(156, 29)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "نام سرور  پایگاه داده"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LI_ServerName
        '
        Me.LI_ServerName.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LI_ServerName.Location = New System.Drawing.Point(6, 71)
        Me.LI_ServerName.MaxLength = 100
        Me.LI_ServerName.Name = "LI_ServerName"
        Me.LI_ServerName.ReadOnly = True
        Me.LI_ServerName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LI_ServerName.Size = New System.Drawing.Size(421, 26)
        Me.LI_ServerName.TabIndex = 50
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label7.Location = New System.Drawing.Point(433, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(156, 29)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "نام بک آپ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LI_BackupName
        '
        Me.LI_BackupName.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.LI_BackupName.Location = New System.Drawing.Point(6, 33)
        Me.LI_BackupName.MaxLength = 100
        Me.LI_BackupName.Name = "LI_BackupName"
        Me.LI_BackupName.ReadOnly = True
        Me.LI_BackupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LI_BackupName.Size = New System.Drawing.Size(421, 26)
        Me.LI_BackupName.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Orange
        Me.Label5.Location = New System.Drawing.Point(441, 319)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 29)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "سرور  پایگاه داده مقصد"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XI_Server
        '
        Me.XI_Server.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.XI_Server.Location = New System.Drawing.Point(23, 320)
        Me.XI_Server.MaxLength = 100
        Me.XI_Server.Name = "XI_Server"
        Me.XI_Server.ReadOnly = True
        Me.XI_Server.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XI_Server.Size = New System.Drawing.Size(401, 26)
        Me.XI_Server.TabIndex = 58
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Orange
        Me.Label2.Location = New System.Drawing.Point(441, 354)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 29)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "نام پایگاه داده مقصد"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XI_Dbname
        '
        Me.XI_Dbname.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.XI_Dbname.Location = New System.Drawing.Point(23, 355)
        Me.XI_Dbname.MaxLength = 100
        Me.XI_Dbname.Name = "XI_Dbname"
        Me.XI_Dbname.ReadOnly = True
        Me.XI_Dbname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XI_Dbname.Size = New System.Drawing.Size(401, 26)
        Me.XI_Dbname.TabIndex = 60
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Orange
        Me.Label3.Location = New System.Drawing.Point(441, 392)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 29)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "محل فایل های داده ای"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XI_Dir
        '
        Me.XI_Dir.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.XI_Dir.Location = New System.Drawing.Point(23, 393)
        Me.XI_Dir.MaxLength = 100
        Me.XI_Dir.Multiline = True
        Me.XI_Dir.Name = "XI_Dir"
        Me.XI_Dir.ReadOnly = True
        Me.XI_Dir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XI_Dir.Size = New System.Drawing.Size(401, 57)
        Me.XI_Dir.TabIndex = 62
        '
        'CHB_Replace
        '
        Me.CHB_Replace.AutoSize = True
        Me.CHB_Replace.Checked = True
        Me.CHB_Replace.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_Replace.ForeColor = System.Drawing.Color.Red
        Me.CHB_Replace.Location = New System.Drawing.Point(23, 474)
        Me.CHB_Replace.Name = "CHB_Replace"
        Me.CHB_Replace.Size = New System.Drawing.Size(228, 33)
        Me.CHB_Replace.TabIndex = 64
        Me.CHB_Replace.Text = "جایگزینی پایگاه داده در صورت وجود"
        Me.CHB_Replace.UseVisualStyleBackColor = True
        '
        'CHB_IS_Back
        '
        Me.CHB_IS_Back.AutoSize = True
        Me.CHB_IS_Back.Checked = True
        Me.CHB_IS_Back.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_IS_Back.ForeColor = System.Drawing.Color.Red
        Me.CHB_IS_Back.Location = New System.Drawing.Point(178, 25)
        Me.CHB_IS_Back.Name = "CHB_IS_Back"
        Me.CHB_IS_Back.Size = New System.Drawing.Size(210, 33)
        Me.CHB_IS_Back.TabIndex = 48
        Me.CHB_IS_Back.Text = "غیرفعال سازی بک آپ پایگاه داده"
        Me.CHB_IS_Back.UseVisualStyleBackColor = True
        '
        'frm_ST_Restore
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(631, 587)
        Me.Controls.Add(Me.CHB_Replace)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.XI_Dir)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.XI_Dbname)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.XI_Server)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CHB_Close)
        Me.Controls.Add(Me.cmd_Dir)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_DIR)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ST_Restore"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "بازیابی اطلاعات"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_DIR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_Dir As System.Windows.Forms.Button
    Friend WithEvents CHB_Close As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LI_BackupName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LI_DatabaseName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LI_ServerName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LI_DatabaseCreationDate As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LI_DatabaseVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents XI_Server As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents XI_Dbname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents XI_Dir As System.Windows.Forms.TextBox
    Friend WithEvents CHB_Replace As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_IS_Back As System.Windows.Forms.CheckBox
End Class
End Namespace
