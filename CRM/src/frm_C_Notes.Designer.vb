<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Notes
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
        Me.Z_User_Combo1 = New CRM.Z_User_Combo
        Me.Code_User_Notes = New CRM.Z_SH
        Me.Label_Date = New System.Windows.Forms.Label
        Me.Date_C_Notes = New CRM.Z_Date
        Me.Z_Time1 = New RALVELIN.Tools.Z_Time
        Me.Label_Security = New System.Windows.Forms.Label
        Me.Security_C_Notes = New RALVELIN.Tools.ComboBox
        Me.Label_Fori = New System.Windows.Forms.Label
        Me.Fori_C_Notes = New RALVELIN.Tools.ComboBox
        Me.Label_Matn = New System.Windows.Forms.Label
        Me.Matn_C_Notes = New RALVELIN.Tools.Textbox
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        Me.Z_User_Combo1.Location = New System.Drawing.Point(12, 8)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(596, 30)
        Me.Code_User_Notes.Caption = "برای كاربر:"
        Me.Code_User_Notes.Location = New System.Drawing.Point(12, 44)
        Me.Code_User_Notes.Name = "Code_User_Notes"
        Me.Code_User_Notes.Name_Code = "Code_User"
        Me.Code_User_Notes.Name_Name = "Name_User"
        Me.Code_User_Notes.Name_Table = "S_User_Setting"
        Me.Code_User_Notes.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.User_Setting
        Me.Code_User_Notes.Size = New System.Drawing.Size(596, 32)
        Me.Label_Date.Location = New System.Drawing.Point(520, 84)
        Me.Label_Date.Size = New System.Drawing.Size(88, 26)
        Me.Label_Date.Text = "تاریخ و ساعت:"
        Me.Date_C_Notes.Location = New System.Drawing.Point(340, 82)
        Me.Date_C_Notes.Name = "Date_C_Notes"
        Me.Date_C_Notes.Size = New System.Drawing.Size(175, 30)
        Me.Z_Time1.Location = New System.Drawing.Point(270, 84)
        Me.Z_Time1.Name = "Z_Time1"
        Me.Z_Time1.Size = New System.Drawing.Size(60, 26)
        Me.Label_Security.Location = New System.Drawing.Point(520, 122)
        Me.Label_Security.Size = New System.Drawing.Size(88, 26)
        Me.Label_Security.Text = "امنیت:"
        Me.Security_C_Notes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Security_C_Notes.Items.AddRange(New Object() {"عادي", "ويژه", "محرمانه", "فوق محرمانه"})
        Me.Security_C_Notes.Location = New System.Drawing.Point(340, 120)
        Me.Security_C_Notes.Name = "Security_C_Notes"
        Me.Security_C_Notes.Size = New System.Drawing.Size(175, 28)
        Me.Label_Fori.Location = New System.Drawing.Point(250, 122)
        Me.Label_Fori.Size = New System.Drawing.Size(80, 26)
        Me.Label_Fori.Text = "فوریت:"
        Me.Fori_C_Notes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fori_C_Notes.Items.AddRange(New Object() {"عادي", "مهم", "فوري", "بسيار فوري"})
        Me.Fori_C_Notes.Location = New System.Drawing.Point(69, 120)
        Me.Fori_C_Notes.Name = "Fori_C_Notes"
        Me.Fori_C_Notes.Size = New System.Drawing.Size(175, 28)
        Me.Label_Matn.Location = New System.Drawing.Point(520, 160)
        Me.Label_Matn.Size = New System.Drawing.Size(88, 26)
        Me.Label_Matn.Text = "متن:"
        Me.Matn_C_Notes.IS_Validate = True
        Me.Matn_C_Notes.Location = New System.Drawing.Point(12, 160)
        Me.Matn_C_Notes.MaxLength = 200
        Me.Matn_C_Notes.Multiline = True
        Me.Matn_C_Notes.Name = "Matn_C_Notes"
        Me.Matn_C_Notes.Size = New System.Drawing.Size(503, 120)
        Me.CmdSave.Location = New System.Drawing.Point(498, 292)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(110, 34)
        Me.CmdSave.Text = "ذخيره"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(382, 292)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(110, 34)
        Me.CmdExit.Text = "خروج"
        '
        'frm_C_Notes
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(620, 338)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Z_User_Combo1, Me.Code_User_Notes, Me.Label_Date, Me.Date_C_Notes, Me.Z_Time1,
            Me.Label_Security, Me.Security_C_Notes, Me.Label_Fori, Me.Fori_C_Notes, Me.Label_Matn, Me.Matn_C_Notes, Me.CmdSave, Me.CmdExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_C_Notes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "یادداشت"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Code_User_Notes As CRM.Z_SH
    Friend WithEvents Label_Date As System.Windows.Forms.Label
    Friend WithEvents Date_C_Notes As CRM.Z_Date
    Friend WithEvents Z_Time1 As RALVELIN.Tools.Z_Time
    Friend WithEvents Label_Security As System.Windows.Forms.Label
    Friend WithEvents Security_C_Notes As RALVELIN.Tools.ComboBox
    Friend WithEvents Label_Fori As System.Windows.Forms.Label
    Friend WithEvents Fori_C_Notes As RALVELIN.Tools.ComboBox
    Friend WithEvents Label_Matn As System.Windows.Forms.Label
    Friend WithEvents Matn_C_Notes As RALVELIN.Tools.Textbox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
