' Builds and prints a service invoice, and checks whether the current user's level allows changing
' an invoice. MDL_KH_Print_Faktor loads the invoice header by code first, then uses that header's
' contact code and period to drive later queries. It fills one DataSet with several named tables:
' line items, the service catalogue, costs, visitors, units, contact, company, users and tax
' settings. It hands the whole set to Mdl_Reprot_Load, so the Persian table and column aliases are
' the names the report receives. Mdl_KH_Faktor_Level compares the user's level with the invoice's
' stored level.
Imports System.Data.SqlClient
Imports CRM.MdlsPoblic

Module mdls_Khadamat
    Public A_Is_Editble As Boolean
    Public Function MDL_KH_Print_Faktor(ByVal Meform As Form, ByVal Code_KH As Long) As Boolean
        Dim DS As New DataSet
        Dim DTL_KH_T1 As String = ""

        Dim Cmd As New SqlDataAdapter

        ' If the header load reports failure, nothing else runs and the function returns False. On
        ' success, Rows(0) below assumes at least one header row came back for this code.
        If RALVELIN_Data.Open_Data(Meform, DS, "Select Code_KH as [شماره فاكتور], Date_KH as [تاريخ فاكتور],Date_KP as [تاریخ اعتبار],SN_KH as [سريال],Code_CRM as [كد مخاطب],Code_C_Proje as [كد پروژه],Sharh_KH as [شرح],Name_KH as [نام],Tavasot as [توسط],Tel as [تلفن],Takhfif_KH as [تخفيف],Price_Kol as [مبلغ قابل پرداخت], dbo.Get_AH_Harf(Round(Price_Kol,0),'ریال')  as [مبلغ به حروف],Code_User as [كد كاربر],IS_MAL as [مشمول ماليات],Price_Mal as [ماليات بر ارزش افزوده], Price_Avarez as [عوارض],Dore as [دوره],Date_Update From KH_Khadamat Where Code_KH =" & Code_KH, Nothing, "فاكتور") = False Then Return False
        ' The contact code and period are read from the header row so later queries can filter the
        ' contact and tax settings to this invoice.
        Dim Code_CRM As Long = DS.Tables(0).Rows(0)("كد مخاطب")
        Dim Dore As Long = DS.Tables(0).Rows(0)("دوره")

        ' This key is passed unchanged as the third argument of Mdl_Reprot_Load.
        DTL_KH_T1 = "HS_KH_F"
        ' One adapter is reused for every query; each Fill adds a new named table to the same
        ' DataSet.
        Cmd.SelectCommand = New SqlCommand("Select ID_KH as [شماره ثبت],Code_KH as [كد فاكتور],Code_KHS as [كد خدمات], Sharh as [شرح خدمات],Num_KH as [تعداد],Price as [مبلغ],Takhfif as [تخفيف],SN_KHS as [فيلد 1],SN2_KHS as [فيلد 2] From KH_Khadamat_DTL Where Code_KH = " & Code_KH, RALVELIN_Data.Con)
        Cmd.Fill(DS, "اقلام فاكتور")

        Cmd.SelectCommand = New SqlCommand("Select Code_KHS as [كد خدمات],Name_KHS as [نام خدمات],Code_KH_Vahed as [كد واحد] From KH_T_DTL ", RALVELIN_Data.Con)
        Cmd.Fill(DS, "خدمات")

        Cmd.SelectCommand = New SqlCommand("Select KH_Hazine.Code_AHZ as [كد],Name_AHZ as [عنوان هزينه],Name_FHZ as [شرح هزينه],Ravesh as [روش],Darsad as [درصد],Noe as [نوع],Price_H as [مبلغ] From KH_Hazine Inner Join KH_T_Hazine ON KH_Hazine.Code_AHZ = KH_T_Hazine.Code_AHZ Where Code_KH = " & Code_KH, RALVELIN_Data.Con)
        Cmd.Fill(DS, "هزينه ها")

        ' isnull(chap,0) drops visitors whose chap is 0 or NULL, so only rows flagged nonzero
        ' reach the report.
        Cmd.SelectCommand = New SqlCommand("Select KH_Vizit.Code_AV as [كد],Name_AV as [نام واسطه],Ravesh as [روش],Darsad as [درصد],Noe as [نوع],Vaset as [به حساب واسط] From KH_Vizit Inner Join KH_T_Vizitor ON KH_Vizit.Code_AV = KH_T_Vizitor.Code_AV Where isnull(chap,0) <> 0 AND Code_KH = " & Code_KH, RALVELIN_Data.Con)
        Cmd.Fill(DS, "واسطه ها")

        Cmd.SelectCommand = New SqlCommand("Select Code_KH_Vahed as [كد واحد],Name_KH_Vahed as [واحد شمارش]  from KH_Vahed", RALVELIN_Data.Con)
        Cmd.Fill(DS, "واحد شمارش")

        'Load Contact
        'میدونم بیش از حد نیاز خودم یه اکشن نوشتم اماااااا
        'اون موقع نمی دونستم اگر این رکورد ها رو هم به طور همزمان میگرفتم بهتر بود

        Dim sqlCONTACT As String = "SELECT [Code_CRM] as [کد مخاطب],[Onvan] as [عنوان],[Name_CRM] as [نام مخاطب],[Fame_CRM] as [نام خانوادگی],[Date_T] as [تاریخ تولد],[Tel] as [تلفن],[Tel2] as [تلفن2],[Fax] as [فکس],[Mobile] as [همراه],[Add_CRM] as [آدرس],[Email] as [ایمیل],[Site] as [وبسایت],[Matn] as [توضیحات],[Code_Co] as [کد شرکت], C_Contact.BGN  as [وضعیت], C_Contact.Code_User  as [کاربر], C_Contact.Code_C_Madrak  as [کد مدرک تحصیلی], C_Contact.Code_C_Groh  as [کد گروه], C_Contact.Code_C_Noe  as [کد نوع], C_Contact.Code_C_City  as [کد شهر], C_Contact.Code_C_First  as [کد نحوه شروع تماس], C_Contact.Code_C_Tamas  as [کد شیوه ترجیحی تماس], Code_C_Soft  as [نرم افزار مرجع],[Name_C_Madrak] as [مدرک تحصیلی],[Name_C_Groh] as [گروه],[Name_C_Noe] as [نوع],[Name_C_City] as [شهر],[Name_C_First] as [نحوه شروع ارتباط],[Name_C_Tamas] as [شیوه ترجیحی تماس] FROM C_Contact Inner Join C_Groh On C_Contact.Code_C_Groh = C_Groh.Code_C_Groh Inner Join C_Noe On C_Contact.Code_C_Noe = C_Noe.Code_C_Noe Inner Join C_City On C_Contact.Code_C_City = C_City.Code_C_City Inner Join C_First On C_Contact.Code_C_First = C_First.Code_C_First Inner Join C_Tamas On C_Contact.Code_C_Tamas = C_Tamas.Code_C_Tamas Inner Join C_Madrak On C_Contact.Code_C_Madrak = C_Madrak.Code_C_Madrak Where Code_CRM =" & Code_CRM
        ' The inner joins require every lookup code on the contact to match. Rows(0) on the
        ' contact table (used for the company and email lookups) assumes a match was found.
        Cmd.SelectCommand = New SqlCommand(sqlCONTACT, RALVELIN_Data.Con)
        Cmd.Fill(DS, "مخاطب")

        ' The contact's company code goes through Null_Load before it is used to filter the
        ' company query.
        Dim Code_Co As Long = RALVELIN_Public.Null_Load(DS.Tables("مخاطب").Rows(0)("کد شرکت"))
        Dim sqlCompany As String = "SELECT Co.Code_Co AS [كد شركت], Co.Name_Co AS [نام شركت], Co.Code_PCo AS [كد اقتصادي], Co.Tel AS تلفن, Co.Tel2 AS تلفن2, Co.Fax AS فکس, Co.Mobile AS همراه, Co.Add_CRM AS آدرس, Co.Email AS ایمیل, Co.Site AS وبسایت, Co.Matn AS توضیحات, Co.BGN AS وضعیت, Co.Code_User AS کاربر, Co.Code_C_City AS [کد شهر], C_City.Name_C_City AS شهر  FROM C_Company Co INNER JOIN C_City ON Co.Code_C_City = C_City.Code_C_City Where Co.Code_Co = " & Code_Co
        Cmd.SelectCommand = New SqlCommand(sqlCompany, MdlsPoblic.RALVELIN_Data.Con)
        Cmd.Fill(DS, "شركت")

        'های لود مخاطب به این دلیل هم از این شیوه استفاده کردم که خودش دیگر نیاز به شرکت ندارد و مخاطبی وجود دارد
        'واسه هر مخاطبی یک مشتری میتونه وجود داشته باشه ولی لزوما یک مشتری فقط یک مخاطب ندارد
        'دیگه خودتون می دونیین اینارو!

        'Load user
        Cmd.SelectCommand = New SqlCommand("SELECT U.Code_User AS [كد كاربر], U.Name_User AS [نام كاربر], U.Pic_User AS تصوير, U.Tel_User AS تلفن, U.Mobile_User AS همراه, U.Email_User AS ايميل, U.Date_User AS [تاريخ تولد], U.Code_C_Semat AS [كد سمت], C.Name_C_Semat AS [سمت كاربر] FROM User_Setting U INNER JOIN C_Semat C ON U.Code_C_Semat = C.Code_C_Semat", RALVELIN_Data.Con)
        Cmd.Fill(DS, "كاربر")

        ' Only the tax row for the invoice's own period is loaded, with tax and duties percentages
        ' also summed into one money column.
        Cmd.SelectCommand = New SqlCommand("Select Darsad_Mal as [درصد مالیات],Darsad_Avarez as [درصد عوارض],Cast(Darsad_Mal + Darsad_Avarez as Money) as [مجموع مالیات و عوارض],Dore as [دوره] From KH_Setting Where Dore = " & Dore, RALVELIN_Data.Con)
        Cmd.Fill(DS, "تنظیمات مالیات بر ارزش افزوده")

        ' The contact's email is passed as the final argument to Mdl_Reprot_Load.
        Dim Email As String = DS.Tables("مخاطب").Rows(0)("ایمیل").ToString()
        ' Whatever Mdl_Reprot_Load returns becomes this function's result.
        MDL_KH_Print_Faktor = Mdl_Reprot_Load(Meform, DS, DTL_KH_T1, "فاكتور خدمات", True, Email)
    End Function
    ''' <summary>
    ''' A True result means the invoice is locked for this user. When the level is not supplied (0),
    ''' it is read from Level_U of the invoice given by cCode_KH.
    ''' </summary>
    Public Function Mdl_KH_Faktor_Level(ByVal Meform As Form, Optional ByRef cCode_KH As Long = 0, Optional ByVal cNoe As RALVELIN.Public.User.ZS_User_Levle = 0) As Boolean
        If cNoe = 0 Then cNoe = RALVELIN_Data.Find_Data(Meform, "Select Level_U From KH_Khadamat Where Code_KH =" & cCode_KH)
        ' A larger user level means less access. For example, a user at level 3 on an invoice at
        ' level 2 gets the message and True, while a user at level 2 or below falls through and
        ' gets the default False.
        If RALVELIN_User.z_User.Level_User > cNoe Then
            RALVELIN_Error.MDL_MsgBox("اين فاكتور طبقه بندي شده است و توسط شما قابل تغيير نمي باشد", RALVELIN.[Error].RALVELIN_Error.Noe_Msgbox.Information, "فاكتور")
            Return True
        End If
    End Function

End Module
