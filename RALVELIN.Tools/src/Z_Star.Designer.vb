<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Star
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
        Me.Star_1 = New System.Windows.Forms.PictureBox()
        Me.Star_4 = New System.Windows.Forms.PictureBox()
        Me.Star_2 = New System.Windows.Forms.PictureBox()
        Me.Star_3 = New System.Windows.Forms.PictureBox()
        Me.Star_5 = New System.Windows.Forms.PictureBox()
        CType(Me.Star_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Star_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Star_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Star_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Star_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Star_1
        '
        Me.Star_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Star_1.BackgroundImage = Global.RALVELIN.Tools.My.Resources.Resources.news
        Me.Star_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Star_1.Location = New System.Drawing.Point(3, 3)
        Me.Star_1.Name = "Star_1"
        Me.Star_1.Size = New System.Drawing.Size(30, 29)
        Me.Star_1.TabIndex = 0
        Me.Star_1.TabStop = False
        '
        'Star_4
        '
        Me.Star_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Star_4.BackgroundImage = Global.RALVELIN.Tools.My.Resources.Resources.news
        Me.Star_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Star_4.Location = New System.Drawing.Point(111, 3)
        Me.Star_4.Name = "Star_4"
        Me.Star_4.Size = New System.Drawing.Size(30, 29)
        Me.Star_4.TabIndex = 1
        Me.Star_4.TabStop = False
        '
        'Star_2
        '
        Me.Star_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Star_2.BackgroundImage = Global.RALVELIN.Tools.My.Resources.Resources.news
        Me.Star_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Star_2.Location = New System.Drawing.Point(39, 3)
        Me.Star_2.Name = "Star_2"
        Me.Star_2.Size = New System.Drawing.Size(30, 29)
        Me.Star_2.TabIndex = 1
        Me.Star_2.TabStop = False
        '
        'Star_3
        '
        Me.Star_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Star_3.BackgroundImage = Global.RALVELIN.Tools.My.Resources.Resources.news
        Me.Star_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Star_3.Location = New System.Drawing.Point(75, 3)
        Me.Star_3.Name = "Star_3"
        Me.Star_3.Size = New System.Drawing.Size(30, 29)
        Me.Star_3.TabIndex = 2
        Me.Star_3.TabStop = False
        '
        'Star_5
        '
        Me.Star_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Star_5.BackgroundImage = Global.RALVELIN.Tools.My.Resources.Resources.news
        Me.Star_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Star_5.Location = New System.Drawing.Point(147, 3)
        Me.Star_5.Name = "Star_5"
        Me.Star_5.Size = New System.Drawing.Size(30, 29)
        Me.Star_5.TabIndex = 3
        Me.Star_5.TabStop = False
        '
        'Z_Star
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Star_5)
        Me.Controls.Add(Me.Star_3)
        Me.Controls.Add(Me.Star_2)
        Me.Controls.Add(Me.Star_4)
        Me.Controls.Add(Me.Star_1)
        Me.Name = "Z_Star"
        Me.Size = New System.Drawing.Size(181, 34)
        CType(Me.Star_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Star_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Star_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Star_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Star_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Star_1 As System.Windows.Forms.PictureBox
    Friend WithEvents Star_4 As System.Windows.Forms.PictureBox
    Friend WithEvents Star_2 As System.Windows.Forms.PictureBox
    Friend WithEvents Star_3 As System.Windows.Forms.PictureBox
    Friend WithEvents Star_5 As System.Windows.Forms.PictureBox

End Class
