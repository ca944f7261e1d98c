<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Contact
  Inherits System.Windows.Forms.Form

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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Contact))
    Me.CmdExit = New System.Windows.Forms.Button()
    Me.CmdSave = New System.Windows.Forms.Button()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.TXTName = New System.Windows.Forms.TextBox()
    Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.TXT_Desc = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.TXT_sender = New System.Windows.Forms.TextBox()
    Me.CHB_Error = New System.Windows.Forms.CheckBox()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.lblNointernet = New System.Windows.Forms.Label()
    Me.Z_Atach1 = New RALVELIN.Tools.Z_Atach()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'CmdExit
    '
    Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmdExit.Location = New System.Drawing.Point(6, 25)
    Me.CmdExit.Name = "CmdExit"
    Me.CmdExit.Size = New System.Drawing.Size(100, 35)
    Me.CmdExit.TabIndex = 39
    Me.CmdExit.Text = "انصراف"
    Me.ToltHelp.SetToolTip(Me.CmdExit, "انصراف از عملیات جاری")
    Me.CmdExit.UseVisualStyleBackColor = True
    '
    'CmdSave
    '
    Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmdSave.Location = New System.Drawing.Point(640, 24)
    Me.CmdSave.Name = "CmdSave"
    Me.CmdSave.Size = New System.Drawing.Size(100, 35)
    Me.CmdSave.TabIndex = 38
    Me.CmdSave.Text = "ارسال"
    Me.CmdSave.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Location = New System.Drawing.Point(699, 88)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(50, 29)
    Me.Label2.TabIndex = 36
    Me.Label2.Text = "موضوع"
    '
    'TXTName
    '
    Me.TXTName.Location = New System.Drawing.Point(349, 84)
    Me.TXTName.MaxLength = 70
    Me.TXTName.Name = "TXTName"
    Me.TXTName.Size = New System.Drawing.Size(344, 36)
    Me.TXTName.TabIndex = 0
    '
    'ToltHelp
    '
    Me.ToltHelp.AutoPopDelay = 5000
    Me.ToltHelp.InitialDelay = 1000
    Me.ToltHelp.ReshowDelay = 100
    Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.lblNointernet)
    Me.GroupBox1.Controls.Add(Me.CmdSave)
    Me.GroupBox1.Controls.Add(Me.CmdExit)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 402)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(751, 68)
    Me.GroupBox1.TabIndex = 3
    Me.GroupBox1.TabStop = False
    '
    'Label3
    '
    Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Location = New System.Drawing.Point(699, 142)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(41, 29)
    Me.Label3.TabIndex = 41
    Me.Label3.Text = "متن"
    '
    'TXT_Desc
    '
    Me.TXT_Desc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TXT_Desc.Location = New System.Drawing.Point(12, 139)
    Me.TXT_Desc.MaxLength = 500
    Me.TXT_Desc.Multiline = True
    Me.TXT_Desc.Name = "TXT_Desc"
    Me.TXT_Desc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
    Me.TXT_Desc.Size = New System.Drawing.Size(681, 208)
    Me.TXT_Desc.TabIndex = 1
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("PNU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Label4.Location = New System.Drawing.Point(699, 34)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(73, 29)
    Me.Label4.TabIndex = 45
    Me.Label4.Text = "فرستنده"
    '
    'TXT_sender
    '
    Me.TXT_sender.Enabled = False
    Me.TXT_sender.Location = New System.Drawing.Point(12, 31)
    Me.TXT_sender.MaxLength = 50
    Me.TXT_sender.Name = "TXT_sender"
    Me.TXT_sender.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.TXT_sender.Size = New System.Drawing.Size(681, 36)
    Me.TXT_sender.TabIndex = 44
    '
    'CHB_Error
    '
    Me.CHB_Error.AutoSize = True
    Me.CHB_Error.Location = New System.Drawing.Point(12, 84)
    Me.CHB_Error.Name = "CHB_Error"
    Me.CHB_Error.Size = New System.Drawing.Size(241, 33)
    Me.CHB_Error.TabIndex = 46
    Me.CHB_Error.Text = "گرارش فایل آخرین خطا ضمیمه شود."
    Me.CHB_Error.UseVisualStyleBackColor = True
    '
    'Timer1
    '
    Me.Timer1.Enabled = True
    '
    'lblNointernet
    '
    Me.lblNointernet.AutoSize = True
    Me.lblNointernet.Font = New System.Drawing.Font("PNU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.lblNointernet.ForeColor = System.Drawing.Color.Green
    Me.lblNointernet.Location = New System.Drawing.Point(408, 27)
    Me.lblNointernet.Name = "lblNointernet"
    Me.lblNointernet.Size = New System.Drawing.Size(226, 29)
    Me.lblNointernet.TabIndex = 46
    Me.lblNointernet.Text = "اتصال به اینترنت برقرار است."
    '
    'Z_Atach1
    '
    Me.Z_Atach1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Z_Atach1.Caption = "پیوست"
    Me.Z_Atach1.Font = New System.Drawing.Font("PNU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Z_Atach1.Location = New System.Drawing.Point(12, 361)
    Me.Z_Atach1.Name = "Z_Atach1"
    Me.Z_Atach1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Z_Atach1.Size = New System.Drawing.Size(755, 35)
    Me.Z_Atach1.TabIndex = 4
    '
    'frn_Contact
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.CancelButton = Me.CmdExit
    Me.ClientSize = New System.Drawing.Size(775, 481)
    Me.Controls.Add(Me.CHB_Error)
    Me.Controls.Add(Me.Z_Atach1)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.TXT_sender)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.TXT_Desc)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.TXTName)
    Me.Font = New System.Drawing.Font("PNU", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frn_Contact"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents CmdExit As System.Windows.Forms.Button
  Friend WithEvents CmdSave As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents TXTName As System.Windows.Forms.TextBox
  Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TXT_Desc As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents TXT_sender As System.Windows.Forms.TextBox
  Friend WithEvents Z_Atach1 As RALVELIN.Tools.Z_Atach
  Friend WithEvents CHB_Error As System.Windows.Forms.CheckBox
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents lblNointernet As System.Windows.Forms.Label
End Class
