<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Cart
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TXT2 = New System.Windows.Forms.TextBox
        Me.TXT3 = New System.Windows.Forms.TextBox
        Me.TXT4 = New System.Windows.Forms.TextBox
        Me.LBL2 = New System.Windows.Forms.Label
        Me.LBL3 = New System.Windows.Forms.Label
        Me.LBL1 = New System.Windows.Forms.Label
        Me.TXT1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'TXT2
        '
        Me.TXT2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT2.Location = New System.Drawing.Point(94, 3)
        Me.TXT2.MaxLength = 4
        Me.TXT2.Name = "TXT2"
        Me.TXT2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT2.Size = New System.Drawing.Size(51, 29)
        Me.TXT2.TabIndex = 0
        Me.TXT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT3
        '
        Me.TXT3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT3.Location = New System.Drawing.Point(167, 3)
        Me.TXT3.MaxLength = 4
        Me.TXT3.Name = "TXT3"
        Me.TXT3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT3.Size = New System.Drawing.Size(27, 29)
        Me.TXT3.TabIndex = 1
        Me.TXT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXT4
        '
        Me.TXT4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT4.Location = New System.Drawing.Point(220, 3)
        Me.TXT4.MaxLength = 4
        Me.TXT4.Name = "TXT4"
        Me.TXT4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT4.Size = New System.Drawing.Size(29, 29)
        Me.TXT4.TabIndex = 2
        Me.TXT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LBL2
        '
        Me.LBL2.Enabled = False
        Me.LBL2.Location = New System.Drawing.Point(143, 5)
        Me.LBL2.Name = "LBL2"
        Me.LBL2.Size = New System.Drawing.Size(14, 29)
        Me.LBL2.TabIndex = 3
        Me.LBL2.Text = "/"
        '
        'LBL3
        '
        Me.LBL3.Enabled = False
        Me.LBL3.Location = New System.Drawing.Point(200, 6)
        Me.LBL3.Name = "LBL3"
        Me.LBL3.Size = New System.Drawing.Size(14, 29)
        Me.LBL3.TabIndex = 4
        Me.LBL3.Text = "/"
        '
        'LBL1
        '
        Me.LBL1.Enabled = False
        Me.LBL1.Location = New System.Drawing.Point(56, 3)
        Me.LBL1.Name = "LBL1"
        Me.LBL1.Size = New System.Drawing.Size(14, 29)
        Me.LBL1.TabIndex = 5
        Me.LBL1.Text = "/"
        '
        'TXT1
        '
        Me.TXT1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXT1.Location = New System.Drawing.Point(-1, 3)
        Me.TXT1.MaxLength = 4
        Me.TXT1.Name = "TXT1"
        Me.TXT1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TXT1.Size = New System.Drawing.Size(51, 29)
        Me.TXT1.TabIndex = 0
        Me.TXT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Z_Cart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.TXT1)
        Me.Controls.Add(Me.LBL1)
        Me.Controls.Add(Me.TXT4)
        Me.Controls.Add(Me.TXT3)
        Me.Controls.Add(Me.TXT2)
        Me.Controls.Add(Me.LBL2)
        Me.Controls.Add(Me.LBL3)
        Me.Font = New System.Drawing.Font("B Yekan", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "Z_Cart"
        Me.Size = New System.Drawing.Size(252, 35)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TXT2 As System.Windows.Forms.TextBox
    Friend WithEvents TXT3 As System.Windows.Forms.TextBox
    Friend WithEvents TXT4 As System.Windows.Forms.TextBox
    Friend WithEvents LBL2 As System.Windows.Forms.Label
    Friend WithEvents LBL3 As System.Windows.Forms.Label
    Friend WithEvents TXT1 As System.Windows.Forms.TextBox
    Friend WithEvents LBL1 As System.Windows.Forms.Label

End Class
