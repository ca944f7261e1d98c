<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_C_Contacts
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
        Me.Label_Code = New System.Windows.Forms.Label
        Me.Code_Contacts = New RALVELIN.Tools.Textbox
        Me.Label_Onvan = New System.Windows.Forms.Label
        Me.Onvan = New RALVELIN.Tools.Textbox
        Me.Label_Name = New System.Windows.Forms.Label
        Me.Name_Contacts = New RALVELIN.Tools.Textbox
        Me.Label_Fame = New System.Windows.Forms.Label
        Me.Fame_Contacts = New RALVELIN.Tools.Textbox
        Me.Label_Company = New System.Windows.Forms.Label
        Me.Name_Company = New RALVELIN.Tools.Textbox
        Me.Label_Date = New System.Windows.Forms.Label
        Me.Date_Tavalod = New CRM.Z_Date
        Me.Label_Mobile = New System.Windows.Forms.Label
        Me.Mobile = New RALVELIN.Tools.Textbox
        Me.Label_Tel1 = New System.Windows.Forms.Label
        Me.Tel1 = New RALVELIN.Tools.Textbox
        Me.Label_Tel2 = New System.Windows.Forms.Label
        Me.Tel2 = New RALVELIN.Tools.Textbox
        Me.Label_Email = New System.Windows.Forms.Label
        Me.Email_Contacts = New RALVELIN.Tools.Textbox
        Me.Z_ADD1 = New Z_ADD
        Me.Code_SL_City = New CRM.Z_Select
        Me.Code_SL_Madrak = New CRM.Z_Select
        Me.Code_SL_Jop = New CRM.Z_Select
        Me.Code_SL_Grade = New CRM.Z_Select
        Me.Code_SL_First_C = New CRM.Z_Select
        Me.Code_SL_Tamas_C = New CRM.Z_Select
        Me.Label_Noe = New System.Windows.Forms.Label
        Me.Noe_Price = New RALVELIN.Tools.ComboBox
        Me.Label_Etebar = New System.Windows.Forms.Label
        Me.Price_Etebar = New RALVELIN.Tools.Textbox
        Me.Label_Meli = New System.Windows.Forms.Label
        Me.Code_Meli = New RALVELIN.Tools.Textbox
        Me.Code_Contacts_Moaref = New CRM.Z_SH
        Me.Label_Matn = New System.Windows.Forms.Label
        Me.Matn_Contacts = New RALVELIN.Tools.Textbox
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.cmdProfile = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        Me.Z_User_Combo1.Location = New System.Drawing.Point(12, 8)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(596, 30)
        '
        Me.Label_Code.Location = New System.Drawing.Point(512, 46)
        Me.Label_Code.Size = New System.Drawing.Size(100, 26)
        Me.Label_Code.Text = "كد:"
        '
        Me.Code_Contacts.Location = New System.Drawing.Point(320, 46)
        Me.Code_Contacts.MaxLength = 10
        Me.Code_Contacts.Name = "Code_Contacts"
        Me.Code_Contacts.Size = New System.Drawing.Size(188, 26)
        Me.Code_Contacts.ReadOnly = True
        Me.Code_Contacts.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        '
        Me.Label_Onvan.Location = New System.Drawing.Point(204, 46)
        Me.Label_Onvan.Size = New System.Drawing.Size(100, 26)
        Me.Label_Onvan.Text = "عنوان:"
        '
        Me.Onvan.Location = New System.Drawing.Point(12, 46)
        Me.Onvan.MaxLength = 50
        Me.Onvan.Name = "Onvan"
        Me.Onvan.Size = New System.Drawing.Size(188, 26)
        '
        Me.Label_Name.Location = New System.Drawing.Point(512, 80)
        Me.Label_Name.Size = New System.Drawing.Size(100, 26)
        Me.Label_Name.Text = "نام:"
        '
        Me.Name_Contacts.Location = New System.Drawing.Point(320, 80)
        Me.Name_Contacts.MaxLength = 50
        Me.Name_Contacts.Name = "Name_Contacts"
        Me.Name_Contacts.Size = New System.Drawing.Size(188, 26)
        Me.Name_Contacts.IS_Validate = True
        '
        Me.Label_Fame.Location = New System.Drawing.Point(204, 80)
        Me.Label_Fame.Size = New System.Drawing.Size(100, 26)
        Me.Label_Fame.Text = "نام خانوادگی:"
        '
        Me.Fame_Contacts.Location = New System.Drawing.Point(12, 80)
        Me.Fame_Contacts.MaxLength = 50
        Me.Fame_Contacts.Name = "Fame_Contacts"
        Me.Fame_Contacts.Size = New System.Drawing.Size(188, 26)
        '
        Me.Label_Company.Location = New System.Drawing.Point(512, 114)
        Me.Label_Company.Size = New System.Drawing.Size(100, 26)
        Me.Label_Company.Text = "سازمان:"
        '
        Me.Name_Company.Location = New System.Drawing.Point(320, 114)
        Me.Name_Company.MaxLength = 50
        Me.Name_Company.Name = "Name_Company"
        Me.Name_Company.Size = New System.Drawing.Size(188, 26)
        '
        Me.Label_Date.Location = New System.Drawing.Point(204, 114)
        Me.Label_Date.Size = New System.Drawing.Size(100, 26)
        Me.Label_Date.Text = "تاریخ تولد:"
        '
        Me.Date_Tavalod.Location = New System.Drawing.Point(12, 112)
        Me.Date_Tavalod.Name = "Date_Tavalod"
        Me.Date_Tavalod.Size = New System.Drawing.Size(188, 30)
        '
        Me.Label_Mobile.Location = New System.Drawing.Point(512, 148)
        Me.Label_Mobile.Size = New System.Drawing.Size(100, 26)
        Me.Label_Mobile.Text = "همراه:"
        '
        Me.Mobile.Location = New System.Drawing.Point(320, 148)
        Me.Mobile.MaxLength = 11
        Me.Mobile.Name = "Mobile"
        Me.Mobile.Size = New System.Drawing.Size(188, 26)
        '
        Me.Label_Tel1.Location = New System.Drawing.Point(204, 148)
        Me.Label_Tel1.Size = New System.Drawing.Size(100, 26)
        Me.Label_Tel1.Text = "تلفن:"
        '
        Me.Tel1.Location = New System.Drawing.Point(12, 148)
        Me.Tel1.MaxLength = 11
        Me.Tel1.Name = "Tel1"
        Me.Tel1.Size = New System.Drawing.Size(188, 26)
        '
        Me.Label_Tel2.Location = New System.Drawing.Point(512, 182)
        Me.Label_Tel2.Size = New System.Drawing.Size(100, 26)
        Me.Label_Tel2.Text = "تلفن دوم:"
        '
        Me.Tel2.Location = New System.Drawing.Point(320, 182)
        Me.Tel2.MaxLength = 11
        Me.Tel2.Name = "Tel2"
        Me.Tel2.Size = New System.Drawing.Size(188, 26)
        '
        Me.Label_Email.Location = New System.Drawing.Point(204, 182)
        Me.Label_Email.Size = New System.Drawing.Size(100, 26)
        Me.Label_Email.Text = "ایمیل:"
        '
        Me.Email_Contacts.Location = New System.Drawing.Point(12, 182)
        Me.Email_Contacts.MaxLength = 50
        Me.Email_Contacts.Name = "Email_Contacts"
        Me.Email_Contacts.Size = New System.Drawing.Size(188, 26)
        '
        Me.Z_ADD1.Location = New System.Drawing.Point(12, 214)
        Me.Z_ADD1.Name = "Z_ADD1"
        Me.Z_ADD1.Noe_Map = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contacts
        Me.Z_ADD1.Size = New System.Drawing.Size(600, 30)
        '
        Me.Code_SL_City.Caption = "شهر:"
        Me.Code_SL_City.Location = New System.Drawing.Point(312, 250)
        Me.Code_SL_City.Name = "Code_SL_City"
        Me.Code_SL_City.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.City_C
        Me.Code_SL_City.Size = New System.Drawing.Size(296, 32)
        '
        Me.Code_SL_Madrak.Caption = "مدرک:"
        Me.Code_SL_Madrak.Location = New System.Drawing.Point(12, 250)
        Me.Code_SL_Madrak.Name = "Code_SL_Madrak"
        Me.Code_SL_Madrak.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Madrak
        Me.Code_SL_Madrak.Size = New System.Drawing.Size(296, 32)
        '
        Me.Code_SL_Jop.Caption = "شغل:"
        Me.Code_SL_Jop.Location = New System.Drawing.Point(312, 286)
        Me.Code_SL_Jop.Name = "Code_SL_Jop"
        Me.Code_SL_Jop.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Jop_C
        Me.Code_SL_Jop.Size = New System.Drawing.Size(296, 32)
        '
        Me.Code_SL_Grade.Caption = "جایگاه:"
        Me.Code_SL_Grade.Location = New System.Drawing.Point(12, 286)
        Me.Code_SL_Grade.Name = "Code_SL_Grade"
        Me.Code_SL_Grade.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Jygah_shaghli
        Me.Code_SL_Grade.Size = New System.Drawing.Size(296, 32)
        '
        Me.Code_SL_First_C.Caption = "آشنایی:"
        Me.Code_SL_First_C.Location = New System.Drawing.Point(312, 322)
        Me.Code_SL_First_C.Name = "Code_SL_First_C"
        Me.Code_SL_First_C.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Gheshre_Aval
        Me.Code_SL_First_C.Size = New System.Drawing.Size(296, 32)
        '
        Me.Code_SL_Tamas_C.Caption = "ارتباط:"
        Me.Code_SL_Tamas_C.Location = New System.Drawing.Point(12, 322)
        Me.Code_SL_Tamas_C.Name = "Code_SL_Tamas_C"
        Me.Code_SL_Tamas_C.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Tamas_Ba_C
        Me.Code_SL_Tamas_C.Size = New System.Drawing.Size(296, 32)
        '
        Me.Label_Noe.Location = New System.Drawing.Point(512, 360)
        Me.Label_Noe.Size = New System.Drawing.Size(100, 26)
        Me.Label_Noe.Text = "نوع قیمت:"
        '
        Me.Noe_Price.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Noe_Price.Items.AddRange(New Object() {"قیمت 1", "قیمت 2", "قیمت 3"})
        Me.Noe_Price.Location = New System.Drawing.Point(320, 358)
        Me.Noe_Price.Name = "Noe_Price"
        Me.Noe_Price.Size = New System.Drawing.Size(188, 28)
        '
        Me.Label_Etebar.Location = New System.Drawing.Point(204, 360)
        Me.Label_Etebar.Size = New System.Drawing.Size(100, 26)
        Me.Label_Etebar.Text = "اعتبار:"
        '
        Me.Price_Etebar.Location = New System.Drawing.Point(12, 360)
        Me.Price_Etebar.MaxLength = 15
        Me.Price_Etebar.Name = "Price_Etebar"
        Me.Price_Etebar.Size = New System.Drawing.Size(188, 26)
        Me.Price_Etebar.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_Number
        '
        Me.Label_Meli.Location = New System.Drawing.Point(512, 394)
        Me.Label_Meli.Size = New System.Drawing.Size(100, 26)
        Me.Label_Meli.Text = "کد ملی:"
        '
        Me.Code_Meli.Location = New System.Drawing.Point(320, 394)
        Me.Code_Meli.MaxLength = 10
        Me.Code_Meli.Name = "Code_Meli"
        Me.Code_Meli.Size = New System.Drawing.Size(188, 26)
        '
        Me.Code_Contacts_Moaref.Caption = "معرف:"
        Me.Code_Contacts_Moaref.Location = New System.Drawing.Point(12, 428)
        Me.Code_Contacts_Moaref.Name = "Code_Contacts_Moaref"
        Me.Code_Contacts_Moaref.Name_Code = "Code_Contacts"
        Me.Code_Contacts_Moaref.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Code_Contacts_Moaref.Name_Table = "C_Contacts"
        Me.Code_Contacts_Moaref.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contact
        Me.Code_Contacts_Moaref.Size = New System.Drawing.Size(596, 32)
        '
        Me.Label_Matn.Location = New System.Drawing.Point(512, 466)
        Me.Label_Matn.Size = New System.Drawing.Size(100, 26)
        Me.Label_Matn.Text = "توضیحات:"
        '
        Me.Matn_Contacts.Location = New System.Drawing.Point(12, 466)
        Me.Matn_Contacts.MaxLength = 250
        Me.Matn_Contacts.Name = "Matn_Contacts"
        Me.Matn_Contacts.Size = New System.Drawing.Size(496, 60)
        Me.Matn_Contacts.Multiline = True
        '
        Me.CmdSave.Location = New System.Drawing.Point(498, 538)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(110, 34)
        Me.CmdSave.Text = "ذخيره"
        '
        Me.CmdExit.Location = New System.Drawing.Point(382, 538)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(110, 34)
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        Me.cmdProfile.Location = New System.Drawing.Point(12, 538)
        Me.cmdProfile.Name = "cmdProfile"
        Me.cmdProfile.Size = New System.Drawing.Size(110, 34)
        Me.cmdProfile.Text = "کارتکس"
        '
        'frm_C_Contacts
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(620, 584)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Z_User_Combo1, Me.Label_Code, Me.Code_Contacts, Me.Label_Onvan, Me.Onvan, Me.Label_Name, Me.Name_Contacts, Me.Label_Fame, Me.Fame_Contacts, Me.Label_Company, Me.Name_Company, Me.Label_Date,
            Me.Date_Tavalod, Me.Label_Mobile, Me.Mobile, Me.Label_Tel1, Me.Tel1, Me.Label_Tel2, Me.Tel2, Me.Label_Email, Me.Email_Contacts, Me.Z_ADD1, Me.Code_SL_City, Me.Code_SL_Madrak, Me.Code_SL_Jop, Me.Code_SL_Grade, Me.Code_SL_First_C, Me.Code_SL_Tamas_C, Me.Label_Noe, Me.Noe_Price, Me.Label_Etebar, Me.Price_Etebar, Me.Label_Meli, Me.Code_Meli, Me.Code_Contacts_Moaref, Me.Label_Matn, Me.Matn_Contacts, Me.CmdSave, Me.CmdExit, Me.cmdProfile})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frm_C_Contacts"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "مخاطب"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Label_Code As System.Windows.Forms.Label
    Friend WithEvents Code_Contacts As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Onvan As System.Windows.Forms.Label
    Friend WithEvents Onvan As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Name As System.Windows.Forms.Label
    Friend WithEvents Name_Contacts As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Fame As System.Windows.Forms.Label
    Friend WithEvents Fame_Contacts As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Company As System.Windows.Forms.Label
    Friend WithEvents Name_Company As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Date As System.Windows.Forms.Label
    Friend WithEvents Date_Tavalod As CRM.Z_Date
    Friend WithEvents Label_Mobile As System.Windows.Forms.Label
    Friend WithEvents Mobile As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Tel1 As System.Windows.Forms.Label
    Friend WithEvents Tel1 As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Tel2 As System.Windows.Forms.Label
    Friend WithEvents Tel2 As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Email As System.Windows.Forms.Label
    Friend WithEvents Email_Contacts As RALVELIN.Tools.Textbox
    Friend WithEvents Z_ADD1 As Z_ADD
    Friend WithEvents Code_SL_City As CRM.Z_Select
    Friend WithEvents Code_SL_Madrak As CRM.Z_Select
    Friend WithEvents Code_SL_Jop As CRM.Z_Select
    Friend WithEvents Code_SL_Grade As CRM.Z_Select
    Friend WithEvents Code_SL_First_C As CRM.Z_Select
    Friend WithEvents Code_SL_Tamas_C As CRM.Z_Select
    Friend WithEvents Label_Noe As System.Windows.Forms.Label
    Friend WithEvents Noe_Price As RALVELIN.Tools.ComboBox
    Friend WithEvents Label_Etebar As System.Windows.Forms.Label
    Friend WithEvents Price_Etebar As RALVELIN.Tools.Textbox
    Friend WithEvents Label_Meli As System.Windows.Forms.Label
    Friend WithEvents Code_Meli As RALVELIN.Tools.Textbox
    Friend WithEvents Code_Contacts_Moaref As CRM.Z_SH
    Friend WithEvents Label_Matn As System.Windows.Forms.Label
    Friend WithEvents Matn_Contacts As RALVELIN.Tools.Textbox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdProfile As System.Windows.Forms.Button
End Class
