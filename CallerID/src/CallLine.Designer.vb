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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CallLine))
        Me.lblLine = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblSecond = New System.Windows.Forms.Label()
        Me.cmdCallIn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblNum_1 = New System.Windows.Forms.Label()
        Me.cmdCallOut = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdAbort = New System.Windows.Forms.Button()
        Me.lblNum_2 = New System.Windows.Forms.Label()
        Me.lblNum_3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTime = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblLine
        '
        Me.lblLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblLine.Location = New System.Drawing.Point(255, 3)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(68, 20)
        Me.lblLine.TabIndex = 6
        Me.lblLine.Text = "5550100"
        Me.lblLine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(314, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "خط:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(198, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "شماره تماس:"
        '
        'lblNumber
        '
        Me.lblNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumber.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNumber.Location = New System.Drawing.Point(98, 3)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(104, 20)
        Me.lblNumber.TabIndex = 8
        Me.lblNumber.Text = "5550100"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(305, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "زمان:"
        '
        'lblSecond
        '
        Me.lblSecond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSecond.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblSecond.Location = New System.Drawing.Point(255, 23)
        Me.lblSecond.Name = "lblSecond"
        Me.lblSecond.Size = New System.Drawing.Size(59, 20)
        Me.lblSecond.TabIndex = 10
        Me.lblSecond.Text = "25 ثانیه"
        '
        'cmdCallIn
        '
        Me.cmdCallIn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCallIn.BackgroundImage = CType(resources.GetObject("cmdCallIn.BackgroundImage"), System.Drawing.Image)
        Me.cmdCallIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCallIn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCallIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCallIn.ImageKey = "(none)"
        Me.cmdCallIn.Location = New System.Drawing.Point(1, 10)
        Me.cmdCallIn.Name = "cmdCallIn"
        Me.cmdCallIn.Size = New System.Drawing.Size(45, 45)
        Me.cmdCallIn.TabIndex = 5
        Me.cmdCallIn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(305, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "نام:"
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblName.Location = New System.Drawing.Point(102, 44)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(212, 20)
        Me.lblName.TabIndex = 13
        Me.lblName.Text = "شرکت نمونه"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(198, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "مدت مکالمه:"
        '
        'lblNum_1
        '
        Me.lblNum_1.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNum_1.Location = New System.Drawing.Point(66, 2)
        Me.lblNum_1.Name = "lblNum_1"
        Me.lblNum_1.Size = New System.Drawing.Size(30, 20)
        Me.lblNum_1.TabIndex = 15
        Me.lblNum_1.Text = "957"
        Me.lblNum_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCallOut
        '
        Me.cmdCallOut.BackgroundImage = Global.CallerID.My.Resources.Resources.connect
        Me.cmdCallOut.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCallOut.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCallOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCallOut.Location = New System.Drawing.Point(48, 5)
        Me.cmdCallOut.Name = "cmdCallOut"
        Me.cmdCallOut.Size = New System.Drawing.Size(17, 17)
        Me.cmdCallOut.TabIndex = 16
        Me.cmdCallOut.Tag = "تماسهای خروجی"
        Me.ToolTip1.SetToolTip(Me.cmdCallOut, "تماسهای خروجی")
        Me.cmdCallOut.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = Global.CallerID.My.Resources.Resources.phone
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(48, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(17, 17)
        Me.Button1.TabIndex = 17
        Me.Button1.Tag = "تماسهای ورودی"
        Me.ToolTip1.SetToolTip(Me.Button1, "تماسهای ورودی")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdAbort
        '
        Me.cmdAbort.BackgroundImage = Global.CallerID.My.Resources.Resources._error
        Me.cmdAbort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAbort.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAbort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAbort.Location = New System.Drawing.Point(48, 43)
        Me.cmdAbort.Name = "cmdAbort"
        Me.cmdAbort.Size = New System.Drawing.Size(17, 17)
        Me.cmdAbort.TabIndex = 18
        Me.cmdAbort.Tag = "تماسهای بی پاسخ"
        Me.ToolTip1.SetToolTip(Me.cmdAbort, "تماسهای بی پاسخ")
        Me.cmdAbort.UseVisualStyleBackColor = True
        '
        'lblNum_2
        '
        Me.lblNum_2.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNum_2.Location = New System.Drawing.Point(66, 20)
        Me.lblNum_2.Name = "lblNum_2"
        Me.lblNum_2.Size = New System.Drawing.Size(30, 20)
        Me.lblNum_2.TabIndex = 19
        Me.lblNum_2.Text = "957"
        Me.lblNum_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNum_3
        '
        Me.lblNum_3.Font = New System.Drawing.Font("H_Titr", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblNum_3.Location = New System.Drawing.Point(66, 40)
        Me.lblNum_3.Name = "lblNum_3"
        Me.lblNum_3.Size = New System.Drawing.Size(30, 20)
        Me.lblNum_3.TabIndex = 20
        Me.lblNum_3.Text = "957"
        Me.lblNum_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTime.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblTime.Location = New System.Drawing.Point(98, 23)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(104, 20)
        Me.lblTime.TabIndex = 21
        Me.lblTime.Text = "5550100"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CallLine
        '
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.lblNum_3)
        Me.Controls.Add(Me.lblNum_2)
        Me.Controls.Add(Me.cmdAbort)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdCallOut)
        Me.Controls.Add(Me.cmdCallIn)
        Me.Controls.Add(Me.lblNum_1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSecond)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblLine)
        Me.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "CallLine"
        Me.Size = New System.Drawing.Size(340, 65)
        Me.ResumeLayout(False)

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

End Class
