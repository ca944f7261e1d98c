<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_FTP_Back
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_FTP_Back))
        Me.CmdExit = New System.Windows.Forms.Button
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSend = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblNointernet = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Z_SH1 = New RALVELIN.Tools.Z_SH
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Textbox1 = New RALVELIN.Tools.Textbox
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
        Me.CmdExit.Text = "&CLOSE"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "خروج از فرم")
        Me.CmdExit.UseVisualStyleBackColor = True
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'cmdSend
        '
        Me.cmdSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSend.Location = New System.Drawing.Point(18, 28)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(100, 35)
        Me.cmdSend.TabIndex = 1
        Me.cmdSend.Text = "&SEND"
        Me.cmdSend.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblNointernet)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(751, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'lblNointernet
        '
        Me.lblNointernet.AutoSize = True
        Me.lblNointernet.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNointernet.ForeColor = System.Drawing.Color.Green
        Me.lblNointernet.Location = New System.Drawing.Point(519, 27)
        Me.lblNointernet.Name = "lblNointernet"
        Me.lblNointernet.Size = New System.Drawing.Size(226, 29)
        Me.lblNointernet.TabIndex = 46
        Me.lblNointernet.Text = "اتصال به اينترنت برقرار مي باشد"
        '
        'Z_SH1
        '
        Me.Z_SH1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Caption = "محل ذخيره سازي"
        Me.Z_SH1.Enabled = False
        Me.Z_SH1.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.ID = "32"
        Me.Z_SH1.IS_NextFocus = True
        Me.Z_SH1.Location = New System.Drawing.Point(122, 28)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Name_Code = "Code"
        Me.Z_SH1.Name_Name = "N_Code"
        Me.Z_SH1.Name_Table = "MVC_FTP_Server"
        Me.Z_SH1.NoeCode = RALVELIN.Tools.Z_SH.Noe_Code.IS_Number
        Me.Z_SH1.Size = New System.Drawing.Size(630, 36)
        Me.Z_SH1.SQL = Nothing
        Me.Z_SH1.SQL_Shobe = Nothing
        Me.Z_SH1.TabIndex = 0
        Me.Z_SH1.Value = CType(0, Long)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(18, 85)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(497, 36)
        Me.ProgressBar1.TabIndex = 3
        '
        'Textbox1
        '
        Me.Textbox1.Enabled = False
        Me.Textbox1.IS_NextFocus = True
        Me.Textbox1.IS_No_Clear = False
        Me.Textbox1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Text
        Me.Textbox1.IS_Validate = False
        Me.Textbox1.Location = New System.Drawing.Point(516, 85)
        Me.Textbox1.Name = "Textbox1"
        Me.Textbox1.Size = New System.Drawing.Size(247, 36)
        Me.Textbox1.TabIndex = 2
        Me.Textbox1.Value = ""
        '
        'frm_FTP_Back
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(775, 219)
        Me.Controls.Add(Me.Textbox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.Z_SH1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("B Nazanin", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_FTP_Back"
        Me.Text = "آپلود بانک داده نرم افزار روی اینترنت"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblNointernet As System.Windows.Forms.Label
    Friend WithEvents Z_SH1 As RALVELIN.Tools.Z_SH
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Textbox1 As RALVELIN.Tools.Textbox
End Class
