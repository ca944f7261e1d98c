<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_RPT_Contact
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CHB_Etebar = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Camp = New CRM.Z_SH()
        Me.ZZ_Moaref = New CRM.Z_SH()
        Me.ZZ_Contact = New CRM.Z_SH()
        Me.CHB_Camps = New RALVELIN.Tools.Checkbox()
        Me.CHB_Moarefs = New RALVELIN.Tools.Checkbox()
        Me.CHB_Groh = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Groh = New RALVELIN.Tools.Z_Groh()
        Me.CHB_Social = New RALVELIN.Tools.Checkbox()
        Me.CHB_Contact = New RALVELIN.Tools.Checkbox()
        Me.CHB_City = New RALVELIN.Tools.Checkbox()
        Me.CHB_Name = New RALVELIN.Tools.Checkbox()
        Me.CHB_Jop = New RALVELIN.Tools.Checkbox()
        Me.ZZ_First = New CRM.Z_Select_Report()
        Me.CHB_Grade = New RALVELIN.Tools.Checkbox()
        Me.CHB_First = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Name = New RALVELIN.Tools.Textbox()
        Me.ZZ_Madrak = New CRM.Z_Select_Report()
        Me.ZZ_Noe = New RALVELIN.Tools.ComboBox()
        Me.CHB_Tamas = New RALVELIN.Tools.Checkbox()
        Me.CHB_Madrak = New RALVELIN.Tools.Checkbox()
        Me.ZZ_City = New CRM.Z_Select_Report()
        Me.CHB_Noe = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Grade = New CRM.Z_Select_Report()
        Me.ZZ_Social = New CRM.Z_Select_Report()
        Me.ZZ_Jop = New CRM.Z_Select_Report()
        Me.ZZ_Tamas = New CRM.Z_Select_Report()
        Me.ZZ_Etebar1 = New RALVELIN.Tools.Textbox()
        Me.lblaz_Etebar = New System.Windows.Forms.Label()
        Me.ZZ_Etebar2 = New RALVELIN.Tools.Textbox()
        Me.lblTa_Etebar = New System.Windows.Forms.Label()
        Me.ZZ_Star1 = New RALVELIN.Tools.Textbox()
        Me.lblAz_Star = New System.Windows.Forms.Label()
        Me.CHB_Date_T = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Star2 = New RALVELIN.Tools.Textbox()
        Me.lblTa_Star = New System.Windows.Forms.Label()
        Me.lblAz_T = New System.Windows.Forms.Label()
        Me.CHB_Star = New RALVELIN.Tools.Checkbox()
        Me.lblTa_T = New System.Windows.Forms.Label()
        Me.lblAz_F = New System.Windows.Forms.Label()
        Me.lblTa_F = New System.Windows.Forms.Label()
        Me.CHB_Date_F = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Date_T2 = New CRM.Z_Date()
        Me.ZZ_Date_T1 = New CRM.Z_Date()
        Me.ZZ_Date_F1 = New CRM.Z_Date()
        Me.ZZ_Date_F2 = New CRM.Z_Date()
        Me.CHB_Kol = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Kol1 = New RALVELIN.Tools.Textbox()
        Me.lblAz_Kol = New System.Windows.Forms.Label()
        Me.ZZ_Kol2 = New RALVELIN.Tools.Textbox()
        Me.lblta_Kol = New System.Windows.Forms.Label()
        Me.CHB_Mande = New RALVELIN.Tools.Checkbox()
        Me.ZZ_Mande1 = New RALVELIN.Tools.Textbox()
        Me.lblAz_Mande = New System.Windows.Forms.Label()
        Me.ZZ_Mande2 = New RALVELIN.Tools.Textbox()
        Me.lblTa_Mande = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.CHB_Etebar)
        Me.Panel1.Controls.Add(Me.ZZ_Camp)
        Me.Panel1.Controls.Add(Me.ZZ_Moaref)
        Me.Panel1.Controls.Add(Me.ZZ_Contact)
        Me.Panel1.Controls.Add(Me.CHB_Camps)
        Me.Panel1.Controls.Add(Me.CHB_Moarefs)
        Me.Panel1.Controls.Add(Me.CHB_Groh)
        Me.Panel1.Controls.Add(Me.ZZ_Groh)
        Me.Panel1.Controls.Add(Me.CHB_Social)
        Me.Panel1.Controls.Add(Me.CHB_Contact)
        Me.Panel1.Controls.Add(Me.CHB_City)
        Me.Panel1.Controls.Add(Me.CHB_Name)
        Me.Panel1.Controls.Add(Me.CHB_Jop)
        Me.Panel1.Controls.Add(Me.ZZ_First)
        Me.Panel1.Controls.Add(Me.CHB_Grade)
        Me.Panel1.Controls.Add(Me.CHB_First)
        Me.Panel1.Controls.Add(Me.ZZ_Name)
        Me.Panel1.Controls.Add(Me.ZZ_Madrak)
        Me.Panel1.Controls.Add(Me.ZZ_Noe)
        Me.Panel1.Controls.Add(Me.CHB_Tamas)
        Me.Panel1.Controls.Add(Me.CHB_Madrak)
        Me.Panel1.Controls.Add(Me.ZZ_City)
        Me.Panel1.Controls.Add(Me.CHB_Noe)
        Me.Panel1.Controls.Add(Me.ZZ_Grade)
        Me.Panel1.Controls.Add(Me.ZZ_Social)
        Me.Panel1.Controls.Add(Me.ZZ_Jop)
        Me.Panel1.Controls.Add(Me.ZZ_Tamas)
        Me.Panel1.Controls.Add(Me.ZZ_Etebar1)
        Me.Panel1.Controls.Add(Me.lblaz_Etebar)
        Me.Panel1.Controls.Add(Me.ZZ_Etebar2)
        Me.Panel1.Controls.Add(Me.lblTa_Etebar)
        Me.Panel1.Controls.Add(Me.ZZ_Star1)
        Me.Panel1.Controls.Add(Me.lblAz_Star)
        Me.Panel1.Controls.Add(Me.CHB_Date_T)
        Me.Panel1.Controls.Add(Me.ZZ_Star2)
        Me.Panel1.Controls.Add(Me.lblTa_Star)
        Me.Panel1.Controls.Add(Me.lblAz_T)
        Me.Panel1.Controls.Add(Me.CHB_Star)
        Me.Panel1.Controls.Add(Me.lblTa_T)
        Me.Panel1.Controls.Add(Me.lblAz_F)
        Me.Panel1.Controls.Add(Me.lblTa_F)
        Me.Panel1.Controls.Add(Me.CHB_Date_F)
        Me.Panel1.Controls.Add(Me.ZZ_Date_T2)
        Me.Panel1.Controls.Add(Me.ZZ_Date_T1)
        Me.Panel1.Controls.Add(Me.ZZ_Date_F1)
        Me.Panel1.Controls.Add(Me.ZZ_Date_F2)
        Me.Panel1.Controls.Add(Me.CHB_Kol)
        Me.Panel1.Controls.Add(Me.ZZ_Kol1)
        Me.Panel1.Controls.Add(Me.lblAz_Kol)
        Me.Panel1.Controls.Add(Me.ZZ_Kol2)
        Me.Panel1.Controls.Add(Me.lblta_Kol)
        Me.Panel1.Controls.Add(Me.CHB_Mande)
        Me.Panel1.Controls.Add(Me.ZZ_Mande1)
        Me.Panel1.Controls.Add(Me.lblAz_Mande)
        Me.Panel1.Controls.Add(Me.ZZ_Mande2)
        Me.Panel1.Controls.Add(Me.lblTa_Mande)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(475, 631)
        Me.Panel1.TabIndex = 0
        '
        'CHB_Etebar
        '
        Me.CHB_Etebar.AutoSize = True
        Me.CHB_Etebar.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Etebar.IS_NextFocus = True
        Me.CHB_Etebar.Location = New System.Drawing.Point(354, 766)
        Me.CHB_Etebar.Name = "CHB_Etebar"
        Me.CHB_Etebar.Size = New System.Drawing.Size(96, 33)
        Me.CHB_Etebar.TabIndex = 35
        Me.CHB_Etebar.Text = "مبلغ اعتبار:"
        Me.CHB_Etebar.UseVisualStyleBackColor = False
        '
        'ZZ_Camp
        '
        Me.ZZ_Camp.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Camp.Caption = ""
        Me.ZZ_Camp.Enabled = False
        Me.ZZ_Camp.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Camp.ID = "0"
        Me.ZZ_Camp.IS_NextFocus = True
        Me.ZZ_Camp.Kala_NoeCode = 0
        Me.ZZ_Camp.Location = New System.Drawing.Point(8, 476)
        Me.ZZ_Camp.Name = "ZZ_Camp"
        Me.ZZ_Camp.Name_Code = "Code_Campaign"
        Me.ZZ_Camp.Name_Name = "Name_Campaign"
        Me.ZZ_Camp.Name_Table = "C_Campaign"
        Me.ZZ_Camp.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Campaign
        Me.ZZ_Camp.NoeCode = 0
        Me.ZZ_Camp.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Camp.SQL = Nothing
        Me.ZZ_Camp.TabIndex = 21
        Me.ZZ_Camp.Value = CType(0, Long)
        '
        'ZZ_Moaref
        '
        Me.ZZ_Moaref.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Moaref.Caption = ""
        Me.ZZ_Moaref.Enabled = False
        Me.ZZ_Moaref.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Moaref.ID = "0"
        Me.ZZ_Moaref.IS_NextFocus = True
        Me.ZZ_Moaref.Kala_NoeCode = 0
        Me.ZZ_Moaref.Location = New System.Drawing.Point(8, 428)
        Me.ZZ_Moaref.Name = "ZZ_Moaref"
        Me.ZZ_Moaref.Name_Code = "Code_Contacts"
        Me.ZZ_Moaref.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Moaref.Name_Table = "C_Contacts"
        Me.ZZ_Moaref.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contacts
        Me.ZZ_Moaref.NoeCode = 0
        Me.ZZ_Moaref.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Moaref.SQL = Nothing
        Me.ZZ_Moaref.TabIndex = 19
        Me.ZZ_Moaref.Value = CType(0, Long)
        '
        'ZZ_Contact
        '
        Me.ZZ_Contact.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Contact.Caption = ""
        Me.ZZ_Contact.Enabled = False
        Me.ZZ_Contact.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Contact.ID = "0"
        Me.ZZ_Contact.IS_NextFocus = True
        Me.ZZ_Contact.Kala_NoeCode = 0
        Me.ZZ_Contact.Location = New System.Drawing.Point(8, 5)
        Me.ZZ_Contact.Name = "ZZ_Contact"
        Me.ZZ_Contact.Name_Code = "Code_Contacts"
        Me.ZZ_Contact.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.ZZ_Contact.Name_Table = "C_Contacts"
        Me.ZZ_Contact.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.Contacts
        Me.ZZ_Contact.NoeCode = 0
        Me.ZZ_Contact.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Contact.SQL = Nothing
        Me.ZZ_Contact.TabIndex = 1
        Me.ZZ_Contact.Value = CType(0, Long)
        '
        'CHB_Camps
        '
        Me.CHB_Camps.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Camps.IS_NextFocus = True
        Me.CHB_Camps.Location = New System.Drawing.Point(304, 478)
        Me.CHB_Camps.Name = "CHB_Camps"
        Me.CHB_Camps.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Camps.TabIndex = 20
        Me.CHB_Camps.Text = "کمپین:"
        Me.CHB_Camps.UseVisualStyleBackColor = False
        '
        'CHB_Moarefs
        '
        Me.CHB_Moarefs.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Moarefs.IS_NextFocus = True
        Me.CHB_Moarefs.Location = New System.Drawing.Point(304, 430)
        Me.CHB_Moarefs.Name = "CHB_Moarefs"
        Me.CHB_Moarefs.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Moarefs.TabIndex = 18
        Me.CHB_Moarefs.Text = "معرف:"
        Me.CHB_Moarefs.UseVisualStyleBackColor = False
        '
        'CHB_Groh
        '
        Me.CHB_Groh.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Groh.IS_NextFocus = True
        Me.CHB_Groh.Location = New System.Drawing.Point(302, 334)
        Me.CHB_Groh.Name = "CHB_Groh"
        Me.CHB_Groh.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Groh.TabIndex = 14
        Me.CHB_Groh.Text = "گروه:"
        Me.CHB_Groh.UseVisualStyleBackColor = False
        '
        'ZZ_Groh
        '
        Me.ZZ_Groh.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Groh.Caption = "گروه:"
        Me.ZZ_Groh.Caption_Visible = False
        Me.ZZ_Groh.Enabled = False
        Me.ZZ_Groh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Groh.Get_Funtcion = "Get_G_Groh(@)"
        Me.ZZ_Groh.ID = ""
        Me.ZZ_Groh.IS_NextFocus = True
        Me.ZZ_Groh.Location = New System.Drawing.Point(8, 332)
        Me.ZZ_Groh.Name = "ZZ_Groh"
        Me.ZZ_Groh.Noe_List = 0
        Me.ZZ_Groh.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Groh.TabIndex = 15
        Me.ZZ_Groh.Value = ""
        Me.ZZ_Groh.zCode_C_GH = "Code_GH"
        Me.ZZ_Groh.zName_Table = "G_Groh"
        '
        'CHB_Social
        '
        Me.CHB_Social.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Social.IS_NextFocus = True
        Me.CHB_Social.Location = New System.Drawing.Point(302, 574)
        Me.CHB_Social.Name = "CHB_Social"
        Me.CHB_Social.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Social.TabIndex = 24
        Me.CHB_Social.Text = "شبکه های اجتماعی:"
        Me.CHB_Social.UseVisualStyleBackColor = False
        '
        'CHB_Contact
        '
        Me.CHB_Contact.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Contact.IS_NextFocus = True
        Me.CHB_Contact.Location = New System.Drawing.Point(304, 8)
        Me.CHB_Contact.Name = "CHB_Contact"
        Me.CHB_Contact.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Contact.TabIndex = 0
        Me.CHB_Contact.Text = "مخاطب:"
        Me.CHB_Contact.UseVisualStyleBackColor = False
        '
        'CHB_City
        '
        Me.CHB_City.BackColor = System.Drawing.Color.Transparent
        Me.CHB_City.IS_NextFocus = True
        Me.CHB_City.Location = New System.Drawing.Point(304, 146)
        Me.CHB_City.Name = "CHB_City"
        Me.CHB_City.Size = New System.Drawing.Size(146, 31)
        Me.CHB_City.TabIndex = 6
        Me.CHB_City.Text = "شهر:"
        Me.CHB_City.UseVisualStyleBackColor = False
        '
        'CHB_Name
        '
        Me.CHB_Name.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Name.IS_NextFocus = True
        Me.CHB_Name.Location = New System.Drawing.Point(304, 54)
        Me.CHB_Name.Name = "CHB_Name"
        Me.CHB_Name.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Name.TabIndex = 2
        Me.CHB_Name.Text = "نام مخاطب:"
        Me.CHB_Name.UseVisualStyleBackColor = False
        '
        'CHB_Jop
        '
        Me.CHB_Jop.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Jop.IS_NextFocus = True
        Me.CHB_Jop.Location = New System.Drawing.Point(304, 192)
        Me.CHB_Jop.Name = "CHB_Jop"
        Me.CHB_Jop.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Jop.TabIndex = 8
        Me.CHB_Jop.Text = "شغل:"
        Me.CHB_Jop.UseVisualStyleBackColor = False
        '
        'ZZ_First
        '
        Me.ZZ_First.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_First.Caption = "نحوه آشنایی:"
        Me.ZZ_First.Enabled = False
        Me.ZZ_First.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_First.IS_NextFocus = True
        Me.ZZ_First.Location = New System.Drawing.Point(8, 284)
        Me.ZZ_First.Name = "ZZ_First"
        Me.ZZ_First.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Gheshre_Aval
        Me.ZZ_First.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_First.SQL_Filter = Nothing
        Me.ZZ_First.TabIndex = 13
        '
        'CHB_Grade
        '
        Me.CHB_Grade.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Grade.IS_NextFocus = True
        Me.CHB_Grade.Location = New System.Drawing.Point(304, 238)
        Me.CHB_Grade.Name = "CHB_Grade"
        Me.CHB_Grade.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Grade.TabIndex = 10
        Me.CHB_Grade.Text = "گرید:"
        Me.CHB_Grade.UseVisualStyleBackColor = False
        '
        'CHB_First
        '
        Me.CHB_First.BackColor = System.Drawing.Color.Transparent
        Me.CHB_First.IS_NextFocus = True
        Me.CHB_First.Location = New System.Drawing.Point(304, 286)
        Me.CHB_First.Name = "CHB_First"
        Me.CHB_First.Size = New System.Drawing.Size(146, 33)
        Me.CHB_First.TabIndex = 12
        Me.CHB_First.Text = "نحوه آشنایی:"
        Me.CHB_First.UseVisualStyleBackColor = False
        '
        'ZZ_Name
        '
        Me.ZZ_Name.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Name.Enabled = False
        Me.ZZ_Name.IS_NextFocus = True
        Me.ZZ_Name.IS_No_Clear = False
        Me.ZZ_Name.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Name.IS_Validate = False
        Me.ZZ_Name.Location = New System.Drawing.Point(8, 51)
        Me.ZZ_Name.MaxLength = 200
        Me.ZZ_Name.Name = "ZZ_Name"
        Me.ZZ_Name.Size = New System.Drawing.Size(291, 36)
        Me.ZZ_Name.TabIndex = 3
        Me.ZZ_Name.Value = ""
        '
        'ZZ_Madrak
        '
        Me.ZZ_Madrak.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Madrak.Caption = "مدرک تحصیلی:"
        Me.ZZ_Madrak.Enabled = False
        Me.ZZ_Madrak.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Madrak.IS_NextFocus = True
        Me.ZZ_Madrak.Location = New System.Drawing.Point(8, 97)
        Me.ZZ_Madrak.Name = "ZZ_Madrak"
        Me.ZZ_Madrak.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Madrak
        Me.ZZ_Madrak.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Madrak.SQL_Filter = Nothing
        Me.ZZ_Madrak.TabIndex = 5
        '
        'ZZ_Noe
        '
        Me.ZZ_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZZ_Noe.Enabled = False
        Me.ZZ_Noe.FormattingEnabled = True
        Me.ZZ_Noe.IS_NextFocus = True
        Me.ZZ_Noe.Items.AddRange(New Object() {"قیمت جزء", "قیمت ویژه", "قیمت کلی", "قیمت متفرقه"})
        Me.ZZ_Noe.Location = New System.Drawing.Point(8, 380)
        Me.ZZ_Noe.Name = "ZZ_Noe"
        Me.ZZ_Noe.Size = New System.Drawing.Size(291, 37)
        Me.ZZ_Noe.TabIndex = 17
        Me.ZZ_Noe.Value = -1
        '
        'CHB_Tamas
        '
        Me.CHB_Tamas.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Tamas.IS_NextFocus = True
        Me.CHB_Tamas.Location = New System.Drawing.Point(302, 526)
        Me.CHB_Tamas.Name = "CHB_Tamas"
        Me.CHB_Tamas.Size = New System.Drawing.Size(148, 33)
        Me.CHB_Tamas.TabIndex = 22
        Me.CHB_Tamas.Text = "شیوه ترجیحی تماس:"
        Me.CHB_Tamas.UseVisualStyleBackColor = False
        '
        'CHB_Madrak
        '
        Me.CHB_Madrak.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Madrak.IS_NextFocus = True
        Me.CHB_Madrak.Location = New System.Drawing.Point(304, 100)
        Me.CHB_Madrak.Name = "CHB_Madrak"
        Me.CHB_Madrak.Size = New System.Drawing.Size(146, 31)
        Me.CHB_Madrak.TabIndex = 4
        Me.CHB_Madrak.Text = "مدرک تحصیلی:"
        Me.CHB_Madrak.UseVisualStyleBackColor = False
        '
        'ZZ_City
        '
        Me.ZZ_City.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_City.Caption = "شهر:"
        Me.ZZ_City.Enabled = False
        Me.ZZ_City.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_City.IS_NextFocus = True
        Me.ZZ_City.Location = New System.Drawing.Point(8, 143)
        Me.ZZ_City.Name = "ZZ_City"
        Me.ZZ_City.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.City_C
        Me.ZZ_City.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_City.SQL_Filter = Nothing
        Me.ZZ_City.TabIndex = 7
        '
        'CHB_Noe
        '
        Me.CHB_Noe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Noe.IS_NextFocus = True
        Me.CHB_Noe.Location = New System.Drawing.Point(304, 382)
        Me.CHB_Noe.Name = "CHB_Noe"
        Me.CHB_Noe.Size = New System.Drawing.Size(146, 33)
        Me.CHB_Noe.TabIndex = 16
        Me.CHB_Noe.Text = "نوع مشتری:"
        Me.CHB_Noe.UseVisualStyleBackColor = False
        '
        'ZZ_Grade
        '
        Me.ZZ_Grade.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Grade.Caption = "گرید:"
        Me.ZZ_Grade.Enabled = False
        Me.ZZ_Grade.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Grade.IS_NextFocus = True
        Me.ZZ_Grade.Location = New System.Drawing.Point(8, 236)
        Me.ZZ_Grade.Name = "ZZ_Grade"
        Me.ZZ_Grade.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Jygah_shaghli
        Me.ZZ_Grade.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Grade.SQL_Filter = Nothing
        Me.ZZ_Grade.TabIndex = 11
        '
        'ZZ_Social
        '
        Me.ZZ_Social.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Social.Caption = "شیوه ترجیحی تماس:"
        Me.ZZ_Social.Enabled = False
        Me.ZZ_Social.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Social.IS_NextFocus = True
        Me.ZZ_Social.Location = New System.Drawing.Point(8, 572)
        Me.ZZ_Social.Name = "ZZ_Social"
        Me.ZZ_Social.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Social_Net
        Me.ZZ_Social.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Social.SQL_Filter = Nothing
        Me.ZZ_Social.TabIndex = 25
        '
        'ZZ_Jop
        '
        Me.ZZ_Jop.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Jop.Caption = "شغل:"
        Me.ZZ_Jop.Enabled = False
        Me.ZZ_Jop.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Jop.IS_NextFocus = True
        Me.ZZ_Jop.Location = New System.Drawing.Point(8, 189)
        Me.ZZ_Jop.Name = "ZZ_Jop"
        Me.ZZ_Jop.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Jop_C
        Me.ZZ_Jop.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Jop.SQL_Filter = Nothing
        Me.ZZ_Jop.TabIndex = 9
        '
        'ZZ_Tamas
        '
        Me.ZZ_Tamas.BackColor = System.Drawing.Color.Transparent
        Me.ZZ_Tamas.Caption = "شیوه ترجیحی تماس:"
        Me.ZZ_Tamas.Enabled = False
        Me.ZZ_Tamas.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Tamas.IS_NextFocus = True
        Me.ZZ_Tamas.Location = New System.Drawing.Point(8, 524)
        Me.ZZ_Tamas.Name = "ZZ_Tamas"
        Me.ZZ_Tamas.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Tamas_Ba_C
        Me.ZZ_Tamas.Size = New System.Drawing.Size(298, 36)
        Me.ZZ_Tamas.SQL_Filter = Nothing
        Me.ZZ_Tamas.TabIndex = 23
        '
        'ZZ_Etebar1
        '
        Me.ZZ_Etebar1.Enabled = False
        Me.ZZ_Etebar1.IS_NextFocus = True
        Me.ZZ_Etebar1.IS_No_Clear = False
        Me.ZZ_Etebar1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Etebar1.IS_Validate = True
        Me.ZZ_Etebar1.Location = New System.Drawing.Point(169, 764)
        Me.ZZ_Etebar1.MaxLength = 8
        Me.ZZ_Etebar1.Name = "ZZ_Etebar1"
        Me.ZZ_Etebar1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Etebar1.TabIndex = 36
        Me.ZZ_Etebar1.Text = "0"
        Me.ZZ_Etebar1.Value = "0"
        '
        'lblaz_Etebar
        '
        Me.lblaz_Etebar.AutoSize = True
        Me.lblaz_Etebar.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_Etebar.Enabled = False
        Me.lblaz_Etebar.Location = New System.Drawing.Point(308, 768)
        Me.lblaz_Etebar.Name = "lblaz_Etebar"
        Me.lblaz_Etebar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_Etebar.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_Etebar.TabIndex = 416
        Me.lblaz_Etebar.Text = "از"
        '
        'ZZ_Etebar2
        '
        Me.ZZ_Etebar2.Enabled = False
        Me.ZZ_Etebar2.IS_NextFocus = True
        Me.ZZ_Etebar2.IS_No_Clear = False
        Me.ZZ_Etebar2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Etebar2.IS_Validate = True
        Me.ZZ_Etebar2.Location = New System.Drawing.Point(9, 764)
        Me.ZZ_Etebar2.MaxLength = 9
        Me.ZZ_Etebar2.Name = "ZZ_Etebar2"
        Me.ZZ_Etebar2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Etebar2.TabIndex = 37
        Me.ZZ_Etebar2.Text = "99999999"
        Me.ZZ_Etebar2.Value = "99999999"
        '
        'lblTa_Etebar
        '
        Me.lblTa_Etebar.AutoSize = True
        Me.lblTa_Etebar.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Etebar.Enabled = False
        Me.lblTa_Etebar.Location = New System.Drawing.Point(146, 768)
        Me.lblTa_Etebar.Name = "lblTa_Etebar"
        Me.lblTa_Etebar.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Etebar.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Etebar.TabIndex = 417
        Me.lblTa_Etebar.Text = "تا"
        '
        'ZZ_Star1
        '
        Me.ZZ_Star1.Enabled = False
        Me.ZZ_Star1.IS_NextFocus = True
        Me.ZZ_Star1.IS_No_Clear = False
        Me.ZZ_Star1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Star1.IS_Validate = True
        Me.ZZ_Star1.Location = New System.Drawing.Point(169, 716)
        Me.ZZ_Star1.MaxLength = 8
        Me.ZZ_Star1.Name = "ZZ_Star1"
        Me.ZZ_Star1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Star1.TabIndex = 33
        Me.ZZ_Star1.Text = "0"
        Me.ZZ_Star1.Value = "0"
        '
        'lblAz_Star
        '
        Me.lblAz_Star.AutoSize = True
        Me.lblAz_Star.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Star.Enabled = False
        Me.lblAz_Star.Location = New System.Drawing.Point(308, 720)
        Me.lblAz_Star.Name = "lblAz_Star"
        Me.lblAz_Star.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Star.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Star.TabIndex = 411
        Me.lblAz_Star.Text = "از"
        '
        'CHB_Date_T
        '
        Me.CHB_Date_T.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_T.IS_NextFocus = True
        Me.CHB_Date_T.Location = New System.Drawing.Point(338, 622)
        Me.CHB_Date_T.Name = "CHB_Date_T"
        Me.CHB_Date_T.Size = New System.Drawing.Size(112, 33)
        Me.CHB_Date_T.TabIndex = 26
        Me.CHB_Date_T.Text = "تاریخ تولد:"
        Me.CHB_Date_T.UseVisualStyleBackColor = False
        '
        'ZZ_Star2
        '
        Me.ZZ_Star2.Enabled = False
        Me.ZZ_Star2.IS_NextFocus = True
        Me.ZZ_Star2.IS_No_Clear = False
        Me.ZZ_Star2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Star2.IS_Validate = True
        Me.ZZ_Star2.Location = New System.Drawing.Point(9, 716)
        Me.ZZ_Star2.MaxLength = 9
        Me.ZZ_Star2.Name = "ZZ_Star2"
        Me.ZZ_Star2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Star2.TabIndex = 34
        Me.ZZ_Star2.Text = "5"
        Me.ZZ_Star2.Value = "5"
        '
        'lblTa_Star
        '
        Me.lblTa_Star.AutoSize = True
        Me.lblTa_Star.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Star.Enabled = False
        Me.lblTa_Star.Location = New System.Drawing.Point(146, 720)
        Me.lblTa_Star.Name = "lblTa_Star"
        Me.lblTa_Star.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Star.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Star.TabIndex = 412
        Me.lblTa_Star.Text = "تا"
        '
        'lblAz_T
        '
        Me.lblAz_T.AutoSize = True
        Me.lblAz_T.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_T.Enabled = False
        Me.lblAz_T.Location = New System.Drawing.Point(308, 624)
        Me.lblAz_T.Name = "lblAz_T"
        Me.lblAz_T.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_T.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_T.TabIndex = 409
        Me.lblAz_T.Text = "از"
        '
        'CHB_Star
        '
        Me.CHB_Star.AutoSize = True
        Me.CHB_Star.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Star.IS_NextFocus = True
        Me.CHB_Star.Location = New System.Drawing.Point(341, 718)
        Me.CHB_Star.Name = "CHB_Star"
        Me.CHB_Star.Size = New System.Drawing.Size(109, 33)
        Me.CHB_Star.TabIndex = 32
        Me.CHB_Star.Text = "تعداد ستاره:"
        Me.CHB_Star.UseVisualStyleBackColor = False
        '
        'lblTa_T
        '
        Me.lblTa_T.AutoSize = True
        Me.lblTa_T.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_T.Enabled = False
        Me.lblTa_T.Location = New System.Drawing.Point(146, 624)
        Me.lblTa_T.Name = "lblTa_T"
        Me.lblTa_T.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_T.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_T.TabIndex = 410
        Me.lblTa_T.Text = "تا"
        '
        'lblAz_F
        '
        Me.lblAz_F.AutoSize = True
        Me.lblAz_F.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_F.Enabled = False
        Me.lblAz_F.Location = New System.Drawing.Point(308, 672)
        Me.lblAz_F.Name = "lblAz_F"
        Me.lblAz_F.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_F.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_F.TabIndex = 407
        Me.lblAz_F.Text = "از"
        '
        'lblTa_F
        '
        Me.lblTa_F.AutoSize = True
        Me.lblTa_F.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_F.Enabled = False
        Me.lblTa_F.Location = New System.Drawing.Point(146, 672)
        Me.lblTa_F.Name = "lblTa_F"
        Me.lblTa_F.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_F.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_F.TabIndex = 408
        Me.lblTa_F.Text = "تا"
        '
        'CHB_Date_F
        '
        Me.CHB_Date_F.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date_F.IS_NextFocus = True
        Me.CHB_Date_F.Location = New System.Drawing.Point(323, 670)
        Me.CHB_Date_F.Name = "CHB_Date_F"
        Me.CHB_Date_F.Size = New System.Drawing.Size(127, 33)
        Me.CHB_Date_F.TabIndex = 29
        Me.CHB_Date_F.Text = "آخرین خرید:"
        Me.CHB_Date_F.UseVisualStyleBackColor = False
        '
        'ZZ_Date_T2
        '
        Me.ZZ_Date_T2.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_T2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_T2.Enabled = False
        Me.ZZ_Date_T2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_T2.IS_NextFocus = True
        Me.ZZ_Date_T2.Location = New System.Drawing.Point(9, 620)
        Me.ZZ_Date_T2.Name = "ZZ_Date_T2"
        Me.ZZ_Date_T2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_T2.TabIndex = 28
        Me.ZZ_Date_T2.Value = "1387/01/01"
        Me.ZZ_Date_T2.Z_IS_No_Roz = False
        Me.ZZ_Date_T2.z_IS_No_Sale = True
        '
        'ZZ_Date_T1
        '
        Me.ZZ_Date_T1.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_T1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_T1.Enabled = False
        Me.ZZ_Date_T1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_T1.IS_NextFocus = True
        Me.ZZ_Date_T1.Location = New System.Drawing.Point(169, 620)
        Me.ZZ_Date_T1.Name = "ZZ_Date_T1"
        Me.ZZ_Date_T1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_T1.TabIndex = 27
        Me.ZZ_Date_T1.Value = "1387/01/01"
        Me.ZZ_Date_T1.Z_IS_No_Roz = False
        Me.ZZ_Date_T1.z_IS_No_Sale = True
        '
        'ZZ_Date_F1
        '
        Me.ZZ_Date_F1.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_F1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_F1.Enabled = False
        Me.ZZ_Date_F1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_F1.IS_NextFocus = True
        Me.ZZ_Date_F1.Location = New System.Drawing.Point(169, 668)
        Me.ZZ_Date_F1.Name = "ZZ_Date_F1"
        Me.ZZ_Date_F1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_F1.TabIndex = 30
        Me.ZZ_Date_F1.Value = "1387/01/01"
        Me.ZZ_Date_F1.Z_IS_No_Roz = False
        Me.ZZ_Date_F1.z_IS_No_Sale = True
        '
        'ZZ_Date_F2
        '
        Me.ZZ_Date_F2.BackColor = System.Drawing.SystemColors.Window
        Me.ZZ_Date_F2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ZZ_Date_F2.Enabled = False
        Me.ZZ_Date_F2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ZZ_Date_F2.IS_NextFocus = True
        Me.ZZ_Date_F2.Location = New System.Drawing.Point(9, 668)
        Me.ZZ_Date_F2.Name = "ZZ_Date_F2"
        Me.ZZ_Date_F2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Date_F2.TabIndex = 31
        Me.ZZ_Date_F2.Value = "1387/01/01"
        Me.ZZ_Date_F2.Z_IS_No_Roz = False
        Me.ZZ_Date_F2.z_IS_No_Sale = True
        '
        'CHB_Kol
        '
        Me.CHB_Kol.AutoSize = True
        Me.CHB_Kol.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Kol.IS_NextFocus = True
        Me.CHB_Kol.Location = New System.Drawing.Point(352, 862)
        Me.CHB_Kol.Name = "CHB_Kol"
        Me.CHB_Kol.Size = New System.Drawing.Size(98, 33)
        Me.CHB_Kol.TabIndex = 423
        Me.CHB_Kol.Text = "مبلغ خرید:"
        Me.CHB_Kol.UseVisualStyleBackColor = False
        '
        'ZZ_Kol1
        '
        Me.ZZ_Kol1.Enabled = False
        Me.ZZ_Kol1.IS_NextFocus = True
        Me.ZZ_Kol1.IS_No_Clear = False
        Me.ZZ_Kol1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Kol1.IS_Validate = True
        Me.ZZ_Kol1.Location = New System.Drawing.Point(169, 860)
        Me.ZZ_Kol1.MaxLength = 8
        Me.ZZ_Kol1.Name = "ZZ_Kol1"
        Me.ZZ_Kol1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Kol1.TabIndex = 424
        Me.ZZ_Kol1.Text = "0"
        Me.ZZ_Kol1.Value = "0"
        '
        'lblAz_Kol
        '
        Me.lblAz_Kol.AutoSize = True
        Me.lblAz_Kol.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Kol.Enabled = False
        Me.lblAz_Kol.Location = New System.Drawing.Point(308, 864)
        Me.lblAz_Kol.Name = "lblAz_Kol"
        Me.lblAz_Kol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Kol.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Kol.TabIndex = 426
        Me.lblAz_Kol.Text = "از"
        '
        'ZZ_Kol2
        '
        Me.ZZ_Kol2.Enabled = False
        Me.ZZ_Kol2.IS_NextFocus = True
        Me.ZZ_Kol2.IS_No_Clear = False
        Me.ZZ_Kol2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Kol2.IS_Validate = True
        Me.ZZ_Kol2.Location = New System.Drawing.Point(9, 860)
        Me.ZZ_Kol2.MaxLength = 9
        Me.ZZ_Kol2.Name = "ZZ_Kol2"
        Me.ZZ_Kol2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Kol2.TabIndex = 425
        Me.ZZ_Kol2.Text = "99999999"
        Me.ZZ_Kol2.Value = "99999999"
        '
        'lblta_Kol
        '
        Me.lblta_Kol.AutoSize = True
        Me.lblta_Kol.BackColor = System.Drawing.Color.Transparent
        Me.lblta_Kol.Enabled = False
        Me.lblta_Kol.Location = New System.Drawing.Point(146, 864)
        Me.lblta_Kol.Name = "lblta_Kol"
        Me.lblta_Kol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblta_Kol.Size = New System.Drawing.Size(22, 29)
        Me.lblta_Kol.TabIndex = 427
        Me.lblta_Kol.Text = "تا"
        '
        'CHB_Mande
        '
        Me.CHB_Mande.AutoSize = True
        Me.CHB_Mande.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Mande.IS_NextFocus = True
        Me.CHB_Mande.Location = New System.Drawing.Point(350, 814)
        Me.CHB_Mande.Name = "CHB_Mande"
        Me.CHB_Mande.Size = New System.Drawing.Size(100, 33)
        Me.CHB_Mande.TabIndex = 418
        Me.CHB_Mande.Text = "مبلغ مانده:"
        Me.CHB_Mande.UseVisualStyleBackColor = False
        '
        'ZZ_Mande1
        '
        Me.ZZ_Mande1.Enabled = False
        Me.ZZ_Mande1.IS_NextFocus = True
        Me.ZZ_Mande1.IS_No_Clear = False
        Me.ZZ_Mande1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Mande1.IS_Validate = True
        Me.ZZ_Mande1.Location = New System.Drawing.Point(169, 812)
        Me.ZZ_Mande1.MaxLength = 8
        Me.ZZ_Mande1.Name = "ZZ_Mande1"
        Me.ZZ_Mande1.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Mande1.TabIndex = 419
        Me.ZZ_Mande1.Text = "0"
        Me.ZZ_Mande1.Value = "0"
        '
        'lblAz_Mande
        '
        Me.lblAz_Mande.AutoSize = True
        Me.lblAz_Mande.BackColor = System.Drawing.Color.Transparent
        Me.lblAz_Mande.Enabled = False
        Me.lblAz_Mande.Location = New System.Drawing.Point(308, 816)
        Me.lblAz_Mande.Name = "lblAz_Mande"
        Me.lblAz_Mande.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz_Mande.Size = New System.Drawing.Size(23, 29)
        Me.lblAz_Mande.TabIndex = 421
        Me.lblAz_Mande.Text = "از"
        '
        'ZZ_Mande2
        '
        Me.ZZ_Mande2.Enabled = False
        Me.ZZ_Mande2.IS_NextFocus = True
        Me.ZZ_Mande2.IS_No_Clear = False
        Me.ZZ_Mande2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.ALL_Text
        Me.ZZ_Mande2.IS_Validate = True
        Me.ZZ_Mande2.Location = New System.Drawing.Point(9, 812)
        Me.ZZ_Mande2.MaxLength = 9
        Me.ZZ_Mande2.Name = "ZZ_Mande2"
        Me.ZZ_Mande2.Size = New System.Drawing.Size(135, 36)
        Me.ZZ_Mande2.TabIndex = 420
        Me.ZZ_Mande2.Text = "99999999"
        Me.ZZ_Mande2.Value = "99999999"
        '
        'lblTa_Mande
        '
        Me.lblTa_Mande.AutoSize = True
        Me.lblTa_Mande.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Mande.Enabled = False
        Me.lblTa_Mande.Location = New System.Drawing.Point(146, 816)
        Me.lblTa_Mande.Name = "lblTa_Mande"
        Me.lblTa_Mande.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Mande.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Mande.TabIndex = 422
        Me.lblTa_Mande.Text = "تا"
        '
        'UC_RPT_Contact
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Name = "UC_RPT_Contact"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(475, 631)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ZZ_Etebar1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblaz_Etebar As System.Windows.Forms.Label
    Friend WithEvents ZZ_Etebar2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Etebar As System.Windows.Forms.Label
    Friend WithEvents ZZ_Star1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Star As System.Windows.Forms.Label
    Friend WithEvents CHB_Date_T As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Star2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Star As System.Windows.Forms.Label
    Friend WithEvents lblAz_T As System.Windows.Forms.Label
    Friend WithEvents CHB_Star As RALVELIN.Tools.Checkbox
    Friend WithEvents lblTa_T As System.Windows.Forms.Label
    Friend WithEvents lblAz_F As System.Windows.Forms.Label
    Friend WithEvents lblTa_F As System.Windows.Forms.Label
    Friend WithEvents CHB_Date_F As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Date_T2 As CRM.Z_Date
    Friend WithEvents ZZ_Date_T1 As CRM.Z_Date
    Friend WithEvents ZZ_Date_F1 As CRM.Z_Date
    Friend WithEvents ZZ_Date_F2 As CRM.Z_Date
    Friend WithEvents CHB_Groh As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Groh As RALVELIN.Tools.Z_Groh
    Friend WithEvents CHB_Social As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Contact As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_City As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Name As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Jop As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_First As Z_Select_Report
    Friend WithEvents CHB_Grade As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_First As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Name As RALVELIN.Tools.Textbox
    Friend WithEvents ZZ_Madrak As Z_Select_Report
    Friend WithEvents ZZ_Noe As RALVELIN.Tools.ComboBox
    Friend WithEvents CHB_Tamas As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Madrak As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_City As Z_Select_Report
    Friend WithEvents CHB_Noe As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Grade As Z_Select_Report
    Friend WithEvents ZZ_Social As Z_Select_Report
    Friend WithEvents ZZ_Jop As Z_Select_Report
    Friend WithEvents ZZ_Tamas As Z_Select_Report
    Friend WithEvents CHB_Camps As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Moarefs As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Contact As CRM.Z_SH
    Friend WithEvents ZZ_Camp As CRM.Z_SH
    Friend WithEvents ZZ_Moaref As CRM.Z_SH
    Friend WithEvents CHB_Etebar As RALVELIN.Tools.Checkbox
    Friend WithEvents CHB_Mande As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Mande1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Mande As System.Windows.Forms.Label
    Friend WithEvents ZZ_Mande2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblTa_Mande As System.Windows.Forms.Label
    Friend WithEvents CHB_Kol As RALVELIN.Tools.Checkbox
    Friend WithEvents ZZ_Kol1 As RALVELIN.Tools.Textbox
    Friend WithEvents lblAz_Kol As System.Windows.Forms.Label
    Friend WithEvents ZZ_Kol2 As RALVELIN.Tools.Textbox
    Friend WithEvents lblta_Kol As System.Windows.Forms.Label

End Class
