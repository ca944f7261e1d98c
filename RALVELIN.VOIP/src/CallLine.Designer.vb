<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CallLine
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CallLine))
        Me.lblLine = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblNumber = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblSecond = New System.Windows.Forms.Label
        Me.cmdCallIn = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblNum_1 = New System.Windows.Forms.Label
        Me.cmdCallOut = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdAbort = New System.Windows.Forms.Button
        Me.lblNum_2 = New System.Windows.Forms.Label
        Me.lblNum_3 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button2 = New System.Windows.Forms.Button
        Me.lblTime = New System.Windows.Forms.Label
        Me.txt_Tel = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GR_Email = New System.Windows.Forms.GroupBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.txt_Logs = New System.Windows.Forms.TextBox
        Me.GR_Email.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLine
        '
        Me.lblLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblLine.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblLine.Location = New System.Drawing.Point(248, 48)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblLine.Size = New System.Drawing.Size(49, 20)
        Me.lblLine.TabIndex = 6
        Me.lblLine.Text = "987"
        Me.lblLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(292, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "خط:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(191, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(62, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "شماره تماس:"
        '
        'lblNumber
        '
        Me.lblNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNumber.Location = New System.Drawing.Point(91, 48)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNumber.Size = New System.Drawing.Size(104, 20)
        Me.lblNumber.TabIndex = 8
        Me.lblNumber.Text = "987"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(298, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(35, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "زمان:"
        '
        'lblSecond
        '
        Me.lblSecond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSecond.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSecond.Location = New System.Drawing.Point(248, 68)
        Me.lblSecond.Name = "lblSecond"
        Me.lblSecond.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSecond.Size = New System.Drawing.Size(53, 20)
        Me.lblSecond.TabIndex = 10
        Me.lblSecond.Text = "0:00"
        '
        'cmdCallIn
        '
        Me.cmdCallIn.BackgroundImage = CType(resources.GetObject("cmdCallIn.BackgroundImage"), System.Drawing.Image)
        Me.cmdCallIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCallIn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCallIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCallIn.ImageKey = "(none)"
        Me.cmdCallIn.Location = New System.Drawing.Point(3, 52)
        Me.cmdCallIn.Name = "cmdCallIn"
        Me.cmdCallIn.Size = New System.Drawing.Size(45, 55)
        Me.cmdCallIn.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmdCallIn, "تماس")
        Me.cmdCallIn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(307, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(26, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "نام:"
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblName.Location = New System.Drawing.Point(95, 89)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblName.Size = New System.Drawing.Size(214, 20)
        Me.lblName.TabIndex = 13
        Me.lblName.Text = "------------------------------------------"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(191, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(62, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "وقت تماس:"
        '
        'lblNum_1
        '
        Me.lblNum_1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNum_1.Location = New System.Drawing.Point(68, 48)
        Me.lblNum_1.Name = "lblNum_1"
        Me.lblNum_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNum_1.Size = New System.Drawing.Size(30, 20)
        Me.lblNum_1.TabIndex = 15
        Me.lblNum_1.Text = "0"
        Me.lblNum_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCallOut
        '
        Me.cmdCallOut.BackgroundImage = Global.Resources.ButtonImages.call_out
        Me.cmdCallOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCallOut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCallOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCallOut.Location = New System.Drawing.Point(50, 51)
        Me.cmdCallOut.Name = "cmdCallOut"
        Me.cmdCallOut.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdCallOut.Size = New System.Drawing.Size(17, 17)
        Me.cmdCallOut.TabIndex = 16
        Me.cmdCallOut.Tag = "Call_Out"
        Me.ToolTip1.SetToolTip(Me.cmdCallOut, "Call_Out")
        Me.cmdCallOut.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = Global.Resources.ButtonImages.ringing_out
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(50, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button1.Size = New System.Drawing.Size(17, 17)
        Me.Button1.TabIndex = 17
        Me.Button1.Tag = "Call_Out"
        Me.ToolTip1.SetToolTip(Me.Button1, "Call_Out")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdAbort
        '
        Me.cmdAbort.BackgroundImage = Global.Resources.ButtonImages.Telephone_Ringer_icon
        Me.cmdAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAbort.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAbort.Location = New System.Drawing.Point(50, 89)
        Me.cmdAbort.Name = "cmdAbort"
        Me.cmdAbort.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdAbort.Size = New System.Drawing.Size(17, 17)
        Me.cmdAbort.TabIndex = 18
        Me.cmdAbort.Tag = "Call_In"
        Me.ToolTip1.SetToolTip(Me.cmdAbort, "Call_In")
        Me.cmdAbort.UseVisualStyleBackColor = True
        '
        'lblNum_2
        '
        Me.lblNum_2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNum_2.Location = New System.Drawing.Point(68, 66)
        Me.lblNum_2.Name = "lblNum_2"
        Me.lblNum_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNum_2.Size = New System.Drawing.Size(30, 20)
        Me.lblNum_2.TabIndex = 19
        Me.lblNum_2.Text = "0"
        Me.lblNum_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNum_3
        '
        Me.lblNum_3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNum_3.Location = New System.Drawing.Point(68, 86)
        Me.lblNum_3.Name = "lblNum_3"
        Me.lblNum_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblNum_3.Size = New System.Drawing.Size(30, 20)
        Me.lblNum_3.TabIndex = 20
        Me.lblNum_3.Text = "0"
        Me.lblNum_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button2
        '
        Me.Button2.BackgroundImage = Global.Resources.ButtonImages._in
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.ImageKey = "(none)"
        Me.Button2.Location = New System.Drawing.Point(3, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(31, 27)
        Me.Button2.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.Button2, "ورود سریع شماره")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTime.Location = New System.Drawing.Point(91, 68)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTime.Size = New System.Drawing.Size(104, 20)
        Me.lblTime.TabIndex = 21
        Me.lblTime.Text = "987"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_Tel
        '
        Me.txt_Tel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Tel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Tel.Location = New System.Drawing.Point(37, 20)
        Me.txt_Tel.MaxLength = 15
        Me.txt_Tel.Name = "txt_Tel"
        Me.txt_Tel.Size = New System.Drawing.Size(107, 27)
        Me.txt_Tel.TabIndex = 23
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(144, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(44, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "شماره :"
        '
        'GR_Email
        '
        Me.GR_Email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_Email.Controls.Add(Me.lblName)
        Me.GR_Email.Controls.Add(Me.txt_Tel)
        Me.GR_Email.Controls.Add(Me.Button2)
        Me.GR_Email.Controls.Add(Me.Label6)
        Me.GR_Email.Controls.Add(Me.ToolStrip1)
        Me.GR_Email.Controls.Add(Me.lblNum_3)
        Me.GR_Email.Controls.Add(Me.lblNum_2)
        Me.GR_Email.Controls.Add(Me.lblNumber)
        Me.GR_Email.Controls.Add(Me.cmdAbort)
        Me.GR_Email.Controls.Add(Me.Button1)
        Me.GR_Email.Controls.Add(Me.cmdCallOut)
        Me.GR_Email.Controls.Add(Me.lblTime)
        Me.GR_Email.Controls.Add(Me.cmdCallIn)
        Me.GR_Email.Controls.Add(Me.lblNum_1)
        Me.GR_Email.Controls.Add(Me.Label2)
        Me.GR_Email.Controls.Add(Me.Label3)
        Me.GR_Email.Controls.Add(Me.Label4)
        Me.GR_Email.Controls.Add(Me.lblSecond)
        Me.GR_Email.Controls.Add(Me.Label1)
        Me.GR_Email.Controls.Add(Me.Label5)
        Me.GR_Email.Controls.Add(Me.lblLine)
        Me.GR_Email.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GR_Email.Location = New System.Drawing.Point(3, 1)
        Me.GR_Email.Name = "GR_Email"
        Me.GR_Email.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GR_Email.Size = New System.Drawing.Size(334, 114)
        Me.GR_Email.TabIndex = 26
        Me.GR_Email.TabStop = False
        Me.GR_Email.Text = "Call On Line 1"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStrip1.Location = New System.Drawing.Point(6, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(325, 23)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'txt_Logs
        '
        Me.txt_Logs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Logs.Location = New System.Drawing.Point(3, 121)
        Me.txt_Logs.Multiline = True
        Me.txt_Logs.Name = "txt_Logs"
        Me.txt_Logs.ReadOnly = True
        Me.txt_Logs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Logs.Size = New System.Drawing.Size(334, 83)
        Me.txt_Logs.TabIndex = 27
        '
        'CallLine
        '
        Me.Controls.Add(Me.txt_Logs)
        Me.Controls.Add(Me.GR_Email)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "CallLine"
        Me.Size = New System.Drawing.Size(340, 207)
        Me.GR_Email.ResumeLayout(False)
        Me.GR_Email.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCallIn As System.Windows.Forms.Button
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblSecond As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNum_1 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents cmdCallOut As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdAbort As System.Windows.Forms.Button
    Friend WithEvents lblNum_2 As System.Windows.Forms.Label
    Friend WithEvents lblNum_3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txt_Tel As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GR_Email As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip

    Friend WithEvents txt_Logs As System.Windows.Forms.TextBox
End Class
