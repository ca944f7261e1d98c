<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_K_Khadamat
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.cmdSDelete = New System.Windows.Forms.Button()
        Me.CmdSEdit = New System.Windows.Forms.Button()
        Me.CmdSNew = New System.Windows.Forms.Button()
        Me.cmdNaghd = New System.Windows.Forms.Button()
        Me.cmdProfile_Moaref = New Button()
        Me.cmdProfile = New Button()
        Me.cmd_Daryaft = New System.Windows.Forms.Button()
        Me.Code_K_Khadamat = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_Dore1 = New CRM.Z_Dore()
        Me.Z_User_Combo1 = New CRM.Z_User_Combo()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Matn_K_Khadamat = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Name_K_Khadamat = New RALVELIN.Tools.Textbox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Code_Contacts = New CRM.Z_SH()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SN_K_Khadamat = New RALVELIN.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Date_K_Khadamat = New CRM.Z_Date()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Tavasot = New RALVELIN.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Tel_K_Khadamat = New RALVELIN.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_1 = New System.Windows.Forms.TabPage()
        Me.txtNUM = New RALVELIN.Tools.Textbox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MSH_Dtl = New RALVELIN.Tools.RALVELINDataGridView()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMI_Delet = New System.Windows.Forms.ToolStripMenuItem()
        Me.TP_3 = New System.Windows.Forms.TabPage()
        Me.CHB_Nobat = New RALVELIN.Tools.Checkbox()
        Me.Code_K_Nobat = New CRM.Z_SH()
        Me.CHB_Peygiri = New RALVELIN.Tools.Checkbox()
        Me.Z_Date_Peygiri = New CRM.Z_Date()
        Me.GRP_Porsant = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CB_Porsant = New RALVELIN.Tools.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Porsant_Darsad = New RALVELIN.Tools.Textbox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Porsant_Price = New RALVELIN.Tools.Z_Price()
        Me.CHB_Moaref = New RALVELIN.Tools.Checkbox()
        Me.CHB_Camp = New RALVELIN.Tools.Checkbox()
        Me.Price_Mal = New RALVELIN.Tools.Z_Price()
        Me.IS_Mal = New RALVELIN.Tools.Checkbox()
        Me.Code_Contacts_Moaref = New CRM.Z_SH()
        Me.Code_SL_Tasvie = New CRM.Z_Select()
        Me.Code_Campaign = New CRM.Z_SH()
        Me.TP_2 = New System.Windows.Forms.TabPage()
        Me.MSH_Naghd = New RALVELIN.Tools.RALVELINDataGridView()
        Me.TP_4 = New System.Windows.Forms.TabPage()
        Me.Z_Costume1 = New CRM.Z_Costume()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Price_Kala = New RALVELIN.Tools.Z_Price()
        Me.Takhfif_K_Khadamat = New RALVELIN.Tools.Z_Price()
        Me.Price_Kol = New RALVELIN.Tools.Z_Price()
        Me.Z_Star1 = New RALVELIN.Tools.Z_Star()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Price_Mande = New RALVELIN.Tools.Z_Price()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Price_Bon = New RALVELIN.Tools.Z_Price()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Mande_Emtiaz = New RALVELIN.Tools.Textbox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Price_Etebar = New RALVELIN.Tools.Z_Price()
        Me.lbl_Moaref_Alarm = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TP_1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.CMS.SuspendLayout()
        Me.TP_3.SuspendLayout()
        Me.GRP_Porsant.SuspendLayout()
        Me.TP_2.SuspendLayout()
        Me.TP_4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(893, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلا" &
                "عاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'cmdSDelete
        '
        Me.cmdSDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSDelete.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSDelete.Location = New System.Drawing.Point(4, 207)
        Me.cmdSDelete.Name = "cmdSDelete"
        Me.cmdSDelete.Size = New System.Drawing.Size(92, 35)
        Me.cmdSDelete.TabIndex = 5
        Me.cmdSDelete.Text = "حذف ثبت"
        Me.ToltHelp.SetToolTip(Me.cmdSDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در " &
                "صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد قابل حذف نمي باشد و پيغام " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
        Me.cmdSDelete.UseVisualStyleBackColor = False
        '
        'CmdSEdit
        '
        Me.CmdSEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSEdit.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSEdit.Location = New System.Drawing.Point(4, 166)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(92, 35)
        Me.CmdSEdit.TabIndex = 4
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در " &
                "صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد كد آن قابل اصلاح " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پيغام خطا داده مي شود.")
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'CmdSNew
        '
        Me.CmdSNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSNew.BackColor = My.MySettings.Default.cmd_BackColor
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Location = New System.Drawing.Point(4, 125)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(92, 35)
        Me.CmdSNew.TabIndex = 3
        Me.CmdSNew.Text = "ثبت جدید"
        Me.ToltHelp.SetToolTip(Me.CmdSNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'cmdNaghd
        '
        Me.cmdNaghd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNaghd.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmdNaghd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNaghd.Location = New System.Drawing.Point(761, 24)
        Me.cmdNaghd.Name = "cmdNaghd"
        Me.cmdNaghd.Size = New System.Drawing.Size(126, 35)
        Me.cmdNaghd.TabIndex = 26
        Me.cmdNaghd.Text = "ذخیره و تسویه"
        Me.ToltHelp.SetToolTip(Me.cmdNaghd, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلا" &
                "عاتي ذخيره مي شوند")
        Me.cmdNaghd.UseVisualStyleBackColor = False
        '
        'cmdProfile_Moaref
        '
        Me.cmdProfile_Moaref.BackgroundImage = My.Resources.Resources.Profile
        Me.cmdProfile_Moaref.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdProfile_Moaref.Enabled = False
        Me.cmdProfile_Moaref.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProfile_Moaref.Location = New System.Drawing.Point(522, 130)
        Me.cmdProfile_Moaref.Name = "cmdProfile_Moaref"
        Me.cmdProfile_Moaref.ShortKey = Nothing
        Me.cmdProfile_Moaref.Size = New System.Drawing.Size(36, 36)
        Me.cmdProfile_Moaref.TabIndex = 15
        Me.ToltHelp.SetToolTip(Me.cmdProfile_Moaref, "پروفایل مخاطب")
        Me.cmdProfile_Moaref.UseVisualStyleBackColor = True
        '
        'cmdProfile
        '
        Me.cmdProfile.BackgroundImage = My.Resources.Resources.Profile
        Me.cmdProfile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdProfile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdProfile.Location = New System.Drawing.Point(11, 28)
        Me.cmdProfile.Name = "cmdProfile"
        Me.cmdProfile.ShortKey = Nothing
        Me.cmdProfile.Size = New System.Drawing.Size(36, 36)
        Me.cmdProfile.TabIndex = 12
        Me.ToltHelp.SetToolTip(Me.cmdProfile, "پروفایل مخاطب")
        Me.cmdProfile.UseVisualStyleBackColor = True
        '
        'cmd_Daryaft
        '
        Me.cmd_Daryaft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Daryaft.BackColor = My.MySettings.Default.cmd_BackColor
        Me.cmd_Daryaft.Enabled = False
        Me.cmd_Daryaft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Daryaft.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmd_Daryaft.Location = New System.Drawing.Point(7, 210)
        Me.cmd_Daryaft.Name = "cmd_Daryaft"
        Me.cmd_Daryaft.Size = New System.Drawing.Size(92, 35)
        Me.cmd_Daryaft.TabIndex = 25
        Me.cmd_Daryaft.Text = "دریافت وجه"
        Me.cmd_Daryaft.UseVisualStyleBackColor = False
        '
        'Code_K_Khadamat
        '
        Me.Code_K_Khadamat.BackColor = System.Drawing.Color.White
        Me.Code_K_Khadamat.IS_NextFocus = True
        Me.Code_K_Khadamat.IS_No_Clear = False
        Me.Code_K_Khadamat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Code_K_Khadamat.IS_Validate = True
        Me.Code_K_Khadamat.Location = New System.Drawing.Point(802, 28)
        Me.Code_K_Khadamat.MaxLength = 8
        Me.Code_K_Khadamat.Name = "Code_K_Khadamat"
        Me.Code_K_Khadamat.Size = New System.Drawing.Size(95, 36)
        Me.Code_K_Khadamat.TabIndex = 1
        Me.Code_K_Khadamat.Text = "0"
        Me.Code_K_Khadamat.Value = CType(0, Long)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmdNaghd)
        Me.GroupBox1.Controls.Add(Me.Z_Dore1)
        Me.GroupBox1.Controls.Add(Me.Z_User_Combo1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 539)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Z_Dore1
        '
        Me.Z_Dore1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Dore1.Location = New System.Drawing.Point(569, 23)
        Me.Z_Dore1.Name = "Z_Dore1"
        Me.Z_Dore1.Size = New System.Drawing.Size(186, 37)
        Me.Z_Dore1.TabIndex = 25
        Me.Z_Dore1.Value = CType(0, Long)
        '
        'Z_User_Combo1
        '
        Me.Z_User_Combo1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_User_Combo1.Location = New System.Drawing.Point(113, 23)
        Me.Z_User_Combo1.Name = "Z_User_Combo1"
        Me.Z_User_Combo1.Size = New System.Drawing.Size(450, 37)
        Me.Z_User_Combo1.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(588, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 29)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "توضيحات:"
        '
        'Matn_K_Khadamat
        '
        Me.Matn_K_Khadamat.BackColor = System.Drawing.Color.White
        Me.Matn_K_Khadamat.IS_NextFocus = True
        Me.Matn_K_Khadamat.IS_No_Clear = False
        Me.Matn_K_Khadamat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Validate
        Me.Matn_K_Khadamat.IS_Validate = False
        Me.Matn_K_Khadamat.Location = New System.Drawing.Point(7, 74)
        Me.Matn_K_Khadamat.MaxLength = 200
        Me.Matn_K_Khadamat.Name = "Matn_K_Khadamat"
        Me.Matn_K_Khadamat.Size = New System.Drawing.Size(575, 36)
        Me.Matn_K_Khadamat.TabIndex = 3
        Me.Matn_K_Khadamat.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(899, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره فاکتور:"
        '
        'Name_K_Khadamat
        '
        Me.Name_K_Khadamat.BackColor = System.Drawing.Color.White
        Me.Name_K_Khadamat.IS_NextFocus = True
        Me.Name_K_Khadamat.IS_No_Clear = False
        Me.Name_K_Khadamat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Validate
        Me.Name_K_Khadamat.IS_Validate = True
        Me.Name_K_Khadamat.Location = New System.Drawing.Point(405, 27)
        Me.Name_K_Khadamat.MaxLength = 50
        Me.Name_K_Khadamat.Name = "Name_K_Khadamat"
        Me.Name_K_Khadamat.Size = New System.Drawing.Size(217, 36)
        Me.Name_K_Khadamat.TabIndex = 0
        Me.Name_K_Khadamat.Value = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmdProfile)
        Me.GroupBox3.Controls.Add(Me.Code_Contacts)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.SN_K_Khadamat)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Code_K_Khadamat)
        Me.GroupBox3.Controls.Add(Me.Date_K_Khadamat)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1000, 76)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Code_Contacts
        '
        Me.Code_Contacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Code_Contacts.BackColor = System.Drawing.Color.Transparent
        Me.Code_Contacts.Caption = "مشتری:"
        Me.Code_Contacts.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_Contacts.ID = "0"
        Me.Code_Contacts.IS_NextFocus = True
        Me.Code_Contacts.Kala_NoeCode = CType(0, Byte)
        Me.Code_Contacts.Location = New System.Drawing.Point(48, 28)
        Me.Code_Contacts.Name = "Code_Contacts"
        Me.Code_Contacts.Name_Code = "Code_Contacts"
        Me.Code_Contacts.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Code_Contacts.Name_Table = "C_Contacts"
        Me.Code_Contacts.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contacts
        Me.Code_Contacts.NoeCode = CType(0, Byte)
        Me.Code_Contacts.Size = New System.Drawing.Size(332, 36)
        Me.Code_Contacts.SQL = Nothing
        Me.Code_Contacts.TabIndex = 0
        Me.Code_Contacts.Value = CType(0, Long)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(484, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 29)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "سریال:"
        '
        'SN_K_Khadamat
        '
        Me.SN_K_Khadamat.BackColor = System.Drawing.Color.White
        Me.SN_K_Khadamat.IS_NextFocus = True
        Me.SN_K_Khadamat.IS_No_Clear = False
        Me.SN_K_Khadamat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number_replace
        Me.SN_K_Khadamat.IS_Validate = False
        Me.SN_K_Khadamat.Location = New System.Drawing.Point(386, 28)
        Me.SN_K_Khadamat.MaxLength = 50
        Me.SN_K_Khadamat.Name = "SN_K_Khadamat"
        Me.SN_K_Khadamat.Size = New System.Drawing.Size(95, 36)
        Me.SN_K_Khadamat.TabIndex = 3
        Me.SN_K_Khadamat.Value = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(710, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 29)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "تاریخ فاکتور:"
        '
        'Date_K_Khadamat
        '
        Me.Date_K_Khadamat.BackColor = System.Drawing.SystemColors.Window
        Me.Date_K_Khadamat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Date_K_Khadamat.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Date_K_Khadamat.IS_NextFocus = True
        Me.Date_K_Khadamat.Location = New System.Drawing.Point(547, 28)
        Me.Date_K_Khadamat.Name = "Date_K_Khadamat"
        Me.Date_K_Khadamat.Size = New System.Drawing.Size(161, 36)
        Me.Date_K_Khadamat.TabIndex = 2
        Me.Date_K_Khadamat.Value = "1387/01/01"
        Me.Date_K_Khadamat.Z_IS_No_Roz = False
        Me.Date_K_Khadamat.z_IS_No_Sale = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(346, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 29)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "توسط:"
        '
        'Tavasot
        '
        Me.Tavasot.BackColor = System.Drawing.Color.White
        Me.Tavasot.IS_NextFocus = True
        Me.Tavasot.IS_No_Clear = False
        Me.Tavasot.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Validate
        Me.Tavasot.IS_Validate = False
        Me.Tavasot.Location = New System.Drawing.Point(171, 27)
        Me.Tavasot.MaxLength = 50
        Me.Tavasot.Name = "Tavasot"
        Me.Tavasot.Size = New System.Drawing.Size(173, 36)
        Me.Tavasot.TabIndex = 1
        Me.Tavasot.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(627, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(34, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نام:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Tavasot)
        Me.GroupBox2.Controls.Add(Me.Tel_K_Khadamat)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Matn_K_Khadamat)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Name_K_Khadamat)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(339, 429)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(674, 117)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مشخصات مشتری:"
        '
        'Tel_K_Khadamat
        '
        Me.Tel_K_Khadamat.BackColor = System.Drawing.Color.White
        Me.Tel_K_Khadamat.IS_NextFocus = True
        Me.Tel_K_Khadamat.IS_No_Clear = False
        Me.Tel_K_Khadamat.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number_replace
        Me.Tel_K_Khadamat.IS_Validate = False
        Me.Tel_K_Khadamat.Location = New System.Drawing.Point(7, 27)
        Me.Tel_K_Khadamat.MaxLength = 50
        Me.Tel_K_Khadamat.Name = "Tel_K_Khadamat"
        Me.Tel_K_Khadamat.Size = New System.Drawing.Size(117, 36)
        Me.Tel_K_Khadamat.TabIndex = 2
        Me.Tel_K_Khadamat.Value = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(122, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 29)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "تلفن:"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_1)
        Me.TabControl1.Controls.Add(Me.TP_3)
        Me.TabControl1.Controls.Add(Me.TP_2)
        Me.TabControl1.Controls.Add(Me.TP_4)
        Me.TabControl1.Location = New System.Drawing.Point(13, 86)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 293)
        Me.TabControl1.TabIndex = 1
        '
        'TP_1
        '
        Me.TP_1.Controls.Add(Me.txtNUM)
        Me.TP_1.Controls.Add(Me.Panel1)
        Me.TP_1.Controls.Add(Me.MSH_Dtl)
        Me.TP_1.Location = New System.Drawing.Point(4, 38)
        Me.TP_1.Name = "TP_1"
        Me.TP_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_1.Size = New System.Drawing.Size(992, 251)
        Me.TP_1.TabIndex = 0
        Me.TP_1.Text = "اقلام فاکتور"
        Me.TP_1.UseVisualStyleBackColor = True
        '
        'txtNUM
        '
        Me.txtNUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNUM.IS_NextFocus = True
        Me.txtNUM.IS_No_Clear = False
        Me.txtNUM.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.IS_double
        Me.txtNUM.IS_Validate = True
        Me.txtNUM.Location = New System.Drawing.Point(109, 6)
        Me.txtNUM.MaxLength = 6
        Me.txtNUM.Name = "txtNUM"
        Me.txtNUM.Size = New System.Drawing.Size(108, 36)
        Me.txtNUM.TabIndex = 25
        Me.txtNUM.Text = "0"
        Me.txtNUM.Value = CType(0, Decimal)
        Me.txtNUM.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdSDelete)
        Me.Panel1.Controls.Add(Me.CmdSNew)
        Me.Panel1.Controls.Add(Me.CmdSEdit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(100, 245)
        Me.Panel1.TabIndex = 24
        '
        'MSH_Dtl
        '
        Me.MSH_Dtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH_Dtl.ContextMenuStrip = Me.CMS
        Me.MSH_Dtl.CurrentRowIndex = -1
        Me.MSH_Dtl.Find_text = ""
        Me.MSH_Dtl.Find_Visible = False
        Me.MSH_Dtl.Location = New System.Drawing.Point(105, 3)
        Me.MSH_Dtl.Name = "MSH_Dtl"
        Me.MSH_Dtl.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Dtl.SelectedIndex = 0
        Me.MSH_Dtl.Size = New System.Drawing.Size(884, 245)
        Me.MSH_Dtl.TabIndex = 23
        Me.MSH_Dtl.Text = "MSH_Dtl"
        Me.MSH_Dtl.Toolbar_Expand = False
        Me.MSH_Dtl.Visible_Top_Tools = False
        Me.MSH_Dtl.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH_Dtl.xCon = Nothing
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.TMI_Delet})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(126, 70)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.Size = New System.Drawing.Size(125, 22)
        Me.TMI_New.Text = "ثبت جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.Size = New System.Drawing.Size(125, 22)
        Me.TMI_Edit.Text = "اصلاح ثبت"
        '
        'TMI_Delet
        '
        Me.TMI_Delet.Name = "TMI_Delet"
        Me.TMI_Delet.Size = New System.Drawing.Size(125, 22)
        Me.TMI_Delet.Text = "حذف ثبت"
        '
        'TP_3
        '
        Me.TP_3.Controls.Add(Me.CHB_Nobat)
        Me.TP_3.Controls.Add(Me.Code_K_Nobat)
        Me.TP_3.Controls.Add(Me.CHB_Peygiri)
        Me.TP_3.Controls.Add(Me.Z_Date_Peygiri)
        Me.TP_3.Controls.Add(Me.GRP_Porsant)
        Me.TP_3.Controls.Add(Me.CHB_Moaref)
        Me.TP_3.Controls.Add(Me.CHB_Camp)
        Me.TP_3.Controls.Add(Me.Price_Mal)
        Me.TP_3.Controls.Add(Me.IS_Mal)
        Me.TP_3.Controls.Add(Me.cmdProfile_Moaref)
        Me.TP_3.Controls.Add(Me.Code_Contacts_Moaref)
        Me.TP_3.Controls.Add(Me.Code_SL_Tasvie)
        Me.TP_3.Controls.Add(Me.Code_Campaign)
        Me.TP_3.Location = New System.Drawing.Point(4, 38)
        Me.TP_3.Name = "TP_3"
        Me.TP_3.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_3.Size = New System.Drawing.Size(992, 251)
        Me.TP_3.TabIndex = 4
        Me.TP_3.Text = "سایر"
        Me.TP_3.UseVisualStyleBackColor = True
        '
        'CHB_Nobat
        '
        Me.CHB_Nobat.AutoSize = True
        Me.CHB_Nobat.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Nobat.IS_NextFocus = True
        Me.CHB_Nobat.Location = New System.Drawing.Point(443, 76)
        Me.CHB_Nobat.Name = "CHB_Nobat"
        Me.CHB_Nobat.Size = New System.Drawing.Size(69, 33)
        Me.CHB_Nobat.TabIndex = 32
        Me.CHB_Nobat.Text = "نوبت:"
        Me.CHB_Nobat.UseVisualStyleBackColor = False
        '
        'Code_K_Nobat
        '
        Me.Code_K_Nobat.BackColor = System.Drawing.Color.Transparent
        Me.Code_K_Nobat.Caption = ""
        Me.Code_K_Nobat.Enabled = False
        Me.Code_K_Nobat.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_K_Nobat.ID = "0"
        Me.Code_K_Nobat.IS_NextFocus = True
        Me.Code_K_Nobat.Kala_NoeCode = CType(0, Byte)
        Me.Code_K_Nobat.Location = New System.Drawing.Point(96, 74)
        Me.Code_K_Nobat.Name = "Code_K_Nobat"
        Me.Code_K_Nobat.Name_Code = "Code_K_Nobat"
        Me.Code_K_Nobat.Name_Name = "'نوبت شماره ' + trim(Code_K_Nobat)"
        Me.Code_K_Nobat.Name_Table = "K_Nobat"
        Me.Code_K_Nobat.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.K_Nobat
        Me.Code_K_Nobat.NoeCode = CType(0, Byte)
        Me.Code_K_Nobat.Size = New System.Drawing.Size(335, 36)
        Me.Code_K_Nobat.SQL = Nothing
        Me.Code_K_Nobat.TabIndex = 33
        Me.Code_K_Nobat.Value = CType(0, Long)
        '
        'CHB_Peygiri
        '
        Me.CHB_Peygiri.AutoSize = True
        Me.CHB_Peygiri.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Peygiri.IS_NextFocus = True
        Me.CHB_Peygiri.Location = New System.Drawing.Point(907, 192)
        Me.CHB_Peygiri.Name = "CHB_Peygiri"
        Me.CHB_Peygiri.Size = New System.Drawing.Size(78, 33)
        Me.CHB_Peygiri.TabIndex = 6
        Me.CHB_Peygiri.Text = "پیگیری:"
        Me.CHB_Peygiri.UseVisualStyleBackColor = False
        '
        'Z_Date_Peygiri
        '
        Me.Z_Date_Peygiri.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date_Peygiri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date_Peygiri.Enabled = False
        Me.Z_Date_Peygiri.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date_Peygiri.IS_NextFocus = True
        Me.Z_Date_Peygiri.Location = New System.Drawing.Point(559, 189)
        Me.Z_Date_Peygiri.Name = "Z_Date_Peygiri"
        Me.Z_Date_Peygiri.Size = New System.Drawing.Size(335, 36)
        Me.Z_Date_Peygiri.TabIndex = 7
        Me.Z_Date_Peygiri.Value = "1387/01/01"
        Me.Z_Date_Peygiri.Z_IS_No_Roz = False
        Me.Z_Date_Peygiri.z_IS_No_Sale = True
        '
        'GRP_Porsant
        '
        Me.GRP_Porsant.Controls.Add(Me.Label13)
        Me.GRP_Porsant.Controls.Add(Me.CB_Porsant)
        Me.GRP_Porsant.Controls.Add(Me.Label12)
        Me.GRP_Porsant.Controls.Add(Me.Porsant_Darsad)
        Me.GRP_Porsant.Controls.Add(Me.Label9)
        Me.GRP_Porsant.Controls.Add(Me.Porsant_Price)
        Me.GRP_Porsant.Enabled = False
        Me.GRP_Porsant.Location = New System.Drawing.Point(41, 110)
        Me.GRP_Porsant.Name = "GRP_Porsant"
        Me.GRP_Porsant.Size = New System.Drawing.Size(477, 61)
        Me.GRP_Porsant.TabIndex = 5
        Me.GRP_Porsant.TabStop = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(189, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label13.Size = New System.Drawing.Size(21, 29)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "%"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB_Porsant
        '
        Me.CB_Porsant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Porsant.FormattingEnabled = True
        Me.CB_Porsant.IS_NextFocus = True
        Me.CB_Porsant.Items.AddRange(New Object() {"1 - بدون پورسانت", "2 - درصد از فاکتور", "3 - مبلغ ثابت"})
        Me.CB_Porsant.Location = New System.Drawing.Point(273, 19)
        Me.CB_Porsant.Name = "CB_Porsant"
        Me.CB_Porsant.Size = New System.Drawing.Size(117, 37)
        Me.CB_Porsant.TabIndex = 0
        Me.CB_Porsant.Value = CType(-1, Integer)
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(10, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label12.Size = New System.Drawing.Size(39, 29)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "ریال"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Porsant_Darsad
        '
        Me.Porsant_Darsad.BackColor = System.Drawing.Color.White
        Me.Porsant_Darsad.IS_NextFocus = True
        Me.Porsant_Darsad.IS_No_Clear = False
        Me.Porsant_Darsad.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.Porsant_Darsad.IS_Validate = False
        Me.Porsant_Darsad.Location = New System.Drawing.Point(213, 19)
        Me.Porsant_Darsad.MaxLength = 2
        Me.Porsant_Darsad.Name = "Porsant_Darsad"
        Me.Porsant_Darsad.Size = New System.Drawing.Size(57, 36)
        Me.Porsant_Darsad.TabIndex = 1
        Me.Porsant_Darsad.Text = "0"
        Me.Porsant_Darsad.Value = CType(0, Long)
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(392, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(73, 29)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "پورسانت:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Porsant_Price
        '
        Me.Porsant_Price.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Porsant_Price.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Porsant_Price.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Porsant_Price.IS_Focus_Format = True
        Me.Porsant_Price.IS_NextFocus = True
        Me.Porsant_Price.Location = New System.Drawing.Point(52, 20)
        Me.Porsant_Price.Name = "Porsant_Price"
        Me.Porsant_Price.Size = New System.Drawing.Size(135, 35)
        Me.Porsant_Price.TabIndex = 2
        Me.Porsant_Price.text = "0"
        Me.Porsant_Price.Value = 0R
        Me.Porsant_Price.z_Price = 0R
        Me.Porsant_Price.z_RedOnly = False
        '
        'CHB_Moaref
        '
        Me.CHB_Moaref.AutoSize = True
        Me.CHB_Moaref.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Moaref.IS_NextFocus = True
        Me.CHB_Moaref.Location = New System.Drawing.Point(906, 132)
        Me.CHB_Moaref.Name = "CHB_Moaref"
        Me.CHB_Moaref.Size = New System.Drawing.Size(75, 33)
        Me.CHB_Moaref.TabIndex = 3
        Me.CHB_Moaref.Text = "معرف:"
        Me.CHB_Moaref.UseVisualStyleBackColor = False
        '
        'CHB_Camp
        '
        Me.CHB_Camp.AutoSize = True
        Me.CHB_Camp.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Camp.IS_NextFocus = True
        Me.CHB_Camp.Location = New System.Drawing.Point(906, 74)
        Me.CHB_Camp.Name = "CHB_Camp"
        Me.CHB_Camp.Size = New System.Drawing.Size(73, 33)
        Me.CHB_Camp.TabIndex = 1
        Me.CHB_Camp.Text = "کمپین:"
        Me.CHB_Camp.UseVisualStyleBackColor = False
        '
        'Price_Mal
        '
        Me.Price_Mal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Mal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mal.Enabled = False
        Me.Price_Mal.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mal.IS_Focus_Format = True
        Me.Price_Mal.IS_NextFocus = True
        Me.Price_Mal.Location = New System.Drawing.Point(41, -79)
        Me.Price_Mal.Name = "Price_Mal"
        Me.Price_Mal.Size = New System.Drawing.Size(135, 35)
        Me.Price_Mal.TabIndex = 31
        Me.Price_Mal.text = "0"
        Me.Price_Mal.Value = 0.0R
        Me.Price_Mal.Visible = False
        Me.Price_Mal.z_Price = 0R
        Me.Price_Mal.z_RedOnly = False
        '
        'IS_Mal
        '
        Me.IS_Mal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.IS_Mal.AutoSize = True
        Me.IS_Mal.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.IS_Mal.ForeColor = System.Drawing.Color.Maroon
        Me.IS_Mal.IS_NextFocus = True
        Me.IS_Mal.Location = New System.Drawing.Point(178, -76)
        Me.IS_Mal.Name = "IS_Mal"
        Me.IS_Mal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IS_Mal.Size = New System.Drawing.Size(143, 28)
        Me.IS_Mal.TabIndex = 30
        Me.IS_Mal.Text = ":مشمول ارزش افزوده"
        Me.IS_Mal.UseVisualStyleBackColor = True
        '
        'Code_Contacts_Moaref
        '
        Me.Code_Contacts_Moaref.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Code_Contacts_Moaref.BackColor = System.Drawing.Color.Transparent
        Me.Code_Contacts_Moaref.Caption = ""
        Me.Code_Contacts_Moaref.Enabled = False
        Me.Code_Contacts_Moaref.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_Contacts_Moaref.ID = "0"
        Me.Code_Contacts_Moaref.IS_NextFocus = True
        Me.Code_Contacts_Moaref.Kala_NoeCode = CType(0, Byte)
        Me.Code_Contacts_Moaref.Location = New System.Drawing.Point(559, 130)
        Me.Code_Contacts_Moaref.Name = "Code_Contacts_Moaref"
        Me.Code_Contacts_Moaref.Name_Code = "Code_Contacts"
        Me.Code_Contacts_Moaref.Name_Name = "Onvan + ' ' +Name_Contacts + ' ' + Fame_Contacts "
        Me.Code_Contacts_Moaref.Name_Table = "C_Contacts"
        Me.Code_Contacts_Moaref.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Contacts
        Me.Code_Contacts_Moaref.NoeCode = CType(0, Byte)
        Me.Code_Contacts_Moaref.Size = New System.Drawing.Size(335, 36)
        Me.Code_Contacts_Moaref.SQL = Nothing
        Me.Code_Contacts_Moaref.TabIndex = 4
        Me.Code_Contacts_Moaref.Value = CType(0, Long)
        '
        'Code_SL_Tasvie
        '
        Me.Code_SL_Tasvie.BackColor = System.Drawing.Color.Transparent
        Me.Code_SL_Tasvie.Caption = "نحوه تسویه:"
        Me.Code_SL_Tasvie.Caption_Visible = True
        Me.Code_SL_Tasvie.Code = CType(0, Long)
        Me.Code_SL_Tasvie.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Code_SL_Tasvie.ID = CType(152, Long)
        Me.Code_SL_Tasvie.IS_Check = False
        Me.Code_SL_Tasvie.IS_NextFocus = True
        Me.Code_SL_Tasvie.Location = New System.Drawing.Point(559, 16)
        Me.Code_SL_Tasvie.Name = "Code_SL_Tasvie"
        Me.Code_SL_Tasvie.Noe_Form = CRM.Z_MVC.MVC_Classes.Noe_Child.Select_Tasvie
        Me.Code_SL_Tasvie.Size = New System.Drawing.Size(423, 36)
        Me.Code_SL_Tasvie.SQL_Filter = Nothing
        Me.Code_SL_Tasvie.TabIndex = 0
        Me.Code_SL_Tasvie.Value = CType(152, Long)
        '
        'Code_Campaign
        '
        Me.Code_Campaign.BackColor = System.Drawing.Color.Transparent
        Me.Code_Campaign.Caption = ""
        Me.Code_Campaign.Enabled = False
        Me.Code_Campaign.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Code_Campaign.ID = "0"
        Me.Code_Campaign.IS_NextFocus = True
        Me.Code_Campaign.Kala_NoeCode = CType(0, Byte)
        Me.Code_Campaign.Location = New System.Drawing.Point(559, 72)
        Me.Code_Campaign.Name = "Code_Campaign"
        Me.Code_Campaign.Name_Code = "Code_Campaign"
        Me.Code_Campaign.Name_Name = "Name_Campaign"
        Me.Code_Campaign.Name_Table = "C_Campaign"
        Me.Code_Campaign.Noe_Form = CRM.Z_MVC.MVC_Classes.Table_Type.C_Campaign
        Me.Code_Campaign.NoeCode = CType(0, Byte)
        Me.Code_Campaign.Size = New System.Drawing.Size(335, 36)
        Me.Code_Campaign.SQL = Nothing
        Me.Code_Campaign.TabIndex = 2
        Me.Code_Campaign.Value = CType(0, Long)
        '
        'TP_2
        '
        Me.TP_2.Controls.Add(Me.cmd_Daryaft)
        Me.TP_2.Controls.Add(Me.MSH_Naghd)
        Me.TP_2.Location = New System.Drawing.Point(4, 38)
        Me.TP_2.Name = "TP_2"
        Me.TP_2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_2.Size = New System.Drawing.Size(992, 251)
        Me.TP_2.TabIndex = 3
        Me.TP_2.Text = "تسویه"
        Me.TP_2.UseVisualStyleBackColor = True
        '
        'MSH_Naghd
        '
        Me.MSH_Naghd.ContextMenuStrip = Me.CMS
        Me.MSH_Naghd.CurrentRowIndex = -1
        Me.MSH_Naghd.Find_text = ""
        Me.MSH_Naghd.Find_Visible = False
        Me.MSH_Naghd.Location = New System.Drawing.Point(105, 3)
        Me.MSH_Naghd.Name = "MSH_Naghd"
        Me.MSH_Naghd.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.MSH_Naghd.SelectedIndex = 0
        Me.MSH_Naghd.Size = New System.Drawing.Size(884, 245)
        Me.MSH_Naghd.TabIndex = 24
        Me.MSH_Naghd.Text = "RalvelinDataGridView1"
        Me.MSH_Naghd.Toolbar_Expand = False
        Me.MSH_Naghd.Visible_Top_Tools = False
        Me.MSH_Naghd.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH_Naghd.xCon = Nothing
        '
        'TP_4
        '
        Me.TP_4.Controls.Add(Me.Z_Costume1)
        Me.TP_4.Location = New System.Drawing.Point(4, 38)
        Me.TP_4.Name = "TP_4"
        Me.TP_4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_4.Size = New System.Drawing.Size(992, 251)
        Me.TP_4.TabIndex = 2
        Me.TP_4.Text = "اطلاعات اختصاصی"
        Me.TP_4.UseVisualStyleBackColor = True
        '
        'Z_Costume1
        '
        Me.Z_Costume1.AutoScroll = True
        Me.Z_Costume1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Z_Costume1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Z_Costume1.Location = New System.Drawing.Point(3, 3)
        Me.Z_Costume1.Name = "Z_Costume1"
        Me.Z_Costume1.Name_Table = "F_Faktor"
        Me.Z_Costume1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Z_Costume1.Size = New System.Drawing.Size(986, 245)
        Me.Z_Costume1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(151, 388)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(65, 29)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "جمع كالا:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(150, 475)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(59, 29)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "تخفيف:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(148, 516)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(98, 29)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "قابل پرداخت:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Price_Kala
        '
        Me.Price_Kala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Kala.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Kala.ForeColor = System.Drawing.Color.Blue
        Me.Price_Kala.IS_Focus_Format = True
        Me.Price_Kala.IS_NextFocus = True
        Me.Price_Kala.Location = New System.Drawing.Point(13, 385)
        Me.Price_Kala.Name = "Price_Kala"
        Me.Price_Kala.Size = New System.Drawing.Size(135, 35)
        Me.Price_Kala.TabIndex = 27
        Me.Price_Kala.text = "0"
        Me.Price_Kala.Value = 0.0R
        Me.Price_Kala.z_Price = 0R
        Me.Price_Kala.z_RedOnly = True
        '
        'Takhfif_K_Khadamat
        '
        Me.Takhfif_K_Khadamat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Takhfif_K_Khadamat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Takhfif_K_Khadamat.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Takhfif_K_Khadamat.IS_Focus_Format = True
        Me.Takhfif_K_Khadamat.IS_NextFocus = True
        Me.Takhfif_K_Khadamat.Location = New System.Drawing.Point(13, 469)
        Me.Takhfif_K_Khadamat.Name = "Takhfif_K_Khadamat"
        Me.Takhfif_K_Khadamat.Size = New System.Drawing.Size(135, 35)
        Me.Takhfif_K_Khadamat.TabIndex = 25
        Me.Takhfif_K_Khadamat.text = "0"
        Me.Takhfif_K_Khadamat.Value = 0.0R
        Me.Takhfif_K_Khadamat.z_Price = 0R
        Me.Takhfif_K_Khadamat.z_RedOnly = False
        '
        'Price_Kol
        '
        Me.Price_Kol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Kol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Kol.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Kol.IS_Focus_Format = True
        Me.Price_Kol.IS_NextFocus = True
        Me.Price_Kol.Location = New System.Drawing.Point(13, 511)
        Me.Price_Kol.Name = "Price_Kol"
        Me.Price_Kol.Size = New System.Drawing.Size(135, 35)
        Me.Price_Kol.TabIndex = 29
        Me.Price_Kol.text = "0"
        Me.Price_Kol.Value = 0.0R
        Me.Price_Kol.z_Price = 0R
        Me.Price_Kol.z_RedOnly = True
        '
        'Z_Star1
        '
        Me.Z_Star1.Location = New System.Drawing.Point(17, 82)
        Me.Z_Star1.Name = "Z_Star1"
        Me.Z_Star1.Size = New System.Drawing.Size(255, 36)
        Me.Z_Star1.Stars = 0
        Me.Z_Star1.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(322, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(97, 29)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "مانده حساب:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Price_Mande
        '
        Me.Price_Mande.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Mande.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mande.ForeColor = System.Drawing.Color.Red
        Me.Price_Mande.IS_Focus_Format = True
        Me.Price_Mande.IS_NextFocus = True
        Me.Price_Mande.Location = New System.Drawing.Point(184, 24)
        Me.Price_Mande.Name = "Price_Mande"
        Me.Price_Mande.Size = New System.Drawing.Size(135, 35)
        Me.Price_Mande.TabIndex = 34
        Me.Price_Mande.text = "0"
        Me.Price_Mande.Value = 0.0R
        Me.Price_Mande.z_Price = 0R
        Me.Price_Mande.z_RedOnly = True
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(154, 429)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label15.Size = New System.Drawing.Size(62, 29)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "مبلغ بن:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Price_Bon
        '
        Me.Price_Bon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Bon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Bon.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Bon.IS_Focus_Format = True
        Me.Price_Bon.IS_NextFocus = True
        Me.Price_Bon.Location = New System.Drawing.Point(13, 426)
        Me.Price_Bon.Name = "Price_Bon"
        Me.Price_Bon.Size = New System.Drawing.Size(135, 35)
        Me.Price_Bon.TabIndex = 36
        Me.Price_Bon.text = "0"
        Me.Price_Bon.Value = 0.0R
        Me.Price_Bon.z_Price = 0R
        Me.Price_Bon.z_RedOnly = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(88, 27)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 29)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "مانده امتیاز:"
        '
        'Mande_Emtiaz
        '
        Me.Mande_Emtiaz.BackColor = System.Drawing.Color.White
        Me.Mande_Emtiaz.IS_NextFocus = True
        Me.Mande_Emtiaz.IS_No_Clear = False
        Me.Mande_Emtiaz.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number_replace
        Me.Mande_Emtiaz.IS_Validate = False
        Me.Mande_Emtiaz.Location = New System.Drawing.Point(12, 23)
        Me.Mande_Emtiaz.MaxLength = 50
        Me.Mande_Emtiaz.Name = "Mande_Emtiaz"
        Me.Mande_Emtiaz.Size = New System.Drawing.Size(70, 36)
        Me.Mande_Emtiaz.TabIndex = 37
        Me.Mande_Emtiaz.Value = ""
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(572, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label17.Size = New System.Drawing.Size(98, 29)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "اعتبار مشتری:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Price_Etebar
        '
        Me.Price_Etebar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Etebar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Etebar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Etebar.ForeColor = System.Drawing.Color.Blue
        Me.Price_Etebar.IS_Focus_Format = True
        Me.Price_Etebar.IS_NextFocus = True
        Me.Price_Etebar.Location = New System.Drawing.Point(434, 24)
        Me.Price_Etebar.Name = "Price_Etebar"
        Me.Price_Etebar.Size = New System.Drawing.Size(135, 35)
        Me.Price_Etebar.TabIndex = 40
        Me.Price_Etebar.text = "0"
        Me.Price_Etebar.Value = 0.0R
        Me.Price_Etebar.z_Price = 0R
        Me.Price_Etebar.z_RedOnly = True
        '
        'lbl_Moaref_Alarm
        '
        Me.lbl_Moaref_Alarm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Moaref_Alarm.AutoSize = True
        Me.lbl_Moaref_Alarm.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Moaref_Alarm.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Moaref_Alarm.Location = New System.Drawing.Point(280, 88)
        Me.lbl_Moaref_Alarm.Name = "lbl_Moaref_Alarm"
        Me.lbl_Moaref_Alarm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Moaref_Alarm.Size = New System.Drawing.Size(131, 29)
        Me.lbl_Moaref_Alarm.TabIndex = 41
        Me.lbl_Moaref_Alarm.Text = "معرف: 55555555"
        Me.lbl_Moaref_Alarm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Moaref_Alarm.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Price_Etebar)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Mande_Emtiaz)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Price_Mande)
        Me.GroupBox4.Location = New System.Drawing.Point(339, 367)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(674, 69)
        Me.GroupBox4.TabIndex = 42
        Me.GroupBox4.TabStop = False
        '
        'frm_K_Khadamat
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1026, 615)
        Me.Controls.Add(Me.lbl_Moaref_Alarm)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Price_Bon)
        Me.Controls.Add(Me.Z_Star1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Price_Kala)
        Me.Controls.Add(Me.Takhfif_K_Khadamat)
        Me.Controls.Add(Me.Price_Kol)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frm_K_Khadamat"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TP_1.ResumeLayout(False)
        Me.TP_1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.CMS.ResumeLayout(False)
        Me.TP_3.ResumeLayout(False)
        Me.TP_3.PerformLayout()
        Me.GRP_Porsant.ResumeLayout(False)
        Me.GRP_Porsant.PerformLayout()
        Me.TP_2.ResumeLayout(False)
        Me.TP_4.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Code_K_Khadamat As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Matn_K_Khadamat As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Name_K_Khadamat As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_1 As System.Windows.Forms.TabPage
    Friend WithEvents TP_4 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Costume1 As CRM.Z_Costume
    Friend WithEvents Z_User_Combo1 As CRM.Z_User_Combo
    Friend WithEvents Tel_K_Khadamat As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Tavasot As RALVELIN.Tools.Textbox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Date_K_Khadamat As CRM.Z_Date
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SN_K_Khadamat As RALVELIN.Tools.Textbox
    Friend WithEvents Code_Contacts As CRM.Z_SH
    Friend WithEvents TP_2 As System.Windows.Forms.TabPage
    Friend WithEvents TP_3 As System.Windows.Forms.TabPage
    Friend WithEvents MSH_Dtl As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents CHB_Camp As RALVELIN.Tools.Checkbox
    Friend WithEvents Code_Campaign As CRM.Z_SH
    Friend WithEvents Price_Mal As RALVELIN.Tools.Z_Price
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Price_Kala As RALVELIN.Tools.Z_Price
    Friend WithEvents Takhfif_K_Khadamat As RALVELIN.Tools.Z_Price
    Friend WithEvents Price_Kol As RALVELIN.Tools.Z_Price
    Friend WithEvents IS_Mal As RALVELIN.Tools.Checkbox
    Friend WithEvents Code_SL_Tasvie As CRM.Z_Select
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSDelete As System.Windows.Forms.Button
    Friend WithEvents CmdSNew As System.Windows.Forms.Button
    Friend WithEvents CmdSEdit As System.Windows.Forms.Button
    Friend WithEvents cmdProfile As Button
    Friend WithEvents Z_Dore1 As Z_Dore
    Friend WithEvents cmdNaghd As System.Windows.Forms.Button
    Friend WithEvents txtNUM As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_Moaref As RALVELIN.Tools.Checkbox
    Friend WithEvents Code_Contacts_Moaref As CRM.Z_SH
    Friend WithEvents cmdProfile_Moaref As Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Porsant_Darsad As RALVELIN.Tools.Textbox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CB_Porsant As RALVELIN.Tools.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Z_Star1 As RALVELIN.Tools.Z_Star
    Friend WithEvents GRP_Porsant As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Price_Mande As RALVELIN.Tools.Z_Price
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Price_Bon As RALVELIN.Tools.Z_Price
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Mande_Emtiaz As RALVELIN.Tools.Textbox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Price_Etebar As RALVELIN.Tools.Z_Price
    Friend WithEvents lbl_Moaref_Alarm As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Porsant_Price As RALVELIN.Tools.Z_Price
    Friend WithEvents MSH_Naghd As RALVELIN.Tools.RALVELINDataGridView
    Friend WithEvents cmd_Daryaft As System.Windows.Forms.Button
    Friend WithEvents CHB_Peygiri As RALVELIN.Tools.Checkbox
    Friend WithEvents Z_Date_Peygiri As CRM.Z_Date
    Friend WithEvents CHB_Nobat As RALVELIN.Tools.Checkbox
    Friend WithEvents Code_K_Nobat As CRM.Z_SH
End Class
