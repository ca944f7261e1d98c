<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Taghvim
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
        Me.lbl_Fa = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_En = New System.Windows.Forms.Label()
        Me.lblGhabz = New System.Windows.Forms.Label()
        Me.lblHamkar = New System.Windows.Forms.Label()
        Me.lbl_Ar = New System.Windows.Forms.Label()
        Me.lbl_ENMah = New System.Windows.Forms.Label()
        Me.lbl_ARMah = New System.Windows.Forms.Label()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblNote = New System.Windows.Forms.Label()
        Me.CMDGhabz = New System.Windows.Forms.Button()
        Me.CMD_Hamkar = New System.Windows.Forms.Button()
        Me.CMDNote = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Fa
        '
        Me.lbl_Fa.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fa.Font = New System.Drawing.Font("H_Titr", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Fa.Location = New System.Drawing.Point(75, 0)
        Me.lbl_Fa.Name = "lbl_Fa"
        Me.lbl_Fa.Size = New System.Drawing.Size(45, 30)
        Me.lbl_Fa.TabIndex = 0
        Me.lbl_Fa.Text = "31"
        Me.lbl_Fa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Fa.UseMnemonic = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label2.Location = New System.Drawing.Point(-4, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "________________________________"
        Me.Label2.UseMnemonic = False
        '
        'Lbl_En
        '
        Me.Lbl_En.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_En.Font = New System.Drawing.Font("Impact", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_En.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_En.Name = "Lbl_En"
        Me.Lbl_En.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_En.TabIndex = 2
        Me.Lbl_En.Text = "26"
        Me.Lbl_En.UseMnemonic = False
        '
        'lblGhabz
        '
        Me.lblGhabz.BackColor = System.Drawing.Color.Transparent
        Me.lblGhabz.Font = New System.Drawing.Font("Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblGhabz.ForeColor = System.Drawing.Color.Red
        Me.lblGhabz.Location = New System.Drawing.Point(3, 39)
        Me.lblGhabz.Name = "lblGhabz"
        Me.lblGhabz.Size = New System.Drawing.Size(80, 20)
        Me.lblGhabz.TabIndex = 36
        Me.lblGhabz.Text = "جلسات: 5"
        Me.lblGhabz.UseMnemonic = False
        '
        'lblHamkar
        '
        Me.lblHamkar.BackColor = System.Drawing.Color.Transparent
        Me.lblHamkar.Font = New System.Drawing.Font("Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblHamkar.ForeColor = System.Drawing.Color.Blue
        Me.lblHamkar.Location = New System.Drawing.Point(3, 60)
        Me.lblHamkar.Name = "lblHamkar"
        Me.lblHamkar.Size = New System.Drawing.Size(80, 20)
        Me.lblHamkar.TabIndex = 37
        Me.lblHamkar.Text = "362010000"
        Me.lblHamkar.UseMnemonic = False
        '
        'lbl_Ar
        '
        Me.lbl_Ar.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ar.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Ar.Location = New System.Drawing.Point(-1, 19)
        Me.lbl_Ar.Name = "lbl_Ar"
        Me.lbl_Ar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Ar.Size = New System.Drawing.Size(35, 16)
        Me.lbl_Ar.TabIndex = 38
        Me.lbl_Ar.Text = "31"
        Me.lbl_Ar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Ar.UseMnemonic = False
        '
        'lbl_ENMah
        '
        Me.lbl_ENMah.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ENMah.Font = New System.Drawing.Font("Impact", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ENMah.Location = New System.Drawing.Point(23, 3)
        Me.lbl_ENMah.Name = "lbl_ENMah"
        Me.lbl_ENMah.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ENMah.TabIndex = 39
        Me.lbl_ENMah.Text = "September"
        Me.lbl_ENMah.UseMnemonic = False
        '
        'lbl_ARMah
        '
        Me.lbl_ARMah.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ARMah.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ARMah.Location = New System.Drawing.Point(23, 20)
        Me.lbl_ARMah.Name = "lbl_ARMah"
        Me.lbl_ARMah.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_ARMah.Size = New System.Drawing.Size(60, 16)
        Me.lbl_ARMah.TabIndex = 40
        Me.lbl_ARMah.Text = "جمادي الاول"
        Me.lbl_ARMah.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_ARMah.UseMnemonic = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'lblNote
        '
        Me.lblNote.BackColor = System.Drawing.Color.Transparent
        Me.lblNote.Font = New System.Drawing.Font("Titr", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblNote.ForeColor = System.Drawing.Color.Gold
        Me.lblNote.Location = New System.Drawing.Point(3, 81)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(80, 20)
        Me.lblNote.TabIndex = 41
        Me.lblNote.Text = "362010000"
        Me.lblNote.UseMnemonic = False
        '
        'CMDGhabz
        '
        Me.CMDGhabz.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CMDGhabz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMDGhabz.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CMDGhabz.Location = New System.Drawing.Point(86, 39)
        Me.CMDGhabz.Name = "CMDGhabz"
        Me.CMDGhabz.Size = New System.Drawing.Size(26, 20)
        Me.CMDGhabz.TabIndex = 42
        Me.CMDGhabz.Text = "..."
        Me.CMDGhabz.UseMnemonic = False
        Me.CMDGhabz.UseVisualStyleBackColor = False
        '
        'CMD_Hamkar
        '
        Me.CMD_Hamkar.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CMD_Hamkar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMD_Hamkar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.CMD_Hamkar.Location = New System.Drawing.Point(86, 60)
        Me.CMD_Hamkar.Name = "CMD_Hamkar"
        Me.CMD_Hamkar.Size = New System.Drawing.Size(26, 20)
        Me.CMD_Hamkar.TabIndex = 43
        Me.CMD_Hamkar.Text = "..."
        Me.CMD_Hamkar.UseMnemonic = False
        Me.CMD_Hamkar.UseVisualStyleBackColor = False
        '
        'CMDNote
        '
        Me.CMDNote.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CMDNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMDNote.Font = New System.Drawing.Font("Times New Roman", 6.75!)
        Me.CMDNote.Location = New System.Drawing.Point(86, 81)
        Me.CMDNote.Name = "CMDNote"
        Me.CMDNote.Size = New System.Drawing.Size(26, 20)
        Me.CMDNote.TabIndex = 44
        Me.CMDNote.Text = "..."
        Me.CMDNote.UseMnemonic = False
        Me.CMDNote.UseVisualStyleBackColor = False
        '
        'Z_Taghvim
        '
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.CMDNote)
        Me.Controls.Add(Me.CMD_Hamkar)
        Me.Controls.Add(Me.CMDGhabz)
        Me.Controls.Add(Me.lblNote)
        Me.Controls.Add(Me.lbl_ARMah)
        Me.Controls.Add(Me.lbl_ENMah)
        Me.Controls.Add(Me.lbl_Ar)
        Me.Controls.Add(Me.lblHamkar)
        Me.Controls.Add(Me.lblGhabz)
        Me.Controls.Add(Me.Lbl_En)
        Me.Controls.Add(Me.lbl_Fa)
        Me.Controls.Add(Me.Label2)
        Me.Name = "Z_Taghvim"
        Me.Size = New System.Drawing.Size(115, 102)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Fa As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_En As System.Windows.Forms.Label
    Friend WithEvents lblGhabz As System.Windows.Forms.Label
    Friend WithEvents lblHamkar As System.Windows.Forms.Label
    Friend WithEvents lbl_Ar As System.Windows.Forms.Label
    Friend WithEvents lbl_ENMah As System.Windows.Forms.Label
    Friend WithEvents lbl_ARMah As System.Windows.Forms.Label
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents CMDGhabz As System.Windows.Forms.Button
    Friend WithEvents CMD_Hamkar As System.Windows.Forms.Button
    Friend WithEvents CMDNote As System.Windows.Forms.Button
End Class
