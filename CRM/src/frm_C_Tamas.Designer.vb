<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Tamas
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
        Me.Label_Date = New System.Windows.Forms.Label
        Me.Date_C_Tamas = New CRM.Z_Date
        Me.Z_Time1 = New RALVELIN.Tools.Z_Time
        Me.Label_Tel = New System.Windows.Forms.Label
        Me.Tel_C_Tamas = New RALVELIN.Tools.Textbox
        Me.Label_Name = New System.Windows.Forms.Label
        Me.Name_C_Tamas = New RALVELIN.Tools.Textbox
        Me.Code_Contacts = New CRM.Z_SH
        Me.Label_Fori = New System.Windows.Forms.Label
        Me.Fori = New RALVELIN.Tools.ComboBox
        Me.Code_SL_Noe = New CRM.Z_Select
        Me.Code_SL_Elat = New CRM.Z_Select
        Me.Code_SL_Natije = New CRM.Z_Select
        Me.Label_Matn = New System.Windows.Forms.Label
        Me.Matn_C_Tamas = New RALVELIN.Tools.Textbox
        Me.cmdErja = New System.Windows.Forms.Button
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        Me.Z_User_Combo1.Location = New System.Drawing.Point(12, 8)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(596, 30)
        Me.Label_Date.Location = New System.Drawing.Point(520, 48)
        Me.Label_Date.Size = New System.Drawing.Size(88, 26)
        Me.Label_Date.Text = "تاریخ و ساعت:"
        Me.Date_C_Tamas.Location = New System.Drawing.Point(340, 46)
        Me.Date_C_Tamas.Name = "Date_C_Tamas"
        Me.Date_C_Tamas.Size = New System.Drawing.Size(175, 30)
        Me.Z_Time1.Location = New System.Drawing.Point(270, 48)
        Me.Z_Time1.Name = "Z_Time1"
        Me.Z_Time1.Size = New System.Drawing.Size(60, 26)
        Me.Label_Tel.Location = New System.Drawing.Point(520, 84)
        Me.Label_Tel.Size = New System.Drawing.Size(88, 26)
        Me.Label_Tel.Text = "شماره تماس:"
        Me.Tel_C_Tamas.IS_Validate = True
        Me.Tel_C_Tamas.Location = New System.Drawing.Point(340, 84)
        Me.Tel_C_Tamas.MaxLength = 11
        Me.Tel_C_Tamas.Name = "Tel_C_Tamas"
        Me.Tel_C_Tamas.Size = New System.Drawing.Size(175, 26)
        Me.Label_Name.Location = New System.Drawing.Point(250, 84)
        Me.Label_Name.Size = New System.Drawing.Size(80, 26)
        Me.Label_Name.Text = "نام:"
        Me.Name_C_Tamas.Location = New System.Drawing.Point(12, 84)
        Me.Name_C_Tamas.MaxLength = 50
        Me.Name_C_Tamas.Name = "Name_C_Tamas"
        Me.Name_C_Tamas.Size = New System.Drawing.Size(232, 26)
        Me.Code_Contacts.Caption = "مخاطب:"
        Me.Code_Contacts.Location = New System.Drawing.Point(12, 120)
        Me.Code_Contacts.Name = "Code_Contacts"
        Me.Code_Contacts.Name_Code = "Code_Contacts"
        Me.Code_Contacts.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Code_Contacts.Name_Table = "C_Contacts"
        Me.Code_Contacts.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contact
        Me.Code_Contacts.Size = New System.Drawing.Size(596, 32)
        Me.Label_Fori.Location = New System.Drawing.Point(520, 160)
        Me.Label_Fori.Size = New System.Drawing.Size(88, 26)
        Me.Label_Fori.Text = "فوریت:"
        Me.Fori.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fori.Items.AddRange(New Object() {"عادي", "مهم", "فوري", "بسيار فوري"})
        Me.Fori.Location = New System.Drawing.Point(340, 158)
        Me.Fori.Name = "Fori"
        Me.Fori.Size = New System.Drawing.Size(175, 28)
        Me.Code_SL_Noe.Caption = "نوع تماس:"
        Me.Code_SL_Noe.Location = New System.Drawing.Point(12, 196)
        Me.Code_SL_Noe.Name = "Code_SL_Noe"
        Me.Code_SL_Noe.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.SL_Tamas_Noe
        Me.Code_SL_Noe.Size = New System.Drawing.Size(596, 32)
        Me.Code_SL_Elat.Caption = "علت تماس:"
        Me.Code_SL_Elat.Location = New System.Drawing.Point(12, 234)
        Me.Code_SL_Elat.Name = "Code_SL_Elat"
        Me.Code_SL_Elat.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.SL_Tamas_Elat
        Me.Code_SL_Elat.Size = New System.Drawing.Size(596, 32)
        Me.Code_SL_Natije.Caption = "نتیجه تماس:"
        Me.Code_SL_Natije.Location = New System.Drawing.Point(12, 272)
        Me.Code_SL_Natije.Name = "Code_SL_Natije"
        Me.Code_SL_Natije.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.SL_Tamas_Natije
        Me.Code_SL_Natije.Size = New System.Drawing.Size(596, 32)
        Me.Label_Matn.Location = New System.Drawing.Point(520, 312)
        Me.Label_Matn.Size = New System.Drawing.Size(88, 26)
        Me.Label_Matn.Text = "توضیحات:"
        Me.Matn_C_Tamas.Location = New System.Drawing.Point(12, 312)
        Me.Matn_C_Tamas.MaxLength = 200
        Me.Matn_C_Tamas.Multiline = True
        Me.Matn_C_Tamas.Name = "Matn_C_Tamas"
        Me.Matn_C_Tamas.Size = New System.Drawing.Size(503, 80)
        Me.cmdErja.Location = New System.Drawing.Point(12, 404)
        Me.cmdErja.Name = "cmdErja"
        Me.cmdErja.Size = New System.Drawing.Size(110, 34)
        Me.cmdErja.Text = "ارجاع"
        Me.CmdSave.Location = New System.Drawing.Point(498, 404)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(110, 34)
        Me.CmdSave.Text = "ذخيره"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(382, 404)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(110, 34)
        Me.CmdExit.Text = "خروج"
        '
        'frm_C_Tamas
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(620, 450)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Z_User_Combo1, Me.Label_Date, Me.Date_C_Tamas, Me.Z_Time1, Me.Label_Tel, Me.Tel_C_Tamas,
            Me.Label_Name, Me.Name_C_Tamas, Me.Code_Contacts, Me.Label_Fori, Me.Fori, Me.Code_SL_Noe, Me.Code_SL_Elat, Me.Code_SL_Natije,
            Me.Label_Matn, Me.Matn_C_Tamas, Me.cmdErja, Me.CmdSave, Me.CmdExit})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_C_Tamas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تماس"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Label_Date As System.Windows.Forms.Label
    Friend WithEvents Date_C_Tamas As CRM.Z_Date
    Friend WithEvents Z_Time1 As RALVELIN.Tools.Z_Time
    Friend WithEvents Label_Tel As System.Windows.Forms.Label
    Friend WithEvents Tel_C_Tamas As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Name As System.Windows.Forms.Label
    Friend WithEvents Name_C_Tamas As RALVELIN.Tools.Textbox
    Friend WithEvents Code_Contacts As CRM.Z_SH
    Friend WithEvents Label_Fori As System.Windows.Forms.Label
    Friend WithEvents Fori As RALVELIN.Tools.ComboBox
    Friend WithEvents Code_SL_Noe As CRM.Z_Select
    Friend WithEvents Code_SL_Elat As CRM.Z_Select
    Friend WithEvents Code_SL_Natije As CRM.Z_Select
    Friend WithEvents Label_Matn As System.Windows.Forms.Label
    Friend WithEvents Matn_C_Tamas As RALVELIN.Tools.Textbox
    Friend WithEvents cmdErja As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
