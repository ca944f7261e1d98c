<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Chat
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Z_Chat))
        Me.GR_Email = New System.Windows.Forms.GroupBox()
        Me.pic_New = New System.Windows.Forms.PictureBox()
        Me.CmdHide = New System.Windows.Forms.PictureBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.txt_Resiver = New System.Windows.Forms.TextBox()
        Me.txt_Revice = New System.Windows.Forms.TextBox()
        Me.txt_send = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TS_Setting = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Login = New System.Windows.Forms.ToolStripButton()
        Me.TS_LogOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Clear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.Time_Recive = New System.Windows.Forms.Timer(Me.components)
        Me.ListUser = New System.Windows.Forms.ToolStripComboBox()
        Me.GR_Email.SuspendLayout()
        CType(Me.pic_New, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmdHide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GR_Email
        '
        Me.GR_Email.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_Email.Controls.Add(Me.pic_New)
        Me.GR_Email.Controls.Add(Me.CmdHide)
        Me.GR_Email.Controls.Add(Me.btnSend)
        Me.GR_Email.Controls.Add(Me.txt_Resiver)
        Me.GR_Email.Controls.Add(Me.txt_Revice)
        Me.GR_Email.Controls.Add(Me.txt_send)
        Me.GR_Email.Controls.Add(Me.ToolStrip1)
        Me.GR_Email.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GR_Email.Location = New System.Drawing.Point(4, 3)
        Me.GR_Email.Name = "GR_Email"
        Me.GR_Email.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GR_Email.Size = New System.Drawing.Size(325, 318)
        Me.GR_Email.TabIndex = 11
        Me.GR_Email.TabStop = False
        Me.GR_Email.Text = "گفتگوها"
        '
        'pic_New
        '
        Me.pic_New.BackgroundImage = CType(resources.GetObject("pic_New.BackgroundImage"), System.Drawing.Image)
        Me.pic_New.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_New.Location = New System.Drawing.Point(9, 17)
        Me.pic_New.Name = "pic_New"
        Me.pic_New.Size = New System.Drawing.Size(33, 30)
        Me.pic_New.TabIndex = 25
        Me.pic_New.TabStop = False
        Me.pic_New.Visible = False
        '
        'CmdHide
        '
        Me.CmdHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdHide.BackgroundImage = CType(Global.RALVELIN.Chat.Resources.ChatResources.GetThirdBitmap(), System.Drawing.Image)
        Me.CmdHide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CmdHide.Location = New System.Drawing.Point(294, 100)
        Me.CmdHide.Name = "CmdHide"
        Me.CmdHide.Size = New System.Drawing.Size(23, 23)
        Me.CmdHide.TabIndex = 24
        Me.CmdHide.TabStop = False
        '
        'btnSend
        '
        Me.btnSend.Enabled = False
        Me.btnSend.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.btnSend.Location = New System.Drawing.Point(6, 100)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(72, 23)
        Me.btnSend.TabIndex = 23
        Me.btnSend.Text = "ارسال"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txt_Resiver
        '
        Me.txt_Resiver.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Resiver.Enabled = False
        Me.txt_Resiver.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Resiver.Location = New System.Drawing.Point(84, 100)
        Me.txt_Resiver.Name = "txt_Resiver"
        Me.txt_Resiver.Size = New System.Drawing.Size(210, 23)
        Me.txt_Resiver.TabIndex = 22
        '
        'txt_Revice
        '
        Me.txt_Revice.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Revice.Enabled = False
        Me.txt_Revice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Revice.Location = New System.Drawing.Point(6, 131)
        Me.txt_Revice.Multiline = True
        Me.txt_Revice.Name = "txt_Revice"
        Me.txt_Revice.ReadOnly = True
        Me.txt_Revice.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_Revice.Size = New System.Drawing.Size(313, 181)
        Me.txt_Revice.TabIndex = 19
        '
        'txt_send
        '
        Me.txt_send.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_send.Enabled = False
        Me.txt_send.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_send.Location = New System.Drawing.Point(6, 51)
        Me.txt_send.MaxLength = 2000
        Me.txt_send.Multiline = True
        Me.txt_send.Name = "txt_send"
        Me.txt_send.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_send.Size = New System.Drawing.Size(313, 43)
        Me.txt_send.TabIndex = 18
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Setting, Me.ToolStripSeparator2, Me.TS_Login, Me.TS_LogOut, Me.ToolStripSeparator1, Me.TS_Clear, Me.ToolStripSeparator3, Me.ListUser, Me.TS_Refresh})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(6, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(313, 23)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TS_Setting
        '
        Me.TS_Setting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Setting.Image = CType(resources.GetObject("TS_Setting.Image"), System.Drawing.Image)
        Me.TS_Setting.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Setting.Name = "TS_Setting"
        Me.TS_Setting.Size = New System.Drawing.Size(23, 20)
        Me.TS_Setting.Text = "Setting"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'TS_Login
        '
        Me.TS_Login.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Login.Image = CType(resources.GetObject("TS_Login.Image"), System.Drawing.Image)
        Me.TS_Login.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Login.Name = "TS_Login"
        Me.TS_Login.Size = New System.Drawing.Size(23, 20)
        Me.TS_Login.Text = "ورود"
        '
        'TS_LogOut
        '
        Me.TS_LogOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_LogOut.Enabled = False
        Me.TS_LogOut.Image = CType(resources.GetObject("TS_LogOut.Image"), System.Drawing.Image)
        Me.TS_LogOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_LogOut.Name = "TS_LogOut"
        Me.TS_LogOut.Size = New System.Drawing.Size(23, 20)
        Me.TS_LogOut.Text = "خروج"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'TS_Clear
        '
        Me.TS_Clear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Clear.Image = CType(resources.GetObject("TS_Clear.Image"), System.Drawing.Image)
        Me.TS_Clear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Clear.Name = "TS_Clear"
        Me.TS_Clear.Size = New System.Drawing.Size(23, 20)
        Me.TS_Clear.Text = "پاک کردن"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'TS_Refresh
        '
        Me.TS_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_Refresh.Enabled = False
        Me.TS_Refresh.Image = CType(resources.GetObject("TS_Refresh.Image"), System.Drawing.Image)
        Me.TS_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Refresh.Name = "TS_Refresh"
        Me.TS_Refresh.Size = New System.Drawing.Size(23, 20)
        Me.TS_Refresh.Text = "بروز رسانی"
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Time_Recive
        '
        Me.Time_Recive.Enabled = True
        Me.Time_Recive.Interval = 600000
        '
        'ListUser
        '
        Me.ListUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListUser.Enabled = False
        Me.ListUser.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.ListUser.Name = "ListUser"
        Me.ListUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListUser.Size = New System.Drawing.Size(75, 23)
        '
        'Z_Chat
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.GR_Email)
        Me.Name = "Z_Chat"
        Me.Size = New System.Drawing.Size(333, 324)
        Me.GR_Email.ResumeLayout(False)
        Me.GR_Email.PerformLayout()
        CType(Me.pic_New, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmdHide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GR_Email As System.Windows.Forms.GroupBox
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Time_Recive As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TS_Setting As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Login As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_LogOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents txt_send As System.Windows.Forms.TextBox
    Private WithEvents txt_Revice As System.Windows.Forms.TextBox
    Private WithEvents txt_Resiver As System.Windows.Forms.TextBox
    Private WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents TS_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents CmdHide As System.Windows.Forms.PictureBox
    Friend WithEvents pic_New As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TS_Refresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListUser As System.Windows.Forms.ToolStripComboBox

End Class
