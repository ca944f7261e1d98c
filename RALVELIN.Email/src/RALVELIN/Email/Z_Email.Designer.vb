Namespace RALVELIN.Email
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Z_Email
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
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
        Me.lbl_Titr = New System.Windows.Forms.Label()
        Me.lbl_Recive = New System.Windows.Forms.Label()
        Me.PB_Recive = New System.Windows.Forms.ProgressBar()
        Me.lbl_Send = New System.Windows.Forms.Label()
        Me.PB_Send = New System.Windows.Forms.ProgressBar()
        Me.cmd_Recive = New System.Windows.Forms.Button()
        Me.cmd_Send = New System.Windows.Forms.Button()
        Me.cmd_List = New System.Windows.Forms.Button()
        Me.Tim_Recive = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lbl_Titr
        '
        Me.lbl_Titr.Location = New System.Drawing.Point(8, 4)
        Me.lbl_Titr.Size = New System.Drawing.Size(302, 20)
        Me.lbl_Titr.Text = "ایمیل"
        Me.lbl_Titr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Recive
        '
        Me.lbl_Recive.Location = New System.Drawing.Point(240, 30)
        Me.lbl_Recive.Size = New System.Drawing.Size(70, 20)
        Me.lbl_Recive.Text = "دریافت"
        '
        'PB_Recive
        '
        Me.PB_Recive.Location = New System.Drawing.Point(8, 30)
        Me.PB_Recive.Size = New System.Drawing.Size(226, 18)
        Me.PB_Recive.Visible = False
        '
        'lbl_Send
        '
        Me.lbl_Send.Location = New System.Drawing.Point(240, 54)
        Me.lbl_Send.Size = New System.Drawing.Size(70, 20)
        Me.lbl_Send.Text = "ارسال"
        '
        'PB_Send
        '
        Me.PB_Send.Location = New System.Drawing.Point(8, 54)
        Me.PB_Send.Size = New System.Drawing.Size(226, 18)
        Me.PB_Send.Visible = False
        '
        'cmd_Recive
        '
        Me.cmd_Recive.Location = New System.Drawing.Point(212, 82)
        Me.cmd_Recive.Size = New System.Drawing.Size(98, 30)
        Me.cmd_Recive.Text = "دریافت ایمیل"
        '
        'cmd_Send
        '
        Me.cmd_Send.Location = New System.Drawing.Point(110, 82)
        Me.cmd_Send.Size = New System.Drawing.Size(98, 30)
        Me.cmd_Send.Text = "ارسال ایمیل"
        '
        'cmd_List
        '
        Me.cmd_List.Location = New System.Drawing.Point(8, 82)
        Me.cmd_List.Size = New System.Drawing.Size(98, 30)
        Me.cmd_List.Text = "ایمیلهای دریافتی"
        '
        'Tim_Recive
        '
        Me.Tim_Recive.Interval = 600000
        '
        'Z_Email
        '
        Me.Controls.Add(Me.lbl_Titr)
        Me.Controls.Add(Me.lbl_Recive)
        Me.Controls.Add(Me.PB_Recive)
        Me.Controls.Add(Me.lbl_Send)
        Me.Controls.Add(Me.PB_Send)
        Me.Controls.Add(Me.cmd_Recive)
        Me.Controls.Add(Me.cmd_Send)
        Me.Controls.Add(Me.cmd_List)
        Me.Name = "Z_Email"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(318, 120)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lbl_Titr As System.Windows.Forms.Label
    Friend WithEvents lbl_Recive As System.Windows.Forms.Label
    Friend WithEvents PB_Recive As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_Send As System.Windows.Forms.Label
    Friend WithEvents PB_Send As System.Windows.Forms.ProgressBar
    Friend WithEvents cmd_Recive As System.Windows.Forms.Button
    Friend WithEvents cmd_Send As System.Windows.Forms.Button
    Friend WithEvents cmd_List As System.Windows.Forms.Button
    Friend WithEvents Tim_Recive As System.Windows.Forms.Timer
End Class
End Namespace
