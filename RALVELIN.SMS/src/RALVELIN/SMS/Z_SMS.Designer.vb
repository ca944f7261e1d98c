Namespace RALVELIN.SMS

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Z_SMS
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_Panel = New System.Windows.Forms.Label()
        Me.lst_SMS = New System.Windows.Forms.ListBox()
        Me.cmd_Send = New System.Windows.Forms.Button()
        Me.cmd_Recive = New System.Windows.Forms.Button()
        Me.cmd_Status = New System.Windows.Forms.Button()
        Me.cmd_Credit = New System.Windows.Forms.Button()
        Me.PB_SMS = New System.Windows.Forms.ProgressBar()
        Me.Tip_SMS = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lbl_Panel
        '
        Me.lbl_Panel.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_Panel.Name = "lbl_Panel"
        Me.lbl_Panel.Size = New System.Drawing.Size(318, 20)
        Me.lbl_Panel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lst_SMS
        '
        Me.lst_SMS.Location = New System.Drawing.Point(3, 22)
        Me.lst_SMS.Name = "lst_SMS"
        Me.lst_SMS.Size = New System.Drawing.Size(312, 56)
        Me.lst_SMS.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        'cmd_Send
        '
        Me.cmd_Send.Location = New System.Drawing.Point(237, 82)
        Me.cmd_Send.Name = "cmd_Send"
        Me.cmd_Send.Size = New System.Drawing.Size(78, 26)
        Me.cmd_Send.Text = "ارسال پیامک"
        '
        'cmd_Recive
        '
        Me.cmd_Recive.Location = New System.Drawing.Point(159, 82)
        Me.cmd_Recive.Name = "cmd_Recive"
        Me.cmd_Recive.Size = New System.Drawing.Size(78, 26)
        Me.cmd_Recive.Text = "دریافت"
        '
        'cmd_Status
        '
        Me.cmd_Status.Location = New System.Drawing.Point(81, 82)
        Me.cmd_Status.Name = "cmd_Status"
        Me.cmd_Status.Size = New System.Drawing.Size(78, 26)
        Me.cmd_Status.Text = "وضعیت تحویل"
        '
        'cmd_Credit
        '
        Me.cmd_Credit.Location = New System.Drawing.Point(3, 82)
        Me.cmd_Credit.Name = "cmd_Credit"
        Me.cmd_Credit.Size = New System.Drawing.Size(78, 26)
        Me.cmd_Credit.Text = "اعتبار"
        '
        'PB_SMS
        '
        Me.PB_SMS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PB_SMS.Name = "PB_SMS"
        Me.PB_SMS.Size = New System.Drawing.Size(318, 8)
        Me.PB_SMS.Visible = False
        '
        'Z_SMS
        '
        Me.Controls.Add(Me.PB_SMS)
        Me.Controls.Add(Me.cmd_Credit)
        Me.Controls.Add(Me.cmd_Status)
        Me.Controls.Add(Me.cmd_Recive)
        Me.Controls.Add(Me.cmd_Send)
        Me.Controls.Add(Me.lst_SMS)
        Me.Controls.Add(Me.lbl_Panel)
        Me.Name = "Z_SMS"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(318, 120)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lbl_Panel As System.Windows.Forms.Label
    Friend WithEvents lst_SMS As System.Windows.Forms.ListBox
    Friend WithEvents cmd_Send As System.Windows.Forms.Button
    Friend WithEvents cmd_Recive As System.Windows.Forms.Button
    Friend WithEvents cmd_Status As System.Windows.Forms.Button
    Friend WithEvents cmd_Credit As System.Windows.Forms.Button
    Friend WithEvents PB_SMS As System.Windows.Forms.ProgressBar
    Friend WithEvents Tip_SMS As System.Windows.Forms.ToolTip
End Class
End Namespace
