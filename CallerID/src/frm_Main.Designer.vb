<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
    Inherits RALVELIN.Tools.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmdHide = New System.Windows.Forms.Button()
        Me.cmdCallOut = New System.Windows.Forms.Button()
        Me.cmdCallIn = New System.Windows.Forms.Button()
        Me.cmdAbort = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdMain = New System.Windows.Forms.Button()
        Me.cmdUser = New System.Windows.Forms.Button()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.lblCallOut = New System.Windows.Forms.Label()
        Me.lblCallIN = New System.Windows.Forms.Label()
        Me.lblAbort = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = My.Resources.Resources.Shutdown_box_red_256
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExit.Location = New System.Drawing.Point(3, 0)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(62, 60)
        Me.cmdExit.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdExit, "خروج")
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdShow
        '
        Me.cmdShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdShow.BackgroundImage = My.Resources.Resources.Scroll_up_128
        Me.cmdShow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdShow.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShow.Location = New System.Drawing.Point(341, 0)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(40, 30)
        Me.cmdShow.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmdShow, "مشاهده")
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'cmdHide
        '
        Me.cmdHide.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHide.BackgroundImage = My.Resources.Resources.Scroll_down_128
        Me.cmdHide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.cmdHide.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdHide.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdHide.Location = New System.Drawing.Point(341, 30)
        Me.cmdHide.Name = "cmdHide"
        Me.cmdHide.Size = New System.Drawing.Size(40, 30)
        Me.cmdHide.TabIndex = 2
        Me.cmdHide.UseVisualStyleBackColor = True
        '
        'cmdCallOut
        '
        Me.cmdCallOut.BackgroundImage = My.Resources.Resources.connect
        Me.cmdCallOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCallOut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCallOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCallOut.Location = New System.Drawing.Point(71, 0)
        Me.cmdCallOut.Name = "cmdCallOut"
        Me.cmdCallOut.Size = New System.Drawing.Size(40, 40)
        Me.cmdCallOut.TabIndex = 3
        Me.cmdCallOut.Tag = "تماسهای خروجی"
        Me.ToolTip1.SetToolTip(Me.cmdCallOut, "تماسهای خروجی")
        Me.cmdCallOut.UseVisualStyleBackColor = True
        '
        'cmdCallIn
        '
        Me.cmdCallIn.BackgroundImage = My.Resources.Resources.phone
        Me.cmdCallIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCallIn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCallIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCallIn.Location = New System.Drawing.Point(112, 0)
        Me.cmdCallIn.Name = "cmdCallIn"
        Me.cmdCallIn.Size = New System.Drawing.Size(40, 40)
        Me.cmdCallIn.TabIndex = 4
        Me.cmdCallIn.Tag = "تماسهای ورودی"
        Me.ToolTip1.SetToolTip(Me.cmdCallIn, "تماسهای ورودی")
        Me.cmdCallIn.UseVisualStyleBackColor = True
        '
        'cmdAbort
        '
        Me.cmdAbort.BackgroundImage = My.Resources.Resources._error
        Me.cmdAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAbort.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAbort.Location = New System.Drawing.Point(153, 0)
        Me.cmdAbort.Name = "cmdAbort"
        Me.cmdAbort.Size = New System.Drawing.Size(40, 40)
        Me.cmdAbort.TabIndex = 5
        Me.cmdAbort.Tag = "تماسهای بی پاسخ"
        Me.ToolTip1.SetToolTip(Me.cmdAbort, "تماسهای بی پاسخ")
        Me.cmdAbort.UseVisualStyleBackColor = True
        '
        'cmdMain
        '
        Me.cmdMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdMain.BackgroundImage = My.Resources.Resources.home
        Me.cmdMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMain.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdMain.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMain.Location = New System.Drawing.Point(277, 0)
        Me.cmdMain.Name = "cmdMain"
        Me.cmdMain.Size = New System.Drawing.Size(62, 60)
        Me.cmdMain.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.cmdMain, "تنظیمات")
        Me.cmdMain.UseVisualStyleBackColor = True
        '
        'cmdUser
        '
        Me.cmdUser.BackgroundImage = My.Resources.Resources.users_alt
        Me.cmdUser.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdUser.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdUser.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdUser.Location = New System.Drawing.Point(194, 0)
        Me.cmdUser.Name = "cmdUser"
        Me.cmdUser.Size = New System.Drawing.Size(40, 40)
        Me.cmdUser.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cmdUser, "کاربران فعال")
        Me.cmdUser.UseVisualStyleBackColor = True
        '
        'cmdFind
        '
        Me.cmdFind.BackgroundImage = My.Resources.Resources.search
        Me.cmdFind.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdFind.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFind.Location = New System.Drawing.Point(235, 0)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(40, 40)
        Me.cmdFind.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cmdFind, "جستجو")
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'lblCallOut
        '
        Me.lblCallOut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCallOut.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCallOut.Location = New System.Drawing.Point(71, 40)
        Me.lblCallOut.Name = "lblCallOut"
        Me.lblCallOut.Size = New System.Drawing.Size(40, 20)
        Me.lblCallOut.TabIndex = 7
        Me.lblCallOut.Text = "250"
        Me.lblCallOut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCallIN
        '
        Me.lblCallIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCallIN.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCallIN.Location = New System.Drawing.Point(112, 40)
        Me.lblCallIN.Name = "lblCallIN"
        Me.lblCallIN.Size = New System.Drawing.Size(40, 20)
        Me.lblCallIN.TabIndex = 8
        Me.lblCallIN.Text = "250"
        Me.lblCallIN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAbort
        '
        Me.lblAbort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAbort.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblAbort.Location = New System.Drawing.Point(153, 40)
        Me.lblAbort.Name = "lblAbort"
        Me.lblAbort.Size = New System.Drawing.Size(40, 20)
        Me.lblAbort.TabIndex = 9
        Me.lblAbort.Text = "250"
        Me.lblAbort.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUser
        '
        Me.lblUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUser.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblUser.Location = New System.Drawing.Point(194, 40)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(40, 20)
        Me.lblUser.TabIndex = 11
        Me.lblUser.Text = "250"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'frm_Main
        '
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(381, 60)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.cmdUser)
        Me.Controls.Add(Me.lblAbort)
        Me.Controls.Add(Me.lblCallIN)
        Me.Controls.Add(Me.lblCallOut)
        Me.Controls.Add(Me.cmdMain)
        Me.Controls.Add(Me.cmdAbort)
        Me.Controls.Add(Me.cmdCallIn)
        Me.Controls.Add(Me.cmdCallOut)
        Me.Controls.Add(Me.cmdHide)
        Me.Controls.Add(Me.cmdShow)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_Main"
        Me.Opacity = 0.8R
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "نرم افزار مدیریت تماسها"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdHide As System.Windows.Forms.Button
    Friend WithEvents cmdCallOut As System.Windows.Forms.Button
    Friend WithEvents cmdCallIn As System.Windows.Forms.Button
    Friend WithEvents cmdAbort As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdMain As System.Windows.Forms.Button
    Friend WithEvents lblCallOut As System.Windows.Forms.Label
    Friend WithEvents lblCallIN As System.Windows.Forms.Label
    Friend WithEvents lblAbort As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents cmdUser As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
