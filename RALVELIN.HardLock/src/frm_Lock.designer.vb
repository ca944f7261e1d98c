<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Lock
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
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RB_Client = New System.Windows.Forms.RadioButton()
        Me.RB_Tak = New System.Windows.Forms.RadioButton()
        Me.GRP_Lock = New System.Windows.Forms.GroupBox()
        Me.CB_Lock = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CB_Noe = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GRP_SN = New System.Windows.Forms.GroupBox()
        Me.txtSN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCPU = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GRP_Demo = New System.Windows.Forms.GroupBox()
        Me.txtDemoCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDemo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GRP_Lock.SuspendLayout()
        Me.GRP_SN.SuspendLayout()
        Me.GRP_Demo.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(6, 95)
        Me.txtServer.MaxLength = 50
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(206, 36)
        Me.txtServer.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(218, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 29)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "آدرس شبکه"
        '
        'RB_Client
        '
        Me.RB_Client.Location = New System.Drawing.Point(351, 97)
        Me.RB_Client.Name = "RB_Client"
        Me.RB_Client.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB_Client.Size = New System.Drawing.Size(92, 33)
        Me.RB_Client.TabIndex = 2
        Me.RB_Client.Text = "Client"
        Me.RB_Client.UseVisualStyleBackColor = True
        '
        'RB_Tak
        '
        Me.RB_Tak.Checked = True
        Me.RB_Tak.Location = New System.Drawing.Point(319, 35)
        Me.RB_Tak.Name = "RB_Tak"
        Me.RB_Tak.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB_Tak.Size = New System.Drawing.Size(124, 33)
        Me.RB_Tak.TabIndex = 0
        Me.RB_Tak.TabStop = True
        Me.RB_Tak.Text = "آدرس سخت افزار"
        Me.RB_Tak.UseVisualStyleBackColor = True
        '
        'GRP_Lock
        '
        Me.GRP_Lock.Controls.Add(Me.CB_Lock)
        Me.GRP_Lock.Controls.Add(Me.Label2)
        Me.GRP_Lock.Controls.Add(Me.txtPort)
        Me.GRP_Lock.Controls.Add(Me.RB_Tak)
        Me.GRP_Lock.Controls.Add(Me.Label1)
        Me.GRP_Lock.Controls.Add(Me.RB_Client)
        Me.GRP_Lock.Controls.Add(Me.txtServer)
        Me.GRP_Lock.Location = New System.Drawing.Point(11, 86)
        Me.GRP_Lock.Name = "GRP_Lock"
        Me.GRP_Lock.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRP_Lock.Size = New System.Drawing.Size(460, 205)
        Me.GRP_Lock.TabIndex = 1
        Me.GRP_Lock.TabStop = False
        Me.GRP_Lock.Text = "اطلاعات سخت افزار"
        Me.GRP_Lock.Visible = False
        '
        'CB_Lock
        '
        Me.CB_Lock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Lock.FormattingEnabled = True
        Me.CB_Lock.Location = New System.Drawing.Point(6, 31)
        Me.CB_Lock.Name = "CB_Lock"
        Me.CB_Lock.Size = New System.Drawing.Size(206, 37)
        Me.CB_Lock.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(218, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 29)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "شماره پورت"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(6, 147)
        Me.txtPort.MaxLength = 6
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(206, 36)
        Me.txtPort.TabIndex = 4
        Me.txtPort.Text = "1002"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Location = New System.Drawing.Point(355, 311)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(118, 44)
        Me.cmdSave.TabIndex = 2
        Me.cmdSave.Text = "ذخیره"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.No
        Me.cmdExit.Location = New System.Drawing.Point(11, 311)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(118, 44)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "انصراف"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'CB_Noe
        '
        Me.CB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Noe.FormattingEnabled = True
        Me.CB_Noe.Items.AddRange(New Object() {"کلید سخت افزاری USB قفل در سرور", "کلید سخت افزاری USB قفل در کلاینت", "قفل جدید شماره سریال سی پی یو", "کلید نسخه دمو", "کلید سخت افزاری فایل سیستمی", "کلید سخت افزاری قفل در شعبه"})
        Me.CB_Noe.Location = New System.Drawing.Point(194, 27)
        Me.CB_Noe.Name = "CB_Noe"
        Me.CB_Noe.Size = New System.Drawing.Size(206, 37)
        Me.CB_Noe.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(406, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(65, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "نوع قفل"
        '
        'GRP_SN
        '
        Me.GRP_SN.Controls.Add(Me.txtSN)
        Me.GRP_SN.Controls.Add(Me.Label4)
        Me.GRP_SN.Controls.Add(Me.txtCPU)
        Me.GRP_SN.Controls.Add(Me.Label5)
        Me.GRP_SN.Location = New System.Drawing.Point(11, 86)
        Me.GRP_SN.Name = "GRP_SN"
        Me.GRP_SN.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRP_SN.Size = New System.Drawing.Size(460, 205)
        Me.GRP_SN.TabIndex = 6
        Me.GRP_SN.TabStop = False
        Me.GRP_SN.Text = "اطلاعات سری"
        Me.GRP_SN.Visible = False
        '
        'txtSN
        '
        Me.txtSN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSN.Location = New System.Drawing.Point(16, 84)
        Me.txtSN.MaxLength = 0
        Me.txtSN.Multiline = True
        Me.txtSN.Name = "txtSN"
        Me.txtSN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSN.Size = New System.Drawing.Size(317, 75)
        Me.txtSN.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(340, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 29)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "سریال ماشین"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCPU
        '
        Me.txtCPU.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPU.Location = New System.Drawing.Point(16, 39)
        Me.txtCPU.MaxLength = 0
        Me.txtCPU.Name = "txtCPU"
        Me.txtCPU.ReadOnly = True
        Me.txtCPU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCPU.Size = New System.Drawing.Size(317, 22)
        Me.txtCPU.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(340, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 29)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "سریال سی پی یو"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GRP_Demo
        '
        Me.GRP_Demo.Controls.Add(Me.txtDemoCode)
        Me.GRP_Demo.Controls.Add(Me.Label7)
        Me.GRP_Demo.Controls.Add(Me.txtDemo)
        Me.GRP_Demo.Controls.Add(Me.Label6)
        Me.GRP_Demo.Location = New System.Drawing.Point(11, 86)
        Me.GRP_Demo.Name = "GRP_Demo"
        Me.GRP_Demo.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GRP_Demo.Size = New System.Drawing.Size(460, 205)
        Me.GRP_Demo.TabIndex = 17
        Me.GRP_Demo.TabStop = False
        Me.GRP_Demo.Text = "اطلاعات کلید دمو"
        Me.GRP_Demo.Visible = False
        '
        'txtDemoCode
        '
        Me.txtDemoCode.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDemoCode.Location = New System.Drawing.Point(16, 83)
        Me.txtDemoCode.MaxLength = 0
        Me.txtDemoCode.Name = "txtDemoCode"
        Me.txtDemoCode.ReadOnly = True
        Me.txtDemoCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDemoCode.Size = New System.Drawing.Size(317, 22)
        Me.txtDemoCode.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(340, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 29)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "کد دمو امن"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDemo
        '
        Me.txtDemo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDemo.Location = New System.Drawing.Point(16, 114)
        Me.txtDemo.MaxLength = 0
        Me.txtDemo.Name = "txtDemo"
        Me.txtDemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDemo.Size = New System.Drawing.Size(317, 22)
        Me.txtDemo.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(339, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 29)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "کد دمو ناامن"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm_Lock
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(485, 367)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CB_Noe)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.GRP_Demo)
        Me.Controls.Add(Me.GRP_Lock)
        Me.Controls.Add(Me.GRP_SN)
        Me.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 7, 4, 7)
        Me.Name = "frm_Lock"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " فرم قفل کردن برنامه"
        Me.GRP_Lock.ResumeLayout(False)
        Me.GRP_Lock.PerformLayout()
        Me.GRP_SN.ResumeLayout(False)
        Me.GRP_SN.PerformLayout()
        Me.GRP_Demo.ResumeLayout(False)
        Me.GRP_Demo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RB_Client As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Tak As System.Windows.Forms.RadioButton
    Friend WithEvents GRP_Lock As System.Windows.Forms.GroupBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents CB_Lock As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Noe As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GRP_SN As System.Windows.Forms.GroupBox
    Friend WithEvents txtSN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCPU As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GRP_Demo As System.Windows.Forms.GroupBox
    Friend WithEvents txtDemo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDemoCode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
