Namespace RALVELIN.Email
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Email_Send
    Inherits RALVELIN.Tools.Form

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
        Me.lblTo = New System.Windows.Forms.Label()
        Me.txtTo = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblBody = New System.Windows.Forms.Label()
        Me.txtBody = New System.Windows.Forms.TextBox()
        Me.Z_Atach1 = New RALVELIN.Tools.Z_Atach()
        Me.chkFori = New System.Windows.Forms.CheckBox()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTo
        '
        Me.lblTo.Location = New System.Drawing.Point(12, 12)
        Me.lblTo.Size = New System.Drawing.Size(80, 20)
        Me.lblTo.Text = "گیرنده:"
        '
        'txtTo
        '
        Me.txtTo.Location = New System.Drawing.Point(98, 12)
        Me.txtTo.Multiline = True
        Me.txtTo.Name = "txtTo"
        Me.txtTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTo.Size = New System.Drawing.Size(420, 44)
        '
        'lblSubject
        '
        Me.lblSubject.Location = New System.Drawing.Point(12, 64)
        Me.lblSubject.Size = New System.Drawing.Size(80, 20)
        Me.lblSubject.Text = "موضوع:"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(98, 64)
        Me.txtSubject.MaxLength = 250
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(420, 22)
        '
        'lblBody
        '
        Me.lblBody.Location = New System.Drawing.Point(12, 94)
        Me.lblBody.Size = New System.Drawing.Size(80, 20)
        Me.lblBody.Text = "متن:"
        '
        'txtBody
        '
        Me.txtBody.Location = New System.Drawing.Point(98, 94)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBody.Size = New System.Drawing.Size(420, 180)
        '
        'Z_Atach1
        '
        Me.Z_Atach1.Caption = "پیوستها"
        Me.Z_Atach1.Is_No_Byte = True
        Me.Z_Atach1.Location = New System.Drawing.Point(98, 282)
        Me.Z_Atach1.Name = "Z_Atach1"
        Me.Z_Atach1.Size = New System.Drawing.Size(420, 70)
        '
        'chkFori
        '
        Me.chkFori.Location = New System.Drawing.Point(98, 360)
        Me.chkFori.Name = "chkFori"
        Me.chkFori.Size = New System.Drawing.Size(120, 24)
        Me.chkFori.Text = "فوری"
        '
        'cmdSend
        '
        Me.cmdSend.Location = New System.Drawing.Point(318, 392)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(100, 32)
        Me.cmdSend.Text = "ارسال"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(424, 392)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(94, 32)
        Me.cmdExit.Text = "خروج"
        '
        'frm_Email_Send
        '
        Me.ClientSize = New System.Drawing.Size(530, 436)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.txtTo)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.lblBody)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.Z_Atach1)
        Me.Controls.Add(Me.chkFori)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_Email_Send"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ارسال ایمیل"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents txtTo As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblBody As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents Z_Atach1 As RALVELIN.Tools.Z_Atach
    Friend WithEvents chkFori As System.Windows.Forms.CheckBox
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
End Namespace
