Namespace RALVELIN.Email
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Email_Recive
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
        Me.LST = New System.Windows.Forms.ListBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.txtBody = New System.Windows.Forms.TextBox()
        Me.Z_Atach1 = New RALVELIN.Tools.Z_Atach()
        Me.cmdLetter = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LST
        '
        Me.LST.IntegralHeight = False
        Me.LST.Location = New System.Drawing.Point(12, 12)
        Me.LST.Name = "LST"
        Me.LST.Size = New System.Drawing.Size(200, 370)
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(12, 390)
        Me.lblCount.Size = New System.Drawing.Size(200, 24)
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(220, 12)
        Me.lblFrom.Size = New System.Drawing.Size(70, 20)
        Me.lblFrom.Text = "فرستنده:"
        '
        'txtFrom
        '
        Me.txtFrom.Location = New System.Drawing.Point(296, 12)
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.ReadOnly = True
        Me.txtFrom.Size = New System.Drawing.Size(330, 22)
        '
        'lblDate
        '
        Me.lblDate.Location = New System.Drawing.Point(220, 40)
        Me.lblDate.Size = New System.Drawing.Size(70, 20)
        Me.lblDate.Text = "تاریخ:"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(296, 40)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.Size = New System.Drawing.Size(330, 22)
        '
        'lblSubject
        '
        Me.lblSubject.Location = New System.Drawing.Point(220, 68)
        Me.lblSubject.Size = New System.Drawing.Size(70, 20)
        Me.lblSubject.Text = "موضوع:"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(296, 68)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.ReadOnly = True
        Me.txtSubject.Size = New System.Drawing.Size(330, 22)
        '
        'txtBody
        '
        Me.txtBody.Location = New System.Drawing.Point(220, 98)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ReadOnly = True
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBody.Size = New System.Drawing.Size(406, 206)
        '
        'Z_Atach1
        '
        Me.Z_Atach1.Caption = "پیوستها"
        Me.Z_Atach1.Location = New System.Drawing.Point(220, 312)
        Me.Z_Atach1.Name = "Z_Atach1"
        Me.Z_Atach1.Size = New System.Drawing.Size(406, 70)
        '
        'cmdLetter
        '
        Me.cmdLetter.Location = New System.Drawing.Point(396, 390)
        Me.cmdLetter.Name = "cmdLetter"
        Me.cmdLetter.Size = New System.Drawing.Size(130, 32)
        Me.cmdLetter.Text = "ثبت نامه وارده"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(532, 390)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(94, 32)
        Me.cmdExit.Text = "خروج"
        '
        'frm_Email_Recive
        '
        Me.ClientSize = New System.Drawing.Size(638, 432)
        Me.Controls.Add(Me.LST)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.txtFrom)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.Z_Atach1)
        Me.Controls.Add(Me.cmdLetter)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_Email_Recive"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "دریافت ایمیل"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LST As System.Windows.Forms.ListBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents Z_Atach1 As RALVELIN.Tools.Z_Atach
    Friend WithEvents cmdLetter As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
End Namespace
