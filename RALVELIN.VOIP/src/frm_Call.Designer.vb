<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Call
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
        Me.components = New System.ComponentModel.Container
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdExit = New System.Windows.Forms.Button
        Me.txt_Tel1 = New System.Windows.Forms.TextBox
        Me.CmdSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbl_1 = New System.Windows.Forms.Label
        Me.lbl_2 = New System.Windows.Forms.Label
        Me.lbl_3 = New System.Windows.Forms.Label
        Me.lbl_4 = New System.Windows.Forms.Label
        Me.txt_Tel2 = New System.Windows.Forms.TextBox
        Me.txt_Fax = New System.Windows.Forms.TextBox
        Me.txt_Mobile = New System.Windows.Forms.TextBox
        Me.txt_Other = New System.Windows.Forms.TextBox
        Me.lbl_5 = New System.Windows.Forms.Label
        Me.txt_Name = New System.Windows.Forms.TextBox
        Me.cmd_Tel1 = New System.Windows.Forms.Button
        Me.cmd_Tel2 = New System.Windows.Forms.Button
        Me.cmd_Fax = New System.Windows.Forms.Button
        Me.cmd_Mobile = New System.Windows.Forms.Button
        Me.cmd_Other = New System.Windows.Forms.Button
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
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.DarkGray
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(9, 25)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "&·"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "יציאה")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'txt_Tel1
        '
        Me.txt_Tel1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txt_Tel1.Enabled = False
        Me.txt_Tel1.Location = New System.Drawing.Point(96, 59)
        Me.txt_Tel1.MaxLength = 50
        Me.txt_Tel1.Name = "txt_Tel1"
        Me.txt_Tel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Tel1.Size = New System.Drawing.Size(207, 36)
        Me.txt_Tel1.TabIndex = 0
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.DarkGray
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(306, 25)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "&.ש"
        Me.CmdSave.UseVisualStyleBackColor = False
        Me.CmdSave.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 292)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 73)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        '
        'lbl_1
        '
        Me.lbl_1.AutoSize = True
        Me.lbl_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1.Location = New System.Drawing.Point(309, 63)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(45, 29)
        Me.lbl_1.TabIndex = 11
        Me.lbl_1.Text = "טל 1"
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_2
        '
        Me.lbl_2.AutoSize = True
        Me.lbl_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2.Location = New System.Drawing.Point(309, 110)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(54, 29)
        Me.lbl_2.TabIndex = 12
        Me.lbl_2.Text = "טל 2"
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_3
        '
        Me.lbl_3.AutoSize = True
        Me.lbl_3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_3.Location = New System.Drawing.Point(309, 157)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(50, 29)
        Me.lbl_3.TabIndex = 13
        Me.lbl_3.Text = "פקס "
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_4
        '
        Me.lbl_4.AutoSize = True
        Me.lbl_4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_4.Location = New System.Drawing.Point(309, 204)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(54, 29)
        Me.lbl_4.TabIndex = 13
        Me.lbl_4.Text = "סלולרי"
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Tel2
        '
        Me.txt_Tel2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txt_Tel2.Enabled = False
        Me.txt_Tel2.Location = New System.Drawing.Point(96, 106)
        Me.txt_Tel2.MaxLength = 50
        Me.txt_Tel2.Name = "txt_Tel2"
        Me.txt_Tel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Tel2.Size = New System.Drawing.Size(207, 36)
        Me.txt_Tel2.TabIndex = 14
        '
        'txt_Fax
        '
        Me.txt_Fax.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txt_Fax.Enabled = False
        Me.txt_Fax.Location = New System.Drawing.Point(96, 153)
        Me.txt_Fax.MaxLength = 50
        Me.txt_Fax.Name = "txt_Fax"
        Me.txt_Fax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Fax.Size = New System.Drawing.Size(207, 36)
        Me.txt_Fax.TabIndex = 15
        '
        'txt_Mobile
        '
        Me.txt_Mobile.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txt_Mobile.Enabled = False
        Me.txt_Mobile.Location = New System.Drawing.Point(96, 200)
        Me.txt_Mobile.MaxLength = 50
        Me.txt_Mobile.Name = "txt_Mobile"
        Me.txt_Mobile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Mobile.Size = New System.Drawing.Size(207, 36)
        Me.txt_Mobile.TabIndex = 16
        '
        'txt_Other
        '
        Me.txt_Other.Location = New System.Drawing.Point(96, 256)
        Me.txt_Other.MaxLength = 50
        Me.txt_Other.Name = "txt_Other"
        Me.txt_Other.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Other.Size = New System.Drawing.Size(207, 36)
        Me.txt_Other.TabIndex = 18
        '
        'lbl_5
        '
        Me.lbl_5.AutoSize = True
        Me.lbl_5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_5.Location = New System.Drawing.Point(309, 259)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(88, 29)
        Me.lbl_5.TabIndex = 17
        Me.lbl_5.Text = "אחר"
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txt_Name
        '
        Me.txt_Name.Enabled = False
        Me.txt_Name.Location = New System.Drawing.Point(12, 12)
        Me.txt_Name.MaxLength = 50
        Me.txt_Name.Name = "txt_Name"
        Me.txt_Name.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Name.Size = New System.Drawing.Size(420, 36)
        Me.txt_Name.TabIndex = 19
        '
        'cmd_Tel1
        '
        Me.cmd_Tel1.BackgroundImage = Global.Resources.ButtonImages.cti_phone()
        Me.cmd_Tel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Tel1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Tel1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Tel1.ImageKey = "&?"
        Me.cmd_Tel1.Location = New System.Drawing.Point(51, 59)
        Me.cmd_Tel1.Name = "cmd_Tel1"
        Me.cmd_Tel1.Size = New System.Drawing.Size(45, 36)
        Me.cmd_Tel1.TabIndex = 20
        Me.cmd_Tel1.UseVisualStyleBackColor = True
        '
        'cmd_Tel2
        '
        Me.cmd_Tel2.BackgroundImage = Global.Resources.ButtonImages.cti_phone()
        Me.cmd_Tel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Tel2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Tel2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Tel2.ImageKey = "&?"
        Me.cmd_Tel2.Location = New System.Drawing.Point(51, 106)
        Me.cmd_Tel2.Name = "cmd_Tel2"
        Me.cmd_Tel2.Size = New System.Drawing.Size(45, 36)
        Me.cmd_Tel2.TabIndex = 21
        Me.cmd_Tel2.UseVisualStyleBackColor = True
        '
        'cmd_Fax
        '
        Me.cmd_Fax.BackgroundImage = Global.Resources.ButtonImages.cti_phone()
        Me.cmd_Fax.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Fax.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Fax.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Fax.ImageKey = "&?"
        Me.cmd_Fax.Location = New System.Drawing.Point(51, 153)
        Me.cmd_Fax.Name = "cmd_Fax"
        Me.cmd_Fax.Size = New System.Drawing.Size(45, 36)
        Me.cmd_Fax.TabIndex = 22
        Me.cmd_Fax.UseVisualStyleBackColor = True
        '
        'cmd_Mobile
        '
        Me.cmd_Mobile.BackgroundImage = Global.Resources.ButtonImages.cti_phone()
        Me.cmd_Mobile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Mobile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Mobile.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Mobile.ImageKey = "&?"
        Me.cmd_Mobile.Location = New System.Drawing.Point(51, 200)
        Me.cmd_Mobile.Name = "cmd_Mobile"
        Me.cmd_Mobile.Size = New System.Drawing.Size(45, 36)
        Me.cmd_Mobile.TabIndex = 23
        Me.cmd_Mobile.UseVisualStyleBackColor = True
        '
        'cmd_Other
        '
        Me.cmd_Other.BackgroundImage = Global.Resources.ButtonImages.cti_phone()
        Me.cmd_Other.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmd_Other.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmd_Other.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmd_Other.ImageKey = "&?"
        Me.cmd_Other.Location = New System.Drawing.Point(51, 256)
        Me.cmd_Other.Name = "cmd_Other"
        Me.cmd_Other.Size = New System.Drawing.Size(45, 36)
        Me.cmd_Other.TabIndex = 24
        Me.cmd_Other.UseVisualStyleBackColor = True
        '
        'frm_Call
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(444, 377)
        Me.Controls.Add(Me.cmd_Other)
        Me.Controls.Add(Me.cmd_Mobile)
        Me.Controls.Add(Me.cmd_Fax)
        Me.Controls.Add(Me.cmd_Tel2)
        Me.Controls.Add(Me.cmd_Tel1)
        Me.Controls.Add(Me.txt_Name)
        Me.Controls.Add(Me.txt_Other)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_Mobile)
        Me.Controls.Add(Me.txt_Fax)
        Me.Controls.Add(Me.txt_Tel2)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txt_Tel1)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Call"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "התקשרות"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents txt_Tel1 As System.Windows.Forms.TextBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_Tel2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_Fax As System.Windows.Forms.TextBox
    Friend WithEvents txt_Mobile As System.Windows.Forms.TextBox
    Friend WithEvents txt_Other As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_Name As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Tel1 As System.Windows.Forms.Button
    Friend WithEvents cmd_Tel2 As System.Windows.Forms.Button
    Friend WithEvents cmd_Fax As System.Windows.Forms.Button
    Friend WithEvents cmd_Mobile As System.Windows.Forms.Button
    Friend WithEvents cmd_Other As System.Windows.Forms.Button
End Class
