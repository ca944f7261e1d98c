<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_G_Tamas
    Inherits RALVELIN.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CHB_Contact = New RALVELIN.Tools.Checkbox
        Me.ZZ_Contact = New CRM.Z_SH
        Me.CHB_Date = New RALVELIN.Tools.Checkbox
        Me.ZZ_Date1 = New CRM.Z_Date
        Me.lblTa = New System.Windows.Forms.Label
        Me.ZZ_Date2 = New CRM.Z_Date
        Me.CHB_Tel = New RALVELIN.Tools.Checkbox
        Me.ZZ_Tel = New RALVELIN.Tools.Textbox
        Me.CmdReport = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        Me.CHB_Contact.Location = New System.Drawing.Point(480, 12)
        Me.CHB_Contact.Name = "CHB_Contact"
        Me.CHB_Contact.Size = New System.Drawing.Size(128, 30)
        Me.CHB_Contact.Text = "مخاطب:"
        Me.ZZ_Contact.Enabled = False
        Me.ZZ_Contact.Location = New System.Drawing.Point(12, 12)
        Me.ZZ_Contact.Name = "ZZ_Contact"
        Me.ZZ_Contact.Name_Code = "Code_Contacts"
        Me.ZZ_Contact.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Contact.Name_Table = "C_Contacts"
        Me.ZZ_Contact.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contacts
        Me.ZZ_Contact.Size = New System.Drawing.Size(460, 32)
        Me.CHB_Date.Location = New System.Drawing.Point(480, 52)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(128, 30)
        Me.CHB_Date.Text = "تاریخ تماس از:"
        Me.ZZ_Date1.Enabled = False
        Me.ZZ_Date1.Location = New System.Drawing.Point(287, 52)
        Me.ZZ_Date1.Name = "ZZ_Date1"
        Me.ZZ_Date1.Size = New System.Drawing.Size(175, 30)
        Me.lblTa.Location = New System.Drawing.Point(200, 54)
        Me.lblTa.Size = New System.Drawing.Size(80, 26)
        Me.lblTa.Text = "تا:"
        Me.ZZ_Date2.Enabled = False
        Me.ZZ_Date2.Location = New System.Drawing.Point(12, 52)
        Me.ZZ_Date2.Name = "ZZ_Date2"
        Me.ZZ_Date2.Size = New System.Drawing.Size(175, 30)
        Me.CHB_Tel.Location = New System.Drawing.Point(480, 92)
        Me.CHB_Tel.Name = "CHB_Tel"
        Me.CHB_Tel.Size = New System.Drawing.Size(128, 30)
        Me.CHB_Tel.Text = "شماره تماس:"
        Me.ZZ_Tel.Enabled = False
        Me.ZZ_Tel.Location = New System.Drawing.Point(287, 92)
        Me.ZZ_Tel.MaxLength = 15
        Me.ZZ_Tel.Name = "ZZ_Tel"
        Me.ZZ_Tel.Size = New System.Drawing.Size(175, 26)
        Me.CmdReport.Location = New System.Drawing.Point(498, 140)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(110, 34)
        Me.CmdReport.Text = "گزارش"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(12, 140)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(110, 34)
        Me.CmdExit.Text = "خروج"
        '
        'frm_G_Tamas
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(620, 186)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CHB_Contact, Me.ZZ_Contact, Me.CHB_Date, Me.ZZ_Date1, Me.lblTa, Me.ZZ_Date2,
            Me.CHB_Tel, Me.ZZ_Tel, Me.CmdReport, Me.CmdExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_G_Tamas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "گزارش تماسها"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents CHB_Contact As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Contact As CRM.Z_SH
    Friend WithEvents CHB_Date As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Date1 As CRM.Z_Date
    Friend WithEvents lblTa As System.Windows.Forms.Label
    Friend WithEvents ZZ_Date2 As CRM.Z_Date
    Friend WithEvents CHB_Tel As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Tel As RALVELIN.Tools.Textbox
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
