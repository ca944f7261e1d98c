<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Notification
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
        Me.components = New System.ComponentModel.Container()
        Me.lifeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Tavalod = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.lbl_Tel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Desc = New System.Windows.Forms.Label()
        Me.Z_Star1 = New RALVELIN.Tools.Z_Star()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_Soft = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdProfile = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Pic_My = New System.Windows.Forms.PictureBox()
        Me.lbl_Price = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCode = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Pic_My, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_Tavalod
        '
        Me.lbl_Tavalod.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Tavalod.Location = New System.Drawing.Point(95, 68)
        Me.lbl_Tavalod.Name = "lbl_Tavalod"
        Me.lbl_Tavalod.Size = New System.Drawing.Size(186, 27)
        Me.lbl_Tavalod.TabIndex = 2
        Me.lbl_Tavalod.Text = ""
        Me.lbl_Tavalod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Name
        '
        Me.lbl_Name.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Name.Location = New System.Drawing.Point(95, 37)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(186, 23)
        Me.lbl_Name.TabIndex = 3
        Me.lbl_Name.Text = ""
        Me.lbl_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Tel
        '
        Me.lbl_Tel.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Tel.Location = New System.Drawing.Point(94, 6)
        Me.lbl_Tel.Name = "lbl_Tel"
        Me.lbl_Tel.Size = New System.Drawing.Size(186, 23)
        Me.lbl_Tel.TabIndex = 4
        Me.lbl_Tel.Text = ""
        Me.lbl_Tel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(286, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = ":"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(286, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نام :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Desc
        '
        Me.lbl_Desc.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Desc.Location = New System.Drawing.Point(7, 130)
        Me.lbl_Desc.Name = "lbl_Desc"
        Me.lbl_Desc.Size = New System.Drawing.Size(315, 44)
        Me.lbl_Desc.TabIndex = 8
        Me.lbl_Desc.Text = ""
        Me.lbl_Desc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Z_Star1
        '
        Me.Z_Star1.Location = New System.Drawing.Point(40, 1)
        Me.Z_Star1.Name = "Z_Star1"
        Me.Z_Star1.Size = New System.Drawing.Size(153, 32)
        Me.Z_Star1.Stars = 3
        Me.Z_Star1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl_Soft)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Z_Star1)
        Me.Panel1.Controls.Add(Me.cmdProfile)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(331, 37)
        Me.Panel1.TabIndex = 9
        '
        'lbl_Soft
        '
        Me.lbl_Soft.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Soft.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_Soft.Location = New System.Drawing.Point(199, 4)
        Me.lbl_Soft.Name = "lbl_Soft"
        Me.lbl_Soft.Size = New System.Drawing.Size(95, 27)
        Me.lbl_Soft.TabIndex = 10
        Me.lbl_Soft.Text = "DemoApp"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(Global.Resources.ButtonImages.Close(), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(298, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(28, 28)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'cmdProfile
        '
        Me.cmdProfile.BackgroundImage = CType(Global.Resources.ButtonImages.Consept(), System.Drawing.Image)
        Me.cmdProfile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProfile.Location = New System.Drawing.Point(3, 4)
        Me.cmdProfile.Name = "cmdProfile"
        Me.cmdProfile.Size = New System.Drawing.Size(34, 27)
        Me.cmdProfile.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmdProfile, "ذخیره اطلاعات")
        Me.cmdProfile.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCode)
        Me.Panel2.Controls.Add(Me.Pic_My)
        Me.Panel2.Controls.Add(Me.lbl_Price)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lbl_Desc)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lbl_Tavalod)
        Me.Panel2.Controls.Add(Me.lbl_Tel)
        Me.Panel2.Controls.Add(Me.lbl_Name)
        Me.Panel2.Location = New System.Drawing.Point(4, 47)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(331, 176)
        Me.Panel2.TabIndex = 10
        '
        'Pic_My
        '
        Me.Pic_My.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pic_My.Image = CType(Global.Resources.ButtonImages.NoPic(), System.Drawing.Image)
        Me.Pic_My.Location = New System.Drawing.Point(3, 27)
        Me.Pic_My.Name = "Pic_My"
        Me.Pic_My.Size = New System.Drawing.Size(87, 106)
        Me.Pic_My.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pic_My.TabIndex = 13
        Me.Pic_My.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Pic_My, "پروفایل")
        '
        'lbl_Price
        '
        Me.lbl_Price.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Price.ForeColor = System.Drawing.Color.Gold
        Me.lbl_Price.Location = New System.Drawing.Point(95, 103)
        Me.lbl_Price.Name = "lbl_Price"
        Me.lbl_Price.Size = New System.Drawing.Size(186, 27)
        Me.lbl_Price.TabIndex = 12
        Me.lbl_Price.Text = ""
        Me.lbl_Price.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(286, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "بدهکاری :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGray
        Me.Label1.Location = New System.Drawing.Point(286, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "تولد :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCode
        '
        Me.lblCode.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCode.ForeColor = System.Drawing.Color.Gold
        Me.lblCode.Location = New System.Drawing.Point(3, 2)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(85, 23)
        Me.lblCode.TabIndex = 14
        Me.lblCode.Text = ""
        Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Notification
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(339, 231)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Notification"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Notification"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.Pic_My, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents lifeTimer As System.Windows.Forms.Timer
    Friend WithEvents Z_Star1 As RALVELIN.Tools.Z_Star
    Friend WithEvents lbl_Tavalod As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_Tel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Desc As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Soft As System.Windows.Forms.Label
    Friend WithEvents cmdProfile As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Price As System.Windows.Forms.Label
    Friend WithEvents Pic_My As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblCode As System.Windows.Forms.Label
End Class
