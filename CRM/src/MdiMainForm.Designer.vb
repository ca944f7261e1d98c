Partial Class MdiMainForm
    Inherits RALVELIN.Tools.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Can1 As RALVELIN.VOIP.Z_Asterisk = New RALVELIN.VOIP.Z_Asterisk()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MdiMainForm))
        Me.TimTime = New System.Windows.Forms.Timer(Me.components)
        Me.CMS_Shortcut = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmM_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmM_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.تعاریفToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_C_Contacts = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_C_Contacts_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_C_Camp_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_C_Emtiaz_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_C_Tags_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.فروشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_F_Faktor = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_F_Faktor_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_K_Khadamat = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_K_Khadamat_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_K_Nobat = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_K_Nobat_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_K_Nobat_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_F_Naghd_D = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_F_Naghd_D_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_F_Naghd_P = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_F_Naghd_P_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_F_Hazine = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_F_Hazine_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ارتباطاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_AN_Tamas = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_AN_Tamas_E = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_AN_Note = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_AN_Note_E = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator58 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_C_Meeting = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_C_Meeting_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.MT_C_Survery = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_C_Survery_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.دبیرخانهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_AN_Recive = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_AN_Recive_E = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_AN_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_AN_Send_E = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.سامانهپيامكToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.سامانهپيامكToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_SMS_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_SMS_Modem_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_SMS_Setting_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_SMS_USSD = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_SMS_SendOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_SMS_SendList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_SMS_SendBGN = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_SMS_Recive = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_SMS_Recive_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_SMS_Send_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_SMS_G_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_SMS_Send_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ایمیلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_Email_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_Email_User = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_Email_Recive = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_Email_Send = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_Email_Reciv_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_Email_Send_List = New System.Windows.Forms.ToolStripMenuItem()
        Me.پزشکانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_S_Tahsildar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_S_Shobe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_khadamat = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_S_ADD_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_S_ADD_Convert = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_S_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_S_Sanad = New System.Windows.Forms.ToolStripMenuItem()
        Me.گزارشاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_Report_Contact = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_Report_Faktor = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_Report_Tamas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_Report_Dashboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.مديريتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کاربرانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_ST_U_Tarif = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_ST_U_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_ST_U_Report = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_ST_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.بانكاطلاعاتيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_S_B_BackDore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_S_B_Restore = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_S_B_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_S_B_SQL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.Mt_ST_Update = New System.Windows.Forms.ToolStripMenuItem()
        Me.Mt_ST_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_FM = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Time = New System.Windows.Forms.ToolStripTextBox()
        Me.خروجToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MT_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSL_Update = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TL_Short_New = New System.Windows.Forms.ToolStripMenuItem()
        Me.TL_Short_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.TL_Short_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.مدیریتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TL_RENMENO_Short_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.TL_RENMENO_Short_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TL_RENMENO_Short_Reset = New System.Windows.Forms.ToolStripMenuItem()
        Me.TssTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TslUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TslDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Tsl_Tavalod_KH = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSL_Calender = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Z_SMS1 = New RALVELIN.SMS.Z_SMS()
        Me.Show_Panel_Report = New System.Windows.Forms.Button()
        Me.Report_Panel = New System.Windows.Forms.Panel()
        Me.CMS_Report = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TS_SR_Del = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_SR_Edit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GR_Other = New System.Windows.Forms.GroupBox()
        Me.Z_Date1 = New CRM.Z_Date()
        Me.cmdRefresh = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DGW_Other = New System.Windows.Forms.DataGridView()
        Me.GR_Note = New System.Windows.Forms.GroupBox()
        Me.DGW_Note = New System.Windows.Forms.DataGridView()
        Me.GR_Erja = New System.Windows.Forms.GroupBox()
        Me.DGW_Erja = New System.Windows.Forms.DataGridView()
        Me.Show_Panel = New System.Windows.Forms.Button()
        Me.Time_Event = New System.Windows.Forms.Timer(Me.components)
        Me.Tim_Panel = New System.Windows.Forms.Timer(Me.components)
        Me.Tim_RENMENO = New System.Windows.Forms.Timer(Me.components)
        Me.Time_First_Load = New System.Windows.Forms.Timer(Me.components)
        Me.CallLine1 = New RALVELIN.VOIP.CallLine()
        Me.Z_Email1 = New RALVELIN.Email.Z_Email()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Mt_Report_Naghd_D = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS_Shortcut.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.CMS_Report.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GR_Other.SuspendLayout()
        CType(Me.DGW_Other, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GR_Note.SuspendLayout()
        CType(Me.DGW_Note, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GR_Erja.SuspendLayout()
        CType(Me.DGW_Erja, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimTime
        '
        Me.TimTime.Enabled = True
        Me.TimTime.Interval = 1000
        '
        'CMS_Shortcut
        '
        Me.CMS_Shortcut.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmM_Delete, Me.CmM_Edit})
        Me.CMS_Shortcut.Name = "ContextMenuStrip1"
        Me.CMS_Shortcut.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS_Shortcut.Size = New System.Drawing.Size(134, 48)
        '
        'CmM_Delete
        '
        Me.CmM_Delete.Name = "CmM_Delete"
        Me.CmM_Delete.Size = New System.Drawing.Size(133, 22)
        Me.CmM_Delete.Text = "حذف ميانبر"
        '
        'CmM_Edit
        '
        Me.CmM_Edit.Name = "CmM_Edit"
        Me.CmM_Edit.Size = New System.Drawing.Size(133, 22)
        Me.CmM_Edit.Text = "اصلاح ميانبر"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = My.MySettings.Default.cmd_BackColor
        Me.MenuStrip1.Font = New System.Drawing.Font("B Titr", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعاریفToolStripMenuItem2, Me.فروشToolStripMenuItem, Me.ارتباطاتToolStripMenuItem, Me.دبیرخانهToolStripMenuItem, Me.سامانهپيامكToolStripMenuItem1, Me.پزشکانToolStripMenuItem, Me.گزارشاتToolStripMenuItem, Me.مديريتToolStripMenuItem, Me.MT_FM, Me.TS_Time, Me.خروجToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1068, 30)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'تعاریفToolStripMenuItem2
        '
        Me.تعاریفToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MT_C_Contacts, Me.MT_C_Contacts_List, Me.ToolStripSeparator6, Me.MT_C_Camp_List, Me.ToolStripSeparator12, Me.MT_C_Emtiaz_List, Me.ToolStripSeparator19, Me.MT_C_Tags_List})
        Me.تعاریفToolStripMenuItem2.Name = "تعاریفToolStripMenuItem2"
        Me.تعاریفToolStripMenuItem2.Size = New System.Drawing.Size(52, 26)
        Me.تعاریفToolStripMenuItem2.Text = "تعاریف"
        '
        'MT_C_Contacts
        '
        Me.MT_C_Contacts.Name = "MT_C_Contacts"
        Me.MT_C_Contacts.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.MT_C_Contacts.Size = New System.Drawing.Size(203, 26)
        Me.MT_C_Contacts.Text = "تعریف مخاطبین"
        '
        'MT_C_Contacts_List
        '
        Me.MT_C_Contacts_List.Name = "MT_C_Contacts_List"
        Me.MT_C_Contacts_List.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.MT_C_Contacts_List.Size = New System.Drawing.Size(203, 26)
        Me.MT_C_Contacts_List.Text = "لیست مخاطبین"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(200, 6)
        '
        'MT_C_Camp_List
        '
        Me.MT_C_Camp_List.Name = "MT_C_Camp_List"
        Me.MT_C_Camp_List.Size = New System.Drawing.Size(203, 26)
        Me.MT_C_Camp_List.Text = "لیست کمپین ها"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(200, 6)
        '
        'MT_C_Emtiaz_List
        '
        Me.MT_C_Emtiaz_List.Name = "MT_C_Emtiaz_List"
        Me.MT_C_Emtiaz_List.Size = New System.Drawing.Size(203, 26)
        Me.MT_C_Emtiaz_List.Text = "لیست امتیازها"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(200, 6)
        '
        'MT_C_Tags_List
        '
        Me.MT_C_Tags_List.Name = "MT_C_Tags_List"
        Me.MT_C_Tags_List.Size = New System.Drawing.Size(203, 26)
        Me.MT_C_Tags_List.Text = "یاداشت مخاطبین"
        '
        'فروشToolStripMenuItem
        '
        Me.فروشToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MT_F_Faktor, Me.MT_F_Faktor_List, Me.ToolStripSeparator2, Me.MT_K_Khadamat, Me.MT_K_Khadamat_List, Me.ToolStripSeparator14, Me.MT_K_Nobat, Me.MT_K_Nobat_List, Me.MT_K_Nobat_View, Me.ToolStripSeparator5, Me.MT_F_Naghd_D, Me.MT_F_Naghd_D_List, Me.ToolStripSeparator10, Me.MT_F_Naghd_P, Me.MT_F_Naghd_P_List, Me.ToolStripSeparator20, Me.MT_F_Hazine, Me.MT_F_Hazine_List})
        Me.فروشToolStripMenuItem.Name = "فروشToolStripMenuItem"
        Me.فروشToolStripMenuItem.Size = New System.Drawing.Size(49, 26)
        Me.فروشToolStripMenuItem.Text = "فروش"
        '
        'MT_F_Faktor
        '
        Me.MT_F_Faktor.Name = "MT_F_Faktor"
        Me.MT_F_Faktor.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.MT_F_Faktor.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Faktor.Text = "فاکتور فروش"
        '
        'MT_F_Faktor_List
        '
        Me.MT_F_Faktor_List.Name = "MT_F_Faktor_List"
        Me.MT_F_Faktor_List.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.MT_F_Faktor_List.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Faktor_List.Text = "لیست فاکتور فروشها"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(229, 6)
        '
        'MT_K_Khadamat
        '
        Me.MT_K_Khadamat.Name = "MT_K_Khadamat"
        Me.MT_K_Khadamat.Size = New System.Drawing.Size(232, 26)
        Me.MT_K_Khadamat.Text = "فاکتور خدمات"
        '
        'MT_K_Khadamat_List
        '
        Me.MT_K_Khadamat_List.Name = "MT_K_Khadamat_List"
        Me.MT_K_Khadamat_List.Size = New System.Drawing.Size(232, 26)
        Me.MT_K_Khadamat_List.Text = "لیست فاکتور خدمات"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(229, 6)
        '
        'MT_K_Nobat
        '
        Me.MT_K_Nobat.Name = "MT_K_Nobat"
        Me.MT_K_Nobat.Size = New System.Drawing.Size(232, 26)
        Me.MT_K_Nobat.Text = "نوبت دهی"
        '
        'MT_K_Nobat_List
        '
        Me.MT_K_Nobat_List.Name = "MT_K_Nobat_List"
        Me.MT_K_Nobat_List.Size = New System.Drawing.Size(232, 26)
        Me.MT_K_Nobat_List.Text = "لیست نوبت دهی"
        '
        'MT_K_Nobat_View
        '
        Me.MT_K_Nobat_View.Name = "MT_K_Nobat_View"
        Me.MT_K_Nobat_View.Size = New System.Drawing.Size(232, 26)
        Me.MT_K_Nobat_View.Text = "مشاهده برنامه نویت دهی"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(229, 6)
        '
        'MT_F_Naghd_D
        '
        Me.MT_F_Naghd_D.Name = "MT_F_Naghd_D"
        Me.MT_F_Naghd_D.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.MT_F_Naghd_D.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Naghd_D.Text = "دریافت نقدی"
        '
        'MT_F_Naghd_D_List
        '
        Me.MT_F_Naghd_D_List.Name = "MT_F_Naghd_D_List"
        Me.MT_F_Naghd_D_List.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.MT_F_Naghd_D_List.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Naghd_D_List.Text = "لیست دریافتهای نقدی"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(229, 6)
        '
        'MT_F_Naghd_P
        '
        Me.MT_F_Naghd_P.Name = "MT_F_Naghd_P"
        Me.MT_F_Naghd_P.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Naghd_P.Text = "پرداخت نقدی"
        '
        'MT_F_Naghd_P_List
        '
        Me.MT_F_Naghd_P_List.Name = "MT_F_Naghd_P_List"
        Me.MT_F_Naghd_P_List.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Naghd_P_List.Text = "لیست پرداختهای نقدی"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(229, 6)
        '
        'MT_F_Hazine
        '
        Me.MT_F_Hazine.Name = "MT_F_Hazine"
        Me.MT_F_Hazine.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Hazine.Text = "سند درآمد و هزینه"
        '
        'MT_F_Hazine_List
        '
        Me.MT_F_Hazine_List.Name = "MT_F_Hazine_List"
        Me.MT_F_Hazine_List.Size = New System.Drawing.Size(232, 26)
        Me.MT_F_Hazine_List.Text = "لیست اسناد درآمد و هزینه"
        '
        'ارتباطاتToolStripMenuItem
        '
        Me.ارتباطاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_AN_Tamas, Me.Mt_AN_Tamas_E, Me.ToolStripSeparator41, Me.Mt_AN_Note, Me.Mt_AN_Note_E, Me.ToolStripSeparator58, Me.MT_C_Meeting, Me.MT_C_Meeting_List, Me.ToolStripSeparator21, Me.MT_C_Survery, Me.MT_C_Survery_List})
        Me.ارتباطاتToolStripMenuItem.Name = "ارتباطاتToolStripMenuItem"
        Me.ارتباطاتToolStripMenuItem.Size = New System.Drawing.Size(60, 26)
        Me.ارتباطاتToolStripMenuItem.Text = "ارتباطات"
        '
        'Mt_AN_Tamas
        '
        Me.Mt_AN_Tamas.Name = "Mt_AN_Tamas"
        Me.Mt_AN_Tamas.Size = New System.Drawing.Size(162, 26)
        Me.Mt_AN_Tamas.Text = "ثبت تماسها"
        '
        'Mt_AN_Tamas_E
        '
        Me.Mt_AN_Tamas_E.Name = "Mt_AN_Tamas_E"
        Me.Mt_AN_Tamas_E.Size = New System.Drawing.Size(162, 26)
        Me.Mt_AN_Tamas_E.Text = "لیست تماسها"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(159, 6)
        '
        'Mt_AN_Note
        '
        Me.Mt_AN_Note.Name = "Mt_AN_Note"
        Me.Mt_AN_Note.Size = New System.Drawing.Size(162, 26)
        Me.Mt_AN_Note.Text = "ثبت یادداشت"
        '
        'Mt_AN_Note_E
        '
        Me.Mt_AN_Note_E.Name = "Mt_AN_Note_E"
        Me.Mt_AN_Note_E.Size = New System.Drawing.Size(162, 26)
        Me.Mt_AN_Note_E.Text = "لیست یادداشتها"
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Size = New System.Drawing.Size(159, 6)
        '
        'MT_C_Meeting
        '
        Me.MT_C_Meeting.Name = "MT_C_Meeting"
        Me.MT_C_Meeting.Size = New System.Drawing.Size(162, 26)
        Me.MT_C_Meeting.Text = "قرار ملاقات"
        '
        'MT_C_Meeting_List
        '
        Me.MT_C_Meeting_List.Name = "MT_C_Meeting_List"
        Me.MT_C_Meeting_List.Size = New System.Drawing.Size(162, 26)
        Me.MT_C_Meeting_List.Text = "لیست قرار ملاقاتها"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(159, 6)
        '
        'MT_C_Survery
        '
        Me.MT_C_Survery.Name = "MT_C_Survery"
        Me.MT_C_Survery.Size = New System.Drawing.Size(162, 26)
        Me.MT_C_Survery.Text = "نظر سنجی"
        '
        'MT_C_Survery_List
        '
        Me.MT_C_Survery_List.Name = "MT_C_Survery_List"
        Me.MT_C_Survery_List.Size = New System.Drawing.Size(162, 26)
        Me.MT_C_Survery_List.Text = "لیست نظر سنجی خا"
        '
        'دبیرخانهToolStripMenuItem
        '
        Me.دبیرخانهToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_AN_Recive, Me.Mt_AN_Recive_E, Me.ToolStripSeparator1, Me.Mt_AN_Send, Me.Mt_AN_Send_E, Me.ToolStripSeparator40})
        Me.دبیرخانهToolStripMenuItem.Name = "دبیرخانهToolStripMenuItem"
        Me.دبیرخانهToolStripMenuItem.Size = New System.Drawing.Size(60, 26)
        Me.دبیرخانهToolStripMenuItem.Text = "دبیرخانه"
        '
        'Mt_AN_Recive
        '
        Me.Mt_AN_Recive.Name = "Mt_AN_Recive"
        Me.Mt_AN_Recive.Size = New System.Drawing.Size(208, 26)
        Me.Mt_AN_Recive.Text = "نامه های وارده"
        '
        'Mt_AN_Recive_E
        '
        Me.Mt_AN_Recive_E.Name = "Mt_AN_Recive_E"
        Me.Mt_AN_Recive_E.Size = New System.Drawing.Size(208, 26)
        Me.Mt_AN_Recive_E.Text = "حذف و اصلاح نامه های وارده"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'Mt_AN_Send
        '
        Me.Mt_AN_Send.Name = "Mt_AN_Send"
        Me.Mt_AN_Send.Size = New System.Drawing.Size(208, 26)
        Me.Mt_AN_Send.Text = "نامه های صادره"
        '
        'Mt_AN_Send_E
        '
        Me.Mt_AN_Send_E.Name = "Mt_AN_Send_E"
        Me.Mt_AN_Send_E.Size = New System.Drawing.Size(208, 26)
        Me.Mt_AN_Send_E.Text = "حذف و اصلاح نامه های صادره"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(205, 6)
        '
        'سامانهپيامكToolStripMenuItem1
        '
        Me.سامانهپيامكToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.سامانهپيامكToolStripMenuItem, Me.ToolStripSeparator4, Me.ایمیلToolStripMenuItem})
        Me.سامانهپيامكToolStripMenuItem1.Name = "سامانهپيامكToolStripMenuItem1"
        Me.سامانهپيامكToolStripMenuItem1.Size = New System.Drawing.Size(107, 26)
        Me.سامانهپيامكToolStripMenuItem1.Text = "سامانه اطلاع رسانی"
        '
        'سامانهپيامكToolStripMenuItem
        '
        Me.سامانهپيامكToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_SMS_Setting, Me.Mt_SMS_Modem_Setting, Me.Mt_SMS_Setting_Send, Me.Mt_SMS_USSD, Me.ToolStripSeparator24, Me.Mt_SMS_SendOne, Me.ToolStripSeparator29, Me.Mt_SMS_SendList, Me.ToolStripSeparator30, Me.Mt_SMS_SendBGN, Me.ToolStripSeparator31, Me.Mt_SMS_Recive, Me.Mt_SMS_Recive_List, Me.ToolStripSeparator34, Me.Mt_SMS_Send_List, Me.Mt_SMS_G_Send, Me.ToolStripSeparator37, Me.Mt_SMS_Send_All})
        Me.سامانهپيامكToolStripMenuItem.Name = "سامانهپيامكToolStripMenuItem"
        Me.سامانهپيامكToolStripMenuItem.Size = New System.Drawing.Size(153, 26)
        Me.سامانهپيامكToolStripMenuItem.Text = "پیامک (SMS)"
        '
        'Mt_SMS_Setting
        '
        Me.Mt_SMS_Setting.Name = "Mt_SMS_Setting"
        Me.Mt_SMS_Setting.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_Setting.Text = "تنظيمات سامانه اينترنتي"
        '
        'Mt_SMS_Modem_Setting
        '
        Me.Mt_SMS_Modem_Setting.Name = "Mt_SMS_Modem_Setting"
        Me.Mt_SMS_Modem_Setting.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_Modem_Setting.Text = "تنظیمات مودم پیامک"
        '
        'Mt_SMS_Setting_Send
        '
        Me.Mt_SMS_Setting_Send.Name = "Mt_SMS_Setting_Send"
        Me.Mt_SMS_Setting_Send.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_Setting_Send.Text = "تنظيمات پیامک هوشمند"
        '
        'Mt_SMS_USSD
        '
        Me.Mt_SMS_USSD.Name = "Mt_SMS_USSD"
        Me.Mt_SMS_USSD.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_USSD.Text = "ارسال فرمان USSD"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(244, 6)
        '
        'Mt_SMS_SendOne
        '
        Me.Mt_SMS_SendOne.Name = "Mt_SMS_SendOne"
        Me.Mt_SMS_SendOne.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.Mt_SMS_SendOne.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_SendOne.Text = "ارسال پيام فوري"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(244, 6)
        '
        'Mt_SMS_SendList
        '
        Me.Mt_SMS_SendList.Name = "Mt_SMS_SendList"
        Me.Mt_SMS_SendList.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_SendList.Text = "صندوق ارسال پيامها"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(244, 6)
        '
        'Mt_SMS_SendBGN
        '
        Me.Mt_SMS_SendBGN.Name = "Mt_SMS_SendBGN"
        Me.Mt_SMS_SendBGN.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_SendBGN.Text = "بررسي وضيعت پيامها"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(244, 6)
        '
        'Mt_SMS_Recive
        '
        Me.Mt_SMS_Recive.Name = "Mt_SMS_Recive"
        Me.Mt_SMS_Recive.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_Recive.Text = "دریافت پیامکها از سامانه"
        '
        'Mt_SMS_Recive_List
        '
        Me.Mt_SMS_Recive_List.Name = "Mt_SMS_Recive_List"
        Me.Mt_SMS_Recive_List.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_Recive_List.Text = "صندوق پیامهای دریافتی"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(244, 6)
        '
        'Mt_SMS_Send_List
        '
        Me.Mt_SMS_Send_List.Name = "Mt_SMS_Send_List"
        Me.Mt_SMS_Send_List.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_Send_List.Text = "پیامهای ارسالی"
        '
        'Mt_SMS_G_Send
        '
        Me.Mt_SMS_G_Send.Name = "Mt_SMS_G_Send"
        Me.Mt_SMS_G_Send.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_G_Send.Text = "گزارش پيامهاي ارسالي"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(244, 6)
        '
        'Mt_SMS_Send_All
        '
        Me.Mt_SMS_Send_All.Name = "Mt_SMS_Send_All"
        Me.Mt_SMS_Send_All.Size = New System.Drawing.Size(247, 26)
        Me.Mt_SMS_Send_All.Text = "ارسال گروهی پیامک از فایل اکسل"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(150, 6)
        '
        'ایمیلToolStripMenuItem
        '
        Me.ایمیلToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_Email_Setting, Me.Mt_Email_User, Me.ToolStripSeparator33, Me.Mt_Email_Recive, Me.ToolStripSeparator35, Me.Mt_Email_Send, Me.Mt_Email_Reciv_List, Me.Mt_Email_Send_List})
        Me.ایمیلToolStripMenuItem.Name = "ایمیلToolStripMenuItem"
        Me.ایمیلToolStripMenuItem.Size = New System.Drawing.Size(153, 26)
        Me.ایمیلToolStripMenuItem.Text = "ایمیل (Email)"
        '
        'Mt_Email_Setting
        '
        Me.Mt_Email_Setting.Name = "Mt_Email_Setting"
        Me.Mt_Email_Setting.Size = New System.Drawing.Size(225, 26)
        Me.Mt_Email_Setting.Text = "تنظیمات عمومی ایمیل"
        '
        'Mt_Email_User
        '
        Me.Mt_Email_User.Name = "Mt_Email_User"
        Me.Mt_Email_User.Size = New System.Drawing.Size(225, 26)
        Me.Mt_Email_User.Text = "تنظيمات ايميل كاربران"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(222, 6)
        '
        'Mt_Email_Recive
        '
        Me.Mt_Email_Recive.Name = "Mt_Email_Recive"
        Me.Mt_Email_Recive.Size = New System.Drawing.Size(225, 26)
        Me.Mt_Email_Recive.Text = "دریافت ایمیلها از سرور"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(222, 6)
        '
        'Mt_Email_Send
        '
        Me.Mt_Email_Send.Name = "Mt_Email_Send"
        Me.Mt_Email_Send.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.Mt_Email_Send.Size = New System.Drawing.Size(225, 26)
        Me.Mt_Email_Send.Text = "ارسال ايميل"
        '
        'Mt_Email_Reciv_List
        '
        Me.Mt_Email_Reciv_List.Name = "Mt_Email_Reciv_List"
        Me.Mt_Email_Reciv_List.Size = New System.Drawing.Size(225, 26)
        Me.Mt_Email_Reciv_List.Text = "ایمیلهای دریافتی"
        '
        'Mt_Email_Send_List
        '
        Me.Mt_Email_Send_List.Name = "Mt_Email_Send_List"
        Me.Mt_Email_Send_List.Size = New System.Drawing.Size(225, 26)
        Me.Mt_Email_Send_List.Text = "ایمیلهای ارسالی"
        '
        'پزشکانToolStripMenuItem
        '
        Me.پزشکانToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_S_Tahsildar, Me.ToolStripSeparator7, Me.Mt_S_Shobe, Me.ToolStripSeparator13, Me.Mt_khadamat, Me.ToolStripSeparator17, Me.Mt_S_ADD_Edit, Me.Mt_S_ADD_Convert, Me.ToolStripSeparator54, Me.Mt_S_Refresh, Me.ToolStripSeparator18, Me.Mt_S_Sanad})
        Me.پزشکانToolStripMenuItem.Name = "پزشکانToolStripMenuItem"
        Me.پزشکانToolStripMenuItem.Size = New System.Drawing.Size(57, 26)
        Me.پزشکانToolStripMenuItem.Text = "تنظیمات"
        '
        'Mt_S_Tahsildar
        '
        Me.Mt_S_Tahsildar.Name = "Mt_S_Tahsildar"
        Me.Mt_S_Tahsildar.Size = New System.Drawing.Size(187, 26)
        Me.Mt_S_Tahsildar.Text = "تعریف عوامل فروش"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(184, 6)
        '
        'Mt_S_Shobe
        '
        Me.Mt_S_Shobe.Name = "Mt_S_Shobe"
        Me.Mt_S_Shobe.Size = New System.Drawing.Size(187, 26)
        Me.Mt_S_Shobe.Text = "تعریف شعب"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(184, 6)
        '
        'Mt_khadamat
        '
        Me.Mt_khadamat.Name = "Mt_khadamat"
        Me.Mt_khadamat.Size = New System.Drawing.Size(187, 26)
        Me.Mt_khadamat.Text = "تعریف خدمات"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(184, 6)
        '
        'Mt_S_ADD_Edit
        '
        Me.Mt_S_ADD_Edit.Name = "Mt_S_ADD_Edit"
        Me.Mt_S_ADD_Edit.Size = New System.Drawing.Size(187, 26)
        Me.Mt_S_ADD_Edit.Text = "مدیریت آدرسها"
        '
        'Mt_S_ADD_Convert
        '
        Me.Mt_S_ADD_Convert.Name = "Mt_S_ADD_Convert"
        Me.Mt_S_ADD_Convert.Size = New System.Drawing.Size(187, 26)
        Me.Mt_S_ADD_Convert.Text = "جابجایی آدرسها"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(184, 6)
        '
        'Mt_S_Refresh
        '
        Me.Mt_S_Refresh.Name = "Mt_S_Refresh"
        Me.Mt_S_Refresh.Size = New System.Drawing.Size(187, 26)
        Me.Mt_S_Refresh.Text = "بروزرسانی اطلاعات مالی"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(184, 6)
        '
        'Mt_S_Sanad
        '
        Me.Mt_S_Sanad.Name = "Mt_S_Sanad"
        Me.Mt_S_Sanad.Size = New System.Drawing.Size(187, 26)
        Me.Mt_S_Sanad.Text = "ارسال اسناد به حسابداری"
        '
        'گزارشاتToolStripMenuItem
        '
        Me.گزارشاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_Report_Contact, Me.Mt_Report_Faktor, Me.Mt_Report_Naghd_D, Me.ToolStripSeparator11, Me.Mt_Report_Tamas, Me.Mt_Report_Dashboard})
        Me.گزارشاتToolStripMenuItem.Name = "گزارشاتToolStripMenuItem"
        Me.گزارشاتToolStripMenuItem.Size = New System.Drawing.Size(60, 26)
        Me.گزارشاتToolStripMenuItem.Text = "گزارشات"
        '
        'Mt_Report_Contact
        '
        Me.Mt_Report_Contact.Name = "Mt_Report_Contact"
        Me.Mt_Report_Contact.Size = New System.Drawing.Size(165, 26)
        Me.Mt_Report_Contact.Text = "گزارش مخاطبین"
        '
        'Mt_Report_Faktor
        '
        Me.Mt_Report_Faktor.Name = "Mt_Report_Faktor"
        Me.Mt_Report_Faktor.Size = New System.Drawing.Size(165, 26)
        Me.Mt_Report_Faktor.Text = "گزارش فروش"
        '
        'Mt_Report_Tamas
        '
        Me.Mt_Report_Tamas.Name = "Mt_Report_Tamas"
        Me.Mt_Report_Tamas.Size = New System.Drawing.Size(165, 26)
        Me.Mt_Report_Tamas.Text = "گزارش تماسها"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(162, 6)
        '
        'Mt_Report_Dashboard
        '
        Me.Mt_Report_Dashboard.Name = "Mt_Report_Dashboard"
        Me.Mt_Report_Dashboard.Size = New System.Drawing.Size(165, 26)
        Me.Mt_Report_Dashboard.Text = "داشبورد مدیریت"
        '
        'مديريتToolStripMenuItem
        '
        Me.مديريتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.کاربرانToolStripMenuItem, Me.ToolStripSeparator3, Me.Mt_ST_Setting, Me.بانكاطلاعاتيToolStripMenuItem, Me.ToolStripSeparator26, Me.Mt_ST_Update, Me.Mt_ST_About})
        Me.مديريتToolStripMenuItem.Name = "مديريتToolStripMenuItem"
        Me.مديريتToolStripMenuItem.Size = New System.Drawing.Size(56, 26)
        Me.مديريتToolStripMenuItem.Text = "مديريت"
        '
        'کاربرانToolStripMenuItem
        '
        Me.کاربرانToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_ST_U_Tarif, Me.Mt_ST_U_Setting, Me.ToolStripSeparator27, Me.Mt_ST_U_Report})
        Me.کاربرانToolStripMenuItem.Name = "کاربرانToolStripMenuItem"
        Me.کاربرانToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        Me.کاربرانToolStripMenuItem.Text = "کاربران"
        '
        'Mt_ST_U_Tarif
        '
        Me.Mt_ST_U_Tarif.Name = "Mt_ST_U_Tarif"
        Me.Mt_ST_U_Tarif.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.Mt_ST_U_Tarif.Size = New System.Drawing.Size(198, 26)
        Me.Mt_ST_U_Tarif.Text = "تعريف كاربران"
        '
        'Mt_ST_U_Setting
        '
        Me.Mt_ST_U_Setting.Name = "Mt_ST_U_Setting"
        Me.Mt_ST_U_Setting.Size = New System.Drawing.Size(198, 26)
        Me.Mt_ST_U_Setting.Text = "تغيير مشخصات كاربر"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(195, 6)
        '
        'Mt_ST_U_Report
        '
        Me.Mt_ST_U_Report.Name = "Mt_ST_U_Report"
        Me.Mt_ST_U_Report.Size = New System.Drawing.Size(198, 26)
        Me.Mt_ST_U_Report.Text = "گزارشات كاربران"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(158, 6)
        '
        'Mt_ST_Setting
        '
        Me.Mt_ST_Setting.Name = "Mt_ST_Setting"
        Me.Mt_ST_Setting.Size = New System.Drawing.Size(161, 26)
        Me.Mt_ST_Setting.Text = "تنظيمات نرم افزار"
        '
        'بانكاطلاعاتيToolStripMenuItem
        '
        Me.بانكاطلاعاتيToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_S_B_BackDore, Me.ToolStripSeparator8, Me.Mt_S_B_Restore, Me.ToolStripSeparator9, Me.Mt_S_B_Setting, Me.Mt_S_B_SQL})
        Me.بانكاطلاعاتيToolStripMenuItem.Name = "بانكاطلاعاتيToolStripMenuItem"
        Me.بانكاطلاعاتيToolStripMenuItem.Size = New System.Drawing.Size(161, 26)
        Me.بانكاطلاعاتيToolStripMenuItem.Text = "بانك اطلاعاتي"
        '
        'Mt_S_B_BackDore
        '
        Me.Mt_S_B_BackDore.Name = "Mt_S_B_BackDore"
        Me.Mt_S_B_BackDore.Size = New System.Drawing.Size(190, 26)
        Me.Mt_S_B_BackDore.Text = "پشتيبانگيري از دوره جاري"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(187, 6)
        '
        'Mt_S_B_Restore
        '
        Me.Mt_S_B_Restore.Name = "Mt_S_B_Restore"
        Me.Mt_S_B_Restore.Size = New System.Drawing.Size(190, 26)
        Me.Mt_S_B_Restore.Text = "بازيابي اطلاعات"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(187, 6)
        '
        'Mt_S_B_Setting
        '
        Me.Mt_S_B_Setting.Name = "Mt_S_B_Setting"
        Me.Mt_S_B_Setting.Size = New System.Drawing.Size(190, 26)
        Me.Mt_S_B_Setting.Text = "تنظيمات بانك اطلاعاتي"
        '
        'Mt_S_B_SQL
        '
        Me.Mt_S_B_SQL.Name = "Mt_S_B_SQL"
        Me.Mt_S_B_SQL.Size = New System.Drawing.Size(190, 26)
        Me.Mt_S_B_SQL.Text = "پردازشگر فرامين SQL"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(158, 6)
        '
        'Mt_ST_Update
        '
        Me.Mt_ST_Update.Name = "Mt_ST_Update"
        Me.Mt_ST_Update.Size = New System.Drawing.Size(161, 26)
        Me.Mt_ST_Update.Text = "بروزرسانی از سایت"
        '
        'Mt_ST_About
        '
        Me.Mt_ST_About.Name = "Mt_ST_About"
        Me.Mt_ST_About.Size = New System.Drawing.Size(161, 26)
        Me.Mt_ST_About.Text = "دریاره ما"
        '
        'MT_FM
        '
        Me.MT_FM.Name = "MT_FM"
        Me.MT_FM.Size = New System.Drawing.Size(95, 26)
        Me.MT_FM.Text = "فرم های سفارشی"
        '
        'TS_Time
        '
        Me.TS_Time.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_Time.BackColor = My.MySettings.Default.cmd_BackColor
        Me.TS_Time.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TS_Time.Font = New System.Drawing.Font("NI7SEG", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TS_Time.Name = "TS_Time"
        Me.TS_Time.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TS_Time.Size = New System.Drawing.Size(150, 26)
        Me.TS_Time.Text = "08:01:01"
        Me.TS_Time.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'خروجToolStripMenuItem1
        '
        Me.خروجToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MT_Exit})
        Me.خروجToolStripMenuItem1.Name = "خروجToolStripMenuItem1"
        Me.خروجToolStripMenuItem1.Size = New System.Drawing.Size(48, 26)
        Me.خروجToolStripMenuItem1.Text = "خروج"
        '
        'MT_Exit
        '
        Me.MT_Exit.Name = "MT_Exit"
        Me.MT_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.MT_Exit.Size = New System.Drawing.Size(170, 26)
        Me.MT_Exit.Text = "خروج"
        '
        'TSL_Update
        '
        Me.TSL_Update.BackColor = System.Drawing.Color.Red
        Me.TSL_Update.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TSL_Update.ForeColor = System.Drawing.Color.Black
        Me.TSL_Update.Name = "TSL_Update"
        Me.TSL_Update.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TSL_Update.Size = New System.Drawing.Size(62, 45)
        Me.TSL_Update.Text = "524110"
        Me.TSL_Update.Visible = False
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(277, 6)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(254, 6)
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(149, 6)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = My.MySettings.Default.cmd_BackColor
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.TssTime, Me.ToolStripStatusLabel3, Me.TslUser, Me.ToolStripStatusLabel6, Me.TslDate, Me.ToolStripStatusLabel1, Me.TSL_Update, Me.ToolStripStatusLabel4, Me.Tsl_Tavalod_KH, Me.TSL_Calender})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 623)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.Size = New System.Drawing.Size(1068, 50)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TL_Short_New, Me.TL_Short_Save, Me.TL_Short_Edit, Me.ToolStripSeparator43, Me.مدیریتToolStripMenuItem})
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(98, 48)
        Me.ToolStripStatusLabel2.Text = "مديريت ميانبرها"
        '
        'TL_Short_New
        '
        Me.TL_Short_New.Enabled = False
        Me.TL_Short_New.Name = "TL_Short_New"
        Me.TL_Short_New.Size = New System.Drawing.Size(187, 22)
        Me.TL_Short_New.Text = "كليد جديد"
        '
        'TL_Short_Save
        '
        Me.TL_Short_Save.Enabled = False
        Me.TL_Short_Save.Name = "TL_Short_Save"
        Me.TL_Short_Save.Size = New System.Drawing.Size(187, 22)
        Me.TL_Short_Save.Text = "ذخيره اصلاحات"
        '
        'TL_Short_Edit
        '
        Me.TL_Short_Edit.Name = "TL_Short_Edit"
        Me.TL_Short_Edit.Size = New System.Drawing.Size(187, 22)
        Me.TL_Short_Edit.Text = "اصلاح و جابجايي كليدها"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(184, 6)
        '
        'مدیریتToolStripMenuItem
        '
        Me.مدیریتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TL_RENMENO_Short_Save, Me.TL_RENMENO_Short_Edit, Me.TL_RENMENO_Short_Reset})
        Me.مدیریتToolStripMenuItem.Name = "مدیریتToolStripMenuItem"
        Me.مدیریتToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.مدیریتToolStripMenuItem.Text = "مدیریت  لیستها"
        '
        'TL_RENMENO_Short_Save
        '
        Me.TL_RENMENO_Short_Save.Enabled = False
        Me.TL_RENMENO_Short_Save.Name = "TL_RENMENO_Short_Save"
        Me.TL_RENMENO_Short_Save.Size = New System.Drawing.Size(197, 22)
        Me.TL_RENMENO_Short_Save.Text = "ذخيره اصلاحات"
        '
        'TL_RENMENO_Short_Edit
        '
        Me.TL_RENMENO_Short_Edit.Name = "TL_RENMENO_Short_Edit"
        Me.TL_RENMENO_Short_Edit.Size = New System.Drawing.Size(197, 22)
        Me.TL_RENMENO_Short_Edit.Text = "اصلاح و جابجايي لیستها"
        '
        'TL_RENMENO_Short_Reset
        '
        Me.TL_RENMENO_Short_Reset.Name = "TL_RENMENO_Short_Reset"
        Me.TL_RENMENO_Short_Reset.Size = New System.Drawing.Size(197, 22)
        Me.TL_RENMENO_Short_Reset.Text = "بازگشت به تنظيمات اوليه"
        '
        'TssTime
        '
        Me.TssTime.AutoSize = False
        Me.TssTime.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TssTime.ForeColor = System.Drawing.Color.White
        Me.TssTime.Name = "TssTime"
        Me.TssTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TssTime.Size = New System.Drawing.Size(102, 45)
        Me.TssTime.Text = "08:45:10 ق.ظ"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(40, 45)
        Me.ToolStripStatusLabel3.Text = "           "
        '
        'TslUser
        '
        Me.TslUser.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TslUser.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.TslUser.Name = "TslUser"
        Me.TslUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TslUser.Size = New System.Drawing.Size(89, 45)
        Me.TslUser.Text = "كاربر: سارا"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(40, 45)
        Me.ToolStripStatusLabel6.Text = "           "
        '
        'TslDate
        '
        Me.TslDate.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TslDate.ForeColor = System.Drawing.Color.LightBlue
        Me.TslDate.Name = "TslDate"
        Me.TslDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TslDate.Size = New System.Drawing.Size(150, 45)
        Me.TslDate.Text = "دوشنبه 25 مرداد 1385"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 45)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(489, 45)
        Me.ToolStripStatusLabel4.Spring = True
        Me.ToolStripStatusLabel4.Text = "               "
        '
        'Tsl_Tavalod_KH
        '
        Me.Tsl_Tavalod_KH.ActiveLinkColor = System.Drawing.Color.Red
        Me.Tsl_Tavalod_KH.BackColor = System.Drawing.Color.Indigo
        Me.Tsl_Tavalod_KH.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Tsl_Tavalod_KH.ForeColor = System.Drawing.Color.White
        Me.Tsl_Tavalod_KH.Name = "Tsl_Tavalod_KH"
        Me.Tsl_Tavalod_KH.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Tsl_Tavalod_KH.Size = New System.Drawing.Size(147, 45)
        Me.Tsl_Tavalod_KH.Text = "سالروز تولد برای 6 خیر"
        Me.Tsl_Tavalod_KH.Visible = False
        '
        'TSL_Calender
        '
        Me.TSL_Calender.AutoSize = False
        Me.TSL_Calender.AutoToolTip = True
        Me.TSL_Calender.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TSL_Calender.BorderStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.TSL_Calender.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSL_Calender.DoubleClickEnabled = True
        Me.TSL_Calender.Image = My.Resources.Resources.cal
        Me.TSL_Calender.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TSL_Calender.IsLink = True
        Me.TSL_Calender.Name = "TSL_Calender"
        Me.TSL_Calender.Size = New System.Drawing.Size(45, 45)
        Me.TSL_Calender.ToolTipText = "تقویم کاری"
        '
        'Z_SMS1
        '
        Me.Z_SMS1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_SMS1.Location = New System.Drawing.Point(738, 174)
        Me.Z_SMS1.Name = "Z_SMS1"
        Me.Z_SMS1.Size = New System.Drawing.Size(318, 120)
        Me.Z_SMS1.SQL_User_List = "Select Code_User,Name_User From User_Setting Where BGN = 1"
        Me.Z_SMS1.TabIndex = 19
        Me.Z_SMS1.Z_Progress_Value = -1
        '
        'Show_Panel_Report
        '
        Me.Show_Panel_Report.BackColor = My.MySettings.Default.cmd_BackColor
        Me.Show_Panel_Report.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Show_Panel_Report.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Show_Panel_Report.Location = New System.Drawing.Point(-1, 547)
        Me.Show_Panel_Report.Name = "Show_Panel_Report"
        Me.Show_Panel_Report.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Show_Panel_Report.Size = New System.Drawing.Size(28, 56)
        Me.Show_Panel_Report.TabIndex = 22
        Me.Show_Panel_Report.Text = ">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Show_Panel_Report.UseVisualStyleBackColor = False
        Me.Show_Panel_Report.Visible = False
        '
        'Report_Panel
        '
        Me.Report_Panel.BackColor = System.Drawing.Color.LightSlateGray
        Me.Report_Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Report_Panel.Location = New System.Drawing.Point(-1, 441)
        Me.Report_Panel.Name = "Report_Panel"
        Me.Report_Panel.Size = New System.Drawing.Size(210, 100)
        Me.Report_Panel.TabIndex = 21
        '
        'CMS_Report
        '
        Me.CMS_Report.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_SR_Del, Me.TS_SR_Edit})
        Me.CMS_Report.Name = "ContextMenuStrip1"
        Me.CMS_Report.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS_Report.Size = New System.Drawing.Size(138, 48)
        '
        'TS_SR_Del
        '
        Me.TS_SR_Del.Name = "TS_SR_Del"
        Me.TS_SR_Del.Size = New System.Drawing.Size(137, 22)
        Me.TS_SR_Del.Text = "حذف گزارش"
        '
        'TS_SR_Edit
        '
        Me.TS_SR_Edit.Name = "TS_SR_Edit"
        Me.TS_SR_Edit.Size = New System.Drawing.Size(137, 22)
        Me.TS_SR_Edit.Text = "اصلاح گزارش"
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Panel1
        '
        Me.Panel1.BackColor = My.MySettings.Default.cmd_BackColor
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GR_Other)
        Me.Panel1.Controls.Add(Me.GR_Note)
        Me.Panel1.Controls.Add(Me.GR_Erja)
        Me.Panel1.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "cmd_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Panel1.Location = New System.Drawing.Point(-202, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(450, 420)
        Me.Panel1.TabIndex = 23
        '
        'GR_Other
        '
        Me.GR_Other.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_Other.Controls.Add(Me.Z_Date1)
        Me.GR_Other.Controls.Add(Me.cmdRefresh)
        Me.GR_Other.Controls.Add(Me.cmdPrint)
        Me.GR_Other.Controls.Add(Me.Label16)
        Me.GR_Other.Controls.Add(Me.DGW_Other)
        Me.GR_Other.ForeColor = System.Drawing.Color.White
        Me.GR_Other.Location = New System.Drawing.Point(3, 257)
        Me.GR_Other.Name = "GR_Other"
        Me.GR_Other.Size = New System.Drawing.Size(440, 226)
        Me.GR_Other.TabIndex = 14
        Me.GR_Other.TabStop = False
        Me.GR_Other.Tag = "GR_Other"
        Me.GR_Other.Text = "برنامه کاری"
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(223, 22)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(158, 29)
        Me.Z_Date1.TabIndex = 57
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackColor = System.Drawing.Color.DarkGray
        Me.cmdRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefresh.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdRefresh.Location = New System.Drawing.Point(160, 22)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(57, 29)
        Me.cmdRefresh.TabIndex = 56
        Me.cmdRefresh.Text = "بازخوانی"
        Me.cmdRefresh.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.DarkGray
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Font = New System.Drawing.Font("B Titr", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(8, 22)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(100, 29)
        Me.cmdPrint.TabIndex = 55
        Me.cmdPrint.Text = "چاپ قبض"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(387, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 29)
        Me.Label16.TabIndex = 49
        Me.Label16.Text = "تاریخ:"
        '
        'DGW_Other
        '
        Me.DGW_Other.AllowUserToAddRows = False
        Me.DGW_Other.AllowUserToDeleteRows = False
        Me.DGW_Other.AllowUserToResizeRows = False
        Me.DGW_Other.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW_Other.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DGW_Other.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGW_Other.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW_Other.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW_Other.Location = New System.Drawing.Point(5, 57)
        Me.DGW_Other.MultiSelect = False
        Me.DGW_Other.Name = "DGW_Other"
        Me.DGW_Other.ReadOnly = True
        Me.DGW_Other.RowHeadersWidth = 20
        Me.DGW_Other.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW_Other.ShowEditingIcon = False
        Me.DGW_Other.Size = New System.Drawing.Size(432, 167)
        Me.DGW_Other.TabIndex = 14
        '
        'GR_Note
        '
        Me.GR_Note.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_Note.Controls.Add(Me.DGW_Note)
        Me.GR_Note.ForeColor = System.Drawing.Color.White
        Me.GR_Note.Location = New System.Drawing.Point(3, 97)
        Me.GR_Note.Name = "GR_Note"
        Me.GR_Note.Size = New System.Drawing.Size(440, 92)
        Me.GR_Note.TabIndex = 13
        Me.GR_Note.TabStop = False
        Me.GR_Note.Tag = "GR_Note"
        Me.GR_Note.Text = "يادداشتها"
        '
        'DGW_Note
        '
        Me.DGW_Note.AllowUserToAddRows = False
        Me.DGW_Note.AllowUserToDeleteRows = False
        Me.DGW_Note.AllowUserToResizeRows = False
        Me.DGW_Note.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW_Note.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DGW_Note.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGW_Note.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW_Note.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW_Note.Location = New System.Drawing.Point(5, 24)
        Me.DGW_Note.MultiSelect = False
        Me.DGW_Note.Name = "DGW_Note"
        Me.DGW_Note.ReadOnly = True
        Me.DGW_Note.RowHeadersWidth = 20
        Me.DGW_Note.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW_Note.ShowEditingIcon = False
        Me.DGW_Note.Size = New System.Drawing.Size(432, 66)
        Me.DGW_Note.TabIndex = 14
        '
        'GR_Erja
        '
        Me.GR_Erja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_Erja.Controls.Add(Me.DGW_Erja)
        Me.GR_Erja.ForeColor = System.Drawing.Color.White
        Me.GR_Erja.Location = New System.Drawing.Point(3, -1)
        Me.GR_Erja.Name = "GR_Erja"
        Me.GR_Erja.Size = New System.Drawing.Size(440, 92)
        Me.GR_Erja.TabIndex = 10
        Me.GR_Erja.TabStop = False
        Me.GR_Erja.Tag = "GR_Erja"
        Me.GR_Erja.Text = "ارجاعات"
        '
        'DGW_Erja
        '
        Me.DGW_Erja.AllowUserToAddRows = False
        Me.DGW_Erja.AllowUserToDeleteRows = False
        Me.DGW_Erja.AllowUserToResizeRows = False
        Me.DGW_Erja.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW_Erja.BackgroundColor = System.Drawing.Color.DarkGray
        Me.DGW_Erja.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGW_Erja.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGW_Erja.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW_Erja.Location = New System.Drawing.Point(4, 24)
        Me.DGW_Erja.MultiSelect = False
        Me.DGW_Erja.Name = "DGW_Erja"
        Me.DGW_Erja.ReadOnly = True
        Me.DGW_Erja.RowHeadersWidth = 20
        Me.DGW_Erja.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW_Erja.ShowEditingIcon = False
        Me.DGW_Erja.Size = New System.Drawing.Size(432, 66)
        Me.DGW_Erja.TabIndex = 12
        '
        'Show_Panel
        '
        Me.Show_Panel.BackColor = System.Drawing.Color.DarkGray
        Me.Show_Panel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Show_Panel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Show_Panel.Location = New System.Drawing.Point(247, 412)
        Me.Show_Panel.Name = "Show_Panel"
        Me.Show_Panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Show_Panel.Size = New System.Drawing.Size(28, 56)
        Me.Show_Panel.TabIndex = 24
        Me.Show_Panel.Text = "<"
        Me.Show_Panel.UseVisualStyleBackColor = False
        '
        'Time_Event
        '
        Me.Time_Event.Enabled = True
        Me.Time_Event.Interval = 30000
        '
        'Tim_Panel
        '
        Me.Tim_Panel.Interval = 10
        '
        'Tim_RENMENO
        '
        Me.Tim_RENMENO.Enabled = True
        Me.Tim_RENMENO.Interval = 60000
        '
        'Time_First_Load
        '
        Me.Time_First_Load.Interval = 500
        '
        'CallLine1
        '
        Me.CallLine1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Can1.Line_Number = "5550123"
        Can1.Login = False
        Can1.Status = CType(0, RALVELIN.VOIP.Z_Asterisk.Status_Line)
        Me.CallLine1.Asterisk = Can1
        Me.CallLine1.Font = New System.Drawing.Font("H_Titr", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CallLine1.Line_Number = "5550123"
        Me.CallLine1.Location = New System.Drawing.Point(738, 295)
        Me.CallLine1.Logs_Visible = True
        Me.CallLine1.Name = "CallLine1"
        Me.CallLine1.Pish_Code = Nothing
        Me.CallLine1.Size = New System.Drawing.Size(318, 209)
        Me.CallLine1.Status = CType(0, RALVELIN.VOIP.Z_Asterisk.Status_Line)
        Me.CallLine1.TabIndex = 26
        Me.CallLine1.Zip_Code = Nothing
        '
        'Z_Email1
        '
        Me.Z_Email1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Email1.Location = New System.Drawing.Point(738, 48)
        Me.Z_Email1.Name = "Z_Email1"
        Me.Z_Email1.Size = New System.Drawing.Size(318, 120)
        Me.Z_Email1.TabIndex = 17
        Me.Z_Email1.Z_Find_Email_String = Nothing
        Me.Z_Email1.Z_Progress_Value_Recive = 100
        Me.Z_Email1.Z_Progress_Value_Send = -1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(337, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(210, 63)
        Me.Button1.TabIndex = 27
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Mt_Report_Naghd_D
        '
        Me.Mt_Report_Naghd_D.Name = "Mt_Report_Naghd_D"
        Me.Mt_Report_Naghd_D.Size = New System.Drawing.Size(165, 26)
        Me.Mt_Report_Naghd_D.Text = "گزارش دریافت وجه"
        '
        'MdiMainForm
        '
        Me.ClientSize = New System.Drawing.Size(1068, 673)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CallLine1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Show_Panel)
        Me.Controls.Add(Me.Show_Panel_Report)
        Me.Controls.Add(Me.Report_Panel)
        Me.Controls.Add(Me.Z_SMS1)
        Me.Controls.Add(Me.Z_Email1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("BackColor", My.MySettings.Default, "Form_BackColor", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "MdiMainForm"
        Me.ShowIcon = True
        Me.ShowInTaskbar = True
        Me.Text = "نرم افزار مدیریت مخاطبین - نسخه ویژه"
        Me.CMS_Shortcut.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.CMS_Report.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GR_Other.ResumeLayout(False)
        Me.GR_Other.PerformLayout()
        CType(Me.DGW_Other, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GR_Note.ResumeLayout(False)
        CType(Me.DGW_Note, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GR_Erja.ResumeLayout(False)
        CType(Me.DGW_Erja, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents مديريتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimTime As System.Windows.Forms.Timer
    Friend WithEvents CMS_Shortcut As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmM_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmM_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_ST_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents خروجToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بانكاطلاعاتيToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_S_B_BackDore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_S_B_Restore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_S_B_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TssTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TslUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TslDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TS_Time As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Mt_S_B_SQL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Z_SMS1 As RALVELIN.SMS.Z_SMS
    Friend WithEvents Z_Email1 As RALVELIN.Email.Z_Email
    Friend WithEvents سامانهپيامكToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سامانهپيامكToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Modem_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Setting_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_SendOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_SendList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_SendBGN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_Recive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_Recive_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_Send_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_SMS_G_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_SMS_Send_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ایمیلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_Email_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_Email_User As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents DGW_Note As System.Windows.Forms.DataGridView
    Friend WithEvents GR_Erja As System.Windows.Forms.GroupBox
    Friend WithEvents DGW_Erja As System.Windows.Forms.DataGridView
    Friend WithEvents Show_Panel As System.Windows.Forms.Button
    Friend WithEvents Z_Date1 As CRM.Z_Date
    Friend WithEvents Time_Event As System.Windows.Forms.Timer
    Friend WithEvents Tim_Panel As System.Windows.Forms.Timer
    Friend WithEvents Tim_RENMENO As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Tsl_Tavalod_KH As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Time_First_Load As System.Windows.Forms.Timer
    Friend WithEvents Mt_S_ADD_Convert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CallLine1 As RALVELIN.VOIP.CallLine
    Friend WithEvents Mt_S_ADD_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MT_FM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Mt_ST_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSL_Update As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator58 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_Report_Tamas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مدیریتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TL_RENMENO_Short_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TL_RENMENO_Short_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TL_RENMENO_Short_Reset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعاریفToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_C_Contacts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Mt_SMS_USSD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents فروشToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_F_Faktor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_F_Faktor_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MT_C_Contacts_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_F_Naghd_D As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_F_Naghd_D_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_Report_Dashboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_S_Refresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MT_K_Khadamat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_K_Khadamat_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MT_C_Camp_List As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_F_Naghd_P As System.Windows.Forms.ToolStripMenuItem
End Class
