Namespace RALVELIN.Data
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ST_Atach
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.txt_DIR_Data = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CHB_IS_Back = New System.Windows.Forms.CheckBox()
        Me.cmd_Dir_Data = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.XI_Server = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.XI_Dbname = New System.Windows.Forms.TextBox()
        Me.cmd_Dir_Log = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_DIR_Log = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txt_DIR_Data
        '
        Me.txt_DIR_Data.Font = New System.Drawing.Font(ChrW(77) + ChrW(97) + ChrW(115) + ChrW(104) + ChrW(104) + ChrW(97) + ChrW(100), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_DIR_Data.Location = New System.Drawing.Point(50, 120)
        Me.txt_DIR_Data.MaxLength = 100
        Me.txt_DIR_Data.Name = "txt_DIR_Data"
        Me.txt_DIR_Data.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_DIR_Data.Size = New System.Drawing.Size(454, 26)
        Me.txt_DIR_Data.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(513, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 29)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Address Data"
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
        Me.CmdExit.Text = "&Close"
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
        Me.CmdSave.Text = "&Save"
        Me.CmdSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CHB_IS_Back)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 68)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'CHB_IS_Back
        '
        Me.CHB_IS_Back.AutoSize = True
        Me.CHB_IS_Back.Checked = True
        Me.CHB_IS_Back.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_IS_Back.ForeColor = System.Drawing.Color.Red
        Me.CHB_IS_Back.Location = New System.Drawing.Point(178, 25)
        Me.CHB_IS_Back.Name = "CHB_IS_Back"
        Me.CHB_IS_Back.Size = New System.Drawing.Size(199, 33)
        Me.CHB_IS_Back.TabIndex = 48
        Me.CHB_IS_Back.Text = "Close Connected"
        Me.CHB_IS_Back.UseVisualStyleBackColor = True
        '
        'cmd_Dir_Data
        '
        Me.cmd_Dir_Data.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Dir_Data.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Dir_Data.Font = New System.Drawing.Font(ChrW(84) + ChrW(97) + ChrW(104) + ChrW(111) + ChrW(109), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd_Dir_Data.Location = New System.Drawing.Point(17, 120)
        Me.cmd_Dir_Data.Name = "cmd_Dir_Data"
        Me.cmd_Dir_Data.Size = New System.Drawing.Size(31, 26)
        Me.cmd_Dir_Data.TabIndex = 46
        Me.cmd_Dir_Data.Text = "..."
        Me.cmd_Dir_Data.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(435, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 29)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Database Server Name "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XI_Server
        '
        Me.XI_Server.Font = New System.Drawing.Font(ChrW(77) + ChrW(97) + ChrW(115) + ChrW(104) + ChrW(104) + ChrW(97) + ChrW(100), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.XI_Server.Location = New System.Drawing.Point(17, 23)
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
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(435, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 29)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Database Name "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XI_Dbname
        '
        Me.XI_Dbname.Font = New System.Drawing.Font(ChrW(77) + ChrW(97) + ChrW(115) + ChrW(104) + ChrW(104) + ChrW(97) + ChrW(100), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.XI_Dbname.Location = New System.Drawing.Point(17, 58)
        Me.XI_Dbname.MaxLength = 100
        Me.XI_Dbname.Name = "XI_Dbname"
        Me.XI_Dbname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XI_Dbname.Size = New System.Drawing.Size(401, 26)
        Me.XI_Dbname.TabIndex = 60
        '
        'cmd_Dir_Log
        '
        Me.cmd_Dir_Log.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Dir_Log.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Dir_Log.Font = New System.Drawing.Font(ChrW(84) + ChrW(97) + ChrW(104) + ChrW(111) + ChrW(109), 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd_Dir_Log.Location = New System.Drawing.Point(17, 152)
        Me.cmd_Dir_Log.Name = "cmd_Dir_Log"
        Me.cmd_Dir_Log.Size = New System.Drawing.Size(31, 26)
        Me.cmd_Dir_Log.TabIndex = 67
        Me.cmd_Dir_Log.Text = "..."
        Me.cmd_Dir_Log.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(510, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 29)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Address Log"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_DIR_Log
        '
        Me.txt_DIR_Log.Font = New System.Drawing.Font(ChrW(77) + ChrW(97) + ChrW(115) + ChrW(104) + ChrW(104) + ChrW(97) + ChrW(100), 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_DIR_Log.Location = New System.Drawing.Point(50, 152)
        Me.txt_DIR_Log.MaxLength = 100
        Me.txt_DIR_Log.Name = "txt_DIR_Log"
        Me.txt_DIR_Log.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_DIR_Log.Size = New System.Drawing.Size(454, 26)
        Me.txt_DIR_Log.TabIndex = 65
        '
        'frm_ST_Atach
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(631, 294)
        Me.Controls.Add(Me.cmd_Dir_Log)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_DIR_Log)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.XI_Dbname)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.XI_Server)
        Me.Controls.Add(Me.cmd_Dir_Data)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_DIR_Data)
        Me.Font = New System.Drawing.Font(ChrW(84) + ChrW(97) + ChrW(104) + ChrW(111) + ChrW(109), 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ST_Atach"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Open Database Wether Addresses"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_DIR_Data As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_Dir_Data As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents XI_Server As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents XI_Dbname As System.Windows.Forms.TextBox
    Friend WithEvents CHB_IS_Back As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_Dir_Log As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_DIR_Log As System.Windows.Forms.TextBox
End Class
End Namespace
