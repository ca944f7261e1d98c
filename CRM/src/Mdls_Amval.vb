' Loads machine and company settings at startup, fills a numbered table of shortcut entries, and
' dispatches a shortcut name to the form or list it opens. MDL_Short_Load stores a name in each
' entry of E_User.Short_z_Obj. MDL_Short_Run later receives such a name and either matches one of
' its fixed cases or, for Table_Type names, opens the generic list through MDL_Form_RENMENO. The
' other helpers store and load images, either as JPEG files under P_Dir_Pics or as bytes through
' database procedures. They also look up a person's title and name by mobile or code, build
' temporary table names, and return WHERE-clause fragments that restrict queries by Code_Shobe and
' by the user's Vahed. The module-level fields Code_Shobe, IS_Modal and K_Date_TG are shared state
' that these helpers read and that other code or forms set.
Imports System.IO
Imports RALVELIN.Data.Databank
Imports RALVELIN.Public
Imports CRM.Z_MVC
Imports CRM.Z_MVC.MVC_Access
Imports CRM.Z_MVC.MVC_Classes
Imports RALVELIN.SMS

Module Mdls_Amval
    ''' <summary>
    ''' Passed as the fourth argument of MDL_Form_Load in most form cases of MDL_Short_Run, so
    ''' changing this one value changes how all of those forms open.
    ''' </summary>
    Public IS_Modal As Boolean = True
    ''' <summary>
    ''' Base folder for Mdl_P_Save_Pic and Mdl_P_Load_Pic; each picture is a file named after its
    ''' code with a .JPG extension, directly inside this folder.
    ''' </summary>
    Public P_Dir_Pics As String = "D:\Pic"
    ''' <summary>
    ''' Read by Filter_Shobe and not set in this module; only the value 100 makes that filter add a
    ''' condition.
    ''' </summary>
    Public Code_Shobe As Int64
    Public Const E_Atach_DBName As String = "E_Atachment"
    ''' <summary>
    ''' Cleared by MDL_K_Taghvim before it opens the calendar form and returned after that form's
    ''' load call comes back, so the calendar form is what fills it.
    ''' </summary>
    Public K_Date_TG As String
    ''' <summary>
    ''' Returns the local host name as System.Net.Dns reports it; nothing is read or written.
    ''' </summary>
    Public Function Save_Setting() As String
        Return System.Net.Dns.GetHostName() ''مشخصات شناسنامه رایانه 
    End Function

#Region "Herasat"

    ''' <summary>
    ''' فایل ست آپ سخت افزارها و نرم افزارهایی که باید برای اجرا شروع بشن ...
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Mdl_Setting_File_Load() As Boolean

        ' Directory loading comes first; the two assignments after it do not use its result, and
        ' the function returns True unless one of these calls throws.
        Mdl_Dir_LoadDir() ''' بارگذاری اطلایع و پوشه های اتی برنامه ...

        ' ComputerName and MeDate are shared values set here, from the machine name and from the
        ' current time converted by E_Date.Mdl_Date_Load.
        ComputerName = My.Computer.Name
        MeDate = E_Date.Mdl_Date_Load(Now)

        Return True
    End Function
    ''' <summary>
    ''' بارگزاری کلاسهای فرم ها 
    ''' </summary>
    ''' <param name="Noe_Table"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Load_Class(Noe_Table As MVC_Classes.Table_Type) As RALVELIN.EMVC.EMVC
        ' Delegates unchanged to the Z_MVC public module, so the EMVC class returned for a
        ' Table_Type is decided there.
        Return CRM.Z_MVC.Mdl_Public.Load_Class(Noe_Table) '' بارگزاری کلاس فرم ....

    End Function

    ''' <summary>
    ''' اطلاعات فاز دو جامع
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Mdl_Setting_Data_load() As Boolean
        ' Reads only the settings row whose Code_Set is 1 and returns False only when the query
        ' itself fails; a successful query with no row still returns True and leaves the E_Public
        ' company values as they were.
        Dim DT As New DataTable
        If E_Data.Open_Data(frm_ST_Load, DT, "Select * from S_Setting Where Code_Set = 1", True) = False Then
            Return False
        End If
        If DT.Rows.Count > 0 Then
            ' Company_Name is taken from the Titr_Report column. Every value goes through
            ' ToString, so a DBNull becomes an empty string.
            E_Public.Company_Name = DT.Rows(0)("Titr_Report").ToString
            E_Public.Company_Desc = DT.Rows(0)("Company_Desc").ToString
            E_Public.Company_ADD = DT.Rows(0)("Company_ADD").ToString
            ' The raw logo value goes to the one-argument Mdl_Pic_Load, which turns DBNull or an
            ' empty byte array into Nothing.
            E_Public.Company_Logo = Mdl_Pic_Load(DT.Rows(0)("Company_Logo"))
        End If
        Return True
    End Function

    ''' <summary>
    ''' فراخوانی کلیدهای میانبر سیستم
    ''' </summary>
    ''' <param name="NameForm"></param>
    ''' <remarks></remarks>
    Public Sub MDL_Short_Run(NameForm As String)


        ' The keys are the zName strings that MDL_Short_Load registers; a name with no case here
        ' is tried as a Table_Type name in Case Else, and if it matches none, nothing happens.
        Select Case NameForm
            Case "frm_ST_SQL"
                MDL_Form_Load(MdiMainForm, New RALVELIN.Tools.frm_ST_SQL, True)
            Case "frm_ST_Setting"
                MDL_Form_Load(MdiMainForm, New frm_ST_Setting, True)
            Case "frm_ST_Back_UP_Setting" 'پشتيبانگيري
                ' These three forms are used without New, so they are Visual Basic default form
                ' instances and repeated calls reuse the same object instead of creating another.
                MDL_Form_Load(MdiMainForm, frm_ST_Back_UP_Setting, True)
            Case "frm_ST_Back_Up"
                MDL_Form_Load(MdiMainForm, frm_ST_Back_UP, True)

            Case "frm_ST_G_User"
                MDL_Form_Load(MdiMainForm, frm_ST_G_User, True)

            Case "frm_RPT_Contact" 'گزارش مخاطبين
                ' Report screens share frm_RPT_S, built from a Table_Type and a report kind; the
                ' fifth argument passes a name that matches the case key.
                MDL_Form_Load(MdiMainForm, New frm_RPT_S(MVC_Classes.Table_Type.C_Contacts, UC_RPT_Contact.EN_Noe_Report.Report), True, IS_Modal, "frm_RPT_Contact")
#If NAMES_HIDDEN Then
            ' Cases inside NAMES_HIDDEN blocks compile only when that symbol is defined; without
            ' it, their names fall through to Case Else and open something only if they equal a
            ' Table_Type name.
            Case "frm_RPT_Faktor" 'گزارش فاکتور
                MDL_Form_Load(MdiMainForm, New frm_RPT_S(MVC_Classes.Table_Type.F_Faktor, UC_RPT_Contact.EN_Noe_Report.Report), True, IS_Modal, "frm_RPT_Faktor")
            Case "frm_RPT_Naghd_D" 'گزارش دریافت نقدی
                MDL_Form_Load(MdiMainForm, New frm_RPT_S(MVC_Classes.Table_Type.F_Naghd_D, UC_RPT_Contact.EN_Noe_Report.Report), True, IS_Modal, "frm_RPT_Naghd_D")
            Case "frm_RPT_Naghd_P" 'گزارش پرداخت نقدی
                MDL_Form_Load(MdiMainForm, New frm_RPT_S(MVC_Classes.Table_Type.F_Naghd_P, UC_RPT_Contact.EN_Noe_Report.Report), True, IS_Modal, "frm_RPT_Naghd_P")
#End If


            Case "User_SMS"

                ' The recipient array is built from the contacts table and passed, with the main
                ' form, to the SMS control on MdiMainForm, which does the sending.
                Dim Mag() As RALVELIN.Public.Magic_SMS = MDL_SMS_Set_List(Table_Type.C_Contacts)
                MdiMainForm.Z_SMS1.One_Send(MdiMainForm, Mag)


            Case "frm_C_Contacts" 'ثبت مخاطبين
                ' IS_Modal is passed here, while the settings and backup cases above leave that
                ' argument out.
                MDL_Form_Load(MdiMainForm, New frm_C_Contacts, True, IS_Modal)
            Case "frm_C_Contacts_Cardex" 'کارتکس مخاطبين: مخاطب از فهرست برگزیده می شود
                ' The value MDL_Form_RENMENO returns is used as the contact code; Contact_Profile
                ' opens nothing when it is 0.
                Contact_Profile(MdiMainForm, MDL_Form_RENMENO(MdiMainForm, Table_Type.C_Contacts, True))
#If NAMES_HIDDEN Then
            Case "frm_C_Campaign" 'ثبت کمپین
                MDL_Form_Load(MdiMainForm, New frm_C_Campaign, True, IS_Modal)
#End If
#If NAMES_HIDDEN Then
            Case "frm_F_Faktor"
                MDL_Form_Load(MdiMainForm, New frm_F_Faktor(Cls_F_Faktor.Enum_Faktor.Faktor), True, IS_Modal)
#End If
#If NAMES_HIDDEN Then
            Case "frm_F_Naghd_Daryaft"
                MDL_Form_Load(MdiMainForm, New frm_F_Naghd_Daryaft, True, IS_Modal)
#End If
            Case "frm_F_Naghd_Pardakht"
                MDL_Form_Load(MdiMainForm, New frm_F_Naghd_Pardakht, True, IS_Modal)
            Case "frm_K_Khadamat"
                MDL_Form_Load(MdiMainForm, New frm_K_Khadamat, True, IS_Modal)

            Case "frm_SMS_Internet"
                ' The internet SMS settings form receives MdiMainForm.Z_SMS1 itself, the same
                ' control that the User_SMS and frm_SMS_Status cases use.
                MDL_Form_Load(MdiMainForm, New RALVELIN.SMS.frm_SMS_Internet(MdiMainForm.Z_SMS1), True)
            Case "frm_SMS_Send_List" ' صندوق ارسال: the messages kept and not sent yet
                ' From here to frm_SMS_Setting, each case first calls E_User.Mdl_User_FormS with
                ' NameForm and does nothing when it returns False. Apart from frm_D_Viewer and
                ' MD_Restore_Data, the other cases make no such call. The added filter begins with
                ' AND because it is appended to the list query's condition.
                If E_User.Mdl_User_FormS(NameForm, True) Then MDL_Form_RENMENO(MdiMainForm, Table_Type.SMS_Send, False, False, " AND BGN = " & CInt(SMS_INT.SMS_Status_Delivery.Saving))
            Case "frm_SMS_Recive_List"
                If E_User.Mdl_User_FormS(NameForm, True) Then MDL_Form_RENMENO(MdiMainForm, Table_Type.SMS_Recive)
            Case "frm_SMS_Status" ' asks the providers the delivery of the messages sent
                ' The value returned by Check_Delivery is concatenated between the two text parts
                ' of the message, so it appears as the count in that sentence.
                If E_User.Mdl_User_FormS(NameForm, True) Then E_Error.MDL_MsgBox("وضعیت تحویل " & MdiMainForm.Z_SMS1.Check_Delivery() & " پیامک روشن شد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "پیامک")
            Case "frm_SMS_G_Send"
                ' Opens the sent-messages report through Mdls_SMS, naming SMS_Send as its source.
                If E_User.Mdl_User_FormS(NameForm, True) Then Mdls_SMS.SMS_Send_Report(MdiMainForm, "SMS_Send")
            Case "frm_SMS_Setting" ' تنظیمات مودم: the list of the GSM modem settings
                If E_User.Mdl_User_FormS(NameForm, True) Then MDL_Form_RENMENO(MdiMainForm, Table_Type.SMS_Setting)
            Case "frm_SMS_Send_Excell"
                MDL_Form_Load(MdiMainForm, New frm_SMS_Send_Excell, True, IS_Modal, NameForm)

            Case "frm_C_Andicator_Recive" ' incoming letters: frm_AN_Recive is their screen
                MDL_Form_Load(MdiMainForm, New frm_AN_Recive, True, IS_Modal, NameForm)
            Case "frm_C_Andicator_Send"
                MDL_Form_Load(MdiMainForm, New frm_C_Andicator_Send, True, IS_Modal)


            Case "frm_Map"
                ' The map opens through MDL_Map instead of MDL_Form_Load.
                MDL_Map.Map_Form_Show(MdiMainForm, True)


            Case "frm_ST_G_Taghvim"
                MDL_Form_Load(MdiMainForm, New frm_ST_G_Taghvim, True, IS_Modal)
            Case "frm_ST_User_Setting"
                MDL_Form_Load(MdiMainForm, New frm_ST_User_Setting, True, IS_Modal)

            Case "frm_S_Visitor"
                MDL_Form_Load(MdiMainForm, New frm_S_Visitor, True, IS_Modal)

            Case "frm_C_Tamas"
                MDL_Form_Load(MdiMainForm, New frm_C_Tamas(0, Table_Type.C_Contact, 0), True, IS_Modal)

            Case "frm_C_Notes"
                MDL_Form_Load(MdiMainForm, New frm_C_Notes(Nothing, 0, True), True, IS_Modal)

#If NAMES_HIDDEN Then
            Case "frm_S_Shobe"
                MDL_Form_Load(MdiMainForm, New frm_S_Shobe, True, IS_Modal)

            Case "frm_C_Tags"
                MDL_Form_Load(MdiMainForm, New frm_C_Tags("", 0, True), True, IS_Modal)
#End If
            Case "frm_F_Hazine"
                MDL_Form_Load(MdiMainForm, New frm_F_Hazine, True, IS_Modal)
            Case "frm_G_Tamas"
                MDL_Form_Load(MdiMainForm, New frm_G_Tamas, True, IS_Modal)
            Case "frm_G_Contacts" ' the contact filter (its report, chart, SMS and map)
                MDL_Form_Load(MdiMainForm, New frm_G_Contacts, True, IS_Modal)
            Case "frm_C_SMS_Setting"
                MDL_Form_Load(MdiMainForm, New frm_C_SMS_Setting, True, IS_Modal)
            Case "frm_C_Jalase"
                MDL_Form_Load(MdiMainForm, New frm_C_Jalase, True, IS_Modal)
            Case "frm_S_Support"
                MDL_Form_Load(MdiMainForm, New frm_S_Support, True, IS_Modal)

            Case "frm_K_Nobat"
                MDL_Form_Load(MdiMainForm, New frm_K_Nobat, True, IS_Modal)
            Case "frm_C_Meeting"
                MDL_Form_Load(MdiMainForm, New frm_C_Meeting, True, IS_Modal)
            Case "frm_C_Survey"
                MDL_Form_Load(MdiMainForm, New frm_C_Survey, True, IS_Modal)
#If NAMES_HIDDEN Then
            Case "frm_C_Emtiaz"
                MDL_Form_Load(MdiMainForm, New frm_C_Emtiaz, True, IS_Modal)
            Case "frm_F_Dore"
                MDL_Form_Load(MdiMainForm, New frm_F_Dore, True, IS_Modal)
#End If
            Case "frm_ACC_Sanad"
                MDL_Form_Load(MdiMainForm, New frm_ACC_Sanad, True, IS_Modal)
            Case "frm_S_ADD_Convert"
                MDL_Form_Load(MdiMainForm, New frm_S_ADD_Convert, True, IS_Modal)
            Case "frm_D_Viewer"
                ' The literal name equals NameForm in this case, so the permission checked is the
                ' same one the other gated cases check.
                If E_User.Mdl_User_FormS("frm_D_Viewer", True) Then MDL_RENMENO.Load_Dashboard(MdiMainForm)
            Case "MD_Restore_Data"
                ' A successful restore ends the program, as the menu's restore does.
                If E_User.Mdl_User_FormS("MD_Restore_Data", True) AndAlso E_Back.Restore_Data(E_Data) Then End

            Case Else

                ' The comparison is exact and case-sensitive against the enum names, so list
                ' entries registered with Table_Type.X.ToString resolve here. Names are compared,
                ' not values: several names share one code, and ToString gives only one of them.
                For Each P_Name As String In [Enum].GetNames(GetType(MVC_Classes.Table_Type))
                    ' There is no Exit For, but enum names are distinct, so at most one pass
                    ' matches. For example, the name "C_Contacts", stored at index 10 by
                    ' MDL_Short_Load, opens the C_Contacts list. Enum.Parse returns an Object,
                    ' which is converted implicitly to MDL_Form_RENMENO's parameter type.
                    If NameForm = P_Name Then  'check table 
                        MDL_Form_RENMENO(MdiMainForm, [Enum].Parse(GetType(MVC_Classes.Table_Type), P_Name))
                    End If
                Next

        End Select


    End Sub

    ''' <summary>
    ''' بارگزاری منوی کوتاه ...
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MDL_Short_Load()
        'Short_Run ... 
        Dim Noe As Integer = 10 'لیست مخاطبين 
        ' Each entry is written at the array index equal to its zID_Sc, so the index and the
        ' stored id match; Short_z_Obj must already reach index 523, the highest index used in
        ' this routine.
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        ' zName takes one of two forms: a Table_Type name through ToString, which MDL_Short_Run
        ' opens as a generic list in its Case Else, or a literal key matched by one of its cases.
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Contacts.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست مخاطبین"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 11 'ثبت مخاطبين
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Contacts"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت مخاطبین"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 12 'کارتکس مخاطبين
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Contacts_Cardex"
        E_User.Short_z_Obj(Noe).zCaption = "کارتکس مخاطبین"
        E_User.Short_z_Obj(Noe).Visible = True

        ' Indexes skipped here, such as 13, 14 and 19, are left untouched by this routine; entries
        ' are placed by number, not appended in sequence.
        Noe = 15 ' لیست کمپین
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Campaign.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست کمپینها"
        E_User.Short_z_Obj(Noe).Visible = True
        Noe = 16
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Campaign"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت کمپین"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 18 'یادداشت مخاطبین 
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Tags"
        E_User.Short_z_Obj(Noe).zCaption = "یادداشت مخاطبین"
        E_User.Short_z_Obj(Noe).Visible = True

        ' Index 17 is filled after 18; the order of the blocks does not matter because each block
        ' writes only its own index.
        Noe = 17
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Tags.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست یادداشت مخاطبین"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 20 'امتیاز مخاطبان
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Emtiaz.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست امتیازات"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 21 'ثبت امتیاز
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Emtiaz"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت امتیاز"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 22 'نظرسنجي 
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Survey"
        E_User.Short_z_Obj(Noe).zCaption = "نظرسنجی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 23 'لیست نظرسنجی  
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Survey.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست نظرسنجی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 34 'جلسات
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Jalase"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت جلسات"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 50 'لیست فاکتور فروش
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Faktor.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست فاکتور فروش"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 51 'فاکتور فروش
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_F_Faktor"
        E_User.Short_z_Obj(Noe).zCaption = "فاکتور فروش"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 52 'لیست دوره مالی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Dore.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست دوره مالی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 53 'دوره مالی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_F_Dore"
        E_User.Short_z_Obj(Noe).zCaption = "دوره مالی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 54 'لیست انبارها
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Anbar.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست انبارها"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 55 'لیست صندوقها
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Sandogh.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست صندوقها"
        E_User.Short_z_Obj(Noe).Visible = True
        Noe = 56 'لیست بانكها
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Bank.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست بانکها"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 60 'دریافت نقدی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_F_Naghd_Daryaft"
        E_User.Short_z_Obj(Noe).zCaption = "دریافت نقدی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 61 'لیست دریافتهای نقدی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Naghd_Daryaft.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست دریافتهای نقدی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 62 'پرداخت نقدی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_F_Naghd_Pardakht"
        E_User.Short_z_Obj(Noe).zCaption = "پرداخت نقدی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 63 'لیست پرداختهای نقدی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Naghd_Pardakht.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست پرداختهای نقدی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 68 'سند درآمد و هزینه
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_F_Hazine"
        E_User.Short_z_Obj(Noe).zCaption = "سند درآمد و هزینه"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 69 'لیست درآمد و هزینه
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.F_Hazine.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست درآمدها و هزینه ها"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 70 'لیست فاکتور خدمات
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.K_Khadamat.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست فاکتور خدمات"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 71 'فاکتور خدمات
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_K_Khadamat"
        E_User.Short_z_Obj(Noe).zCaption = "فاکتور خدمات"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 72 'تعريف خدمات
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.K_Kala.ToString
        E_User.Short_z_Obj(Noe).zCaption = "تعریف خدمات"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 80 'لیست کل نوبتیان 
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.K_Nobat.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست نوبت دهی "
        E_User.Short_z_Obj(Noe).Visible = True
        Noe = 81 'نوبت
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_K_Nobat"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت نوبت"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 120 'پیامک جلسات و قرارها
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_SMS_Setting"
        E_User.Short_z_Obj(Noe).zCaption = "تنظيمات پیامک هوشمند"
        E_User.Short_z_Obj(Noe).Visible = True

        '''گزارش 
        Noe = 200 'گزارش مخاطبين
        ' Entries from 200 are report shortcuts. Their names are case keys in MDL_Short_Run, and
        ' three of those cases sit inside its NAMES_HIDDEN blocks.
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_RPT_Contact"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش مخاطبین"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 201 'گزارش فروش
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_RPT_Faktor"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش فروش"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 202 'گزارش دریافت وجه
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_RPT_Naghd_D"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش دریافت وجه"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 203 'گزارش  پرداخت وجه
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_RPT_Naghd_P"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش پرداخت وجه"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 204 'گزارش تماسها
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_G_Tamas"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش تماسها"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 206 'فیلتر و گزارش مخاطبين
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_G_Contacts"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش مخاطبين"
        E_User.Short_z_Obj(Noe).Visible = True

        ' 205 is filled after 206; as with 17 and 18, the order has no effect.
        Noe = 205 'داشبورد
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_D_Viewer"
        E_User.Short_z_Obj(Noe).zCaption = "داشبورد مدیریت"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 401 'لیست اصلاح نامه های اداری صادر شده
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Andicator_Send.ToString
        E_User.Short_z_Obj(Noe).zCaption = "اصلاح نامه های صادره"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 402 'لیست اصلاح نامه های اداری رسیده
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Andicator_Recive.ToString
        E_User.Short_z_Obj(Noe).zCaption = "اصلاح نامه های دریافتی"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 403 'اداری سنا
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Andicator_Send"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت نامه های صادره"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 404 'اداری سنا
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Andicator_Recive"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت نامه های دریافتی"
        E_User.Short_z_Obj(Noe).Visible = True


        '''ثبت تماس
        Noe = 420 'لیست تماسها
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Tamas.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست تماسها"
        E_User.Short_z_Obj(Noe).Visible = True
        Noe = 421
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Tamas"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت تماس ها"
        E_User.Short_z_Obj(Noe).Visible = True

        ''ثبت یادداشتها
        Noe = 422 'لیست یادداشتها
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Notes.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست یادداشتها"
        E_User.Short_z_Obj(Noe).Visible = True
        Noe = 423
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Notes"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت یادداشتها"
        E_User.Short_z_Obj(Noe).Visible = True


        ''ثبت قرار ملاقاتها
        Noe = 424
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.C_Meeting.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست قرار ملاقاتها"
        E_User.Short_z_Obj(Noe).Visible = True
        Noe = 425
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_C_Meeting"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت قرار ملاقات"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 450
        ' Entries 450 to 453 index Short_z_Obj with the literal number instead of Noe. The two are
        ' equal here, so changing one without the other would make zID_Sc differ from the index.
        E_User.Short_z_Obj(450).zID_Sc = Noe
        E_User.Short_z_Obj(450).zName = "frm_Map"
        E_User.Short_z_Obj(450).zCaption = "موقعیت یاب مکانی"
        E_User.Short_z_Obj(450).Visible = True

        Noe = 451
        E_User.Short_z_Obj(451).zID_Sc = Noe
        E_User.Short_z_Obj(451).zName = "frm_ST_G_Taghvim"
        E_User.Short_z_Obj(451).zCaption = "تقویم"
        E_User.Short_z_Obj(451).Visible = True


        Noe = 452
        E_User.Short_z_Obj(452).zID_Sc = Noe
        E_User.Short_z_Obj(452).zName = "frm_ST_Setting"
        E_User.Short_z_Obj(452).zCaption = "تنظيمات برنامه"
        E_User.Short_z_Obj(452).Visible = True

        Noe = 453 'frm_ST_Back_UP_Setting 
        E_User.Short_z_Obj(453).zID_Sc = Noe
        E_User.Short_z_Obj(453).zName = "frm_ST_Back_UP_Setting"
        E_User.Short_z_Obj(453).zCaption = "تنظيمات پشتيانگيري"
        E_User.Short_z_Obj(453).Visible = True

        Noe = 454
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.S_Monasebat.ToString
        E_User.Short_z_Obj(Noe).zCaption = "تعريف مناسبتها"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 455
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_ST_Back_Up"
        E_User.Short_z_Obj(Noe).zCaption = "پشتيبانگيري از اطلاعات"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 456
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        ' This key reaches the restore case in MDL_Short_Run, which ends the program after a
        ' successful restore.
        E_User.Short_z_Obj(Noe).zName = "MD_Restore_Data"
        E_User.Short_z_Obj(Noe).zCaption = "بازيابي اطلاعات"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 457
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_ST_SQL"
        E_User.Short_z_Obj(Noe).zCaption = "SQL پردازشگر فرامين"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 458
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.UserS.ToString
        E_User.Short_z_Obj(Noe).zCaption = "تعريف كاربران"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 459
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_ST_G_User"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش كاربران"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 460
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_ST_User_Setting"
        E_User.Short_z_Obj(Noe).zCaption = "تغيير مشخصات كاربر"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 462
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_S_Visitor"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت عوامل فروش"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 463
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.Visitor.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست عوامل فروش"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 464 'درخواست پشتیبانی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_S_Support"
        E_User.Short_z_Obj(Noe).zCaption = "ثبت درخواست پشتیبانی"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 466
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_S_Hesab"
        E_User.Short_z_Obj(Noe).zCaption = "تعریف حساب و سرفصل"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 467
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.Shobe.ToString
        E_User.Short_z_Obj(Noe).zCaption = "لیست شعبات"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 468
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_S_Shobe"
        E_User.Short_z_Obj(Noe).zCaption = "تعریف شعبات"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 474
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_A_T_Kala"
        E_User.Short_z_Obj(Noe).zCaption = "تعریف کالا"
        ' Visible is False for this entry and several below; this routine only stores the flag.
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 475
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_S_ADD_Convert"
        E_User.Short_z_Obj(Noe).zCaption = "جابجایی آدرسها"
        E_User.Short_z_Obj(Noe).Visible = False


        Noe = 477
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_ACC_Sanad"
        E_User.Short_z_Obj(Noe).zCaption = "ارسال اسناد به حسابداری"
        E_User.Short_z_Obj(Noe).Visible = True


        Noe = 480 'ارسال ايميل
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_Email_Send"
        E_User.Short_z_Obj(Noe).zCaption = "ارسال ايميل"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 481 'تنظيمات ايميل
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_Email_Setting"
        E_User.Short_z_Obj(Noe).zCaption = "تنظیمات عمومی ایمیل"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 482 'دریافت ايميل از سرور پستي
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_Email_Recive"
        E_User.Short_z_Obj(Noe).zCaption = "دریافت ایمیل از سرور"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 483 'ايميل هاي دريافتي
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_Email_Recive_List"
        E_User.Short_z_Obj(Noe).zCaption = "ایمیل های دریافتی"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 484 'تنظيمات ايميل كاربر  
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_ST_User_Email"
        E_User.Short_z_Obj(Noe).zCaption = "تنظيمات ايميل كاربر"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 485 ' تنظیمات سامانه های پیامکی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_Setting"
        E_User.Short_z_Obj(Noe).zCaption = "تنظیمات مودم"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 486 ' تنظیمات سامانه های پیامکی اتوماتیک
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.SMS_Panel.ToString
        E_User.Short_z_Obj(Noe).zCaption = "تعريف پنل اينترنتي"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 487 ' تنظیمات سامانه های پیامکی اتوماتیک
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_Internet"
        E_User.Short_z_Obj(Noe).zCaption = "تنظیمات سامانه اينترنتي"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 488 ' سامانه های پیامکی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_All"
        E_User.Short_z_Obj(Noe).zCaption = "ارسال گروهي پيامك"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 489 ' سامانه های پیامکی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_Send_List"
        E_User.Short_z_Obj(Noe).zCaption = "صندوق ارسال پيامك"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 490 ' گزارش پيامهاي ارسالي
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_G_Send"
        E_User.Short_z_Obj(Noe).zCaption = "گزارش پيامهاي ارسالي"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 492 ' تنظيمات پیامک هوشمند
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = Table_Type.SMS_Setting_Send.ToString
        E_User.Short_z_Obj(Noe).zCaption = "تنظیمات پیامک هوشمند"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 493 ' وضعیت پیام های پیامک
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_Status"
        E_User.Short_z_Obj(Noe).zCaption = "وضعیت پیامها"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 494
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_Send_Excell"
        E_User.Short_z_Obj(Noe).zCaption = "ارسال گروهی پیامک از فایل اکسل"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 495 ' صندوق پیام های دریافتی
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "frm_SMS_Recive_List"
        E_User.Short_z_Obj(Noe).zCaption = "صندوق پیامهای دریافتی"
        E_User.Short_z_Obj(Noe).Visible = True

        ''' دسترسي هاي عمومي
        'Public_Run 
        Noe = 501 'حذف
        ' User_Delete, User_BGN and most names from here on have no case in MDL_Short_Run, so
        ' passed there they reach only Case Else. User_SMS at 506 is the one with its own case,
        ' which sends SMS to contacts.
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_Delete"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه حذف اطلاعات"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 502 'بايگانی'BGN
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_BGN"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه بايگاني اطلاعات"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 503 'اصلاح'Edit
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_Edit"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه اصلاح اطلاعات"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 504 'ايجاد 
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_New"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه ايجاد اطلاعات"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 505
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_Report"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه گزارشگيري"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 506
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_SMS"
        E_User.Short_z_Obj(Noe).zCaption = "ارسال پيامك"
        E_User.Short_z_Obj(Noe).Visible = True

        Noe = 507
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_Report_Edit"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه اصلاح گزارشات"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 508
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_Report_Save"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه مديريت گزارشات"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 509
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "User_SMS_Timer"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه دریافت پيامك"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 510
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "Visible_SMS"
        E_User.Short_z_Obj(Noe).zCaption = "مشاهده سامانه پیامک"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 511
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "Visible_Email"
        E_User.Short_z_Obj(Noe).zCaption = "مشاهده سامانه ایمیل"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 513
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "Visible_Voip"
        E_User.Short_z_Obj(Noe).zCaption = "مشاهده سامانه VOIP"
        E_User.Short_z_Obj(Noe).Visible = False


        ''' print ....

        Noe = 520 'MSH_Print
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "MSH_Print"
        E_User.Short_z_Obj(Noe).zCaption = "چاپ لیستها"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 521   'MSH_Export
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "MSH_Export"
        E_User.Short_z_Obj(Noe).zCaption = "خروجی اکسل لیستها"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 522
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "IS_Price"
        E_User.Short_z_Obj(Noe).zCaption = "اجازه اصلاح قیمت"
        E_User.Short_z_Obj(Noe).Visible = False

        Noe = 523
        E_User.Short_z_Obj(Noe).zID_Sc = Noe
        E_User.Short_z_Obj(Noe).zName = "Sanad_View"
        E_User.Short_z_Obj(Noe).zCaption = "مرتب سازی خودکار لیست"
        E_User.Short_z_Obj(Noe).Visible = False


#Region "defs"
        Dim Chr_get As String = ""
#End Region

    End Sub


    ''' <summary>
    ''' Opens the calendar form with 0 and the given date text, then returns K_Date_TG as it stands
    ''' after MDL_Form_Load returns. It is cleared first so that a date left over from an earlier
    ''' call is not returned. With no declared return type, the result is an Object holding that
    ''' string or Nothing.
    ''' </summary>
    Public Function MDL_K_Taghvim(ByVal MeForm As Form, Date_V As String)
        K_Date_TG = Nothing
        MDL_Form_Load(MeForm, New frm_ST_G_Taghvim(0, Date_V), True)
        Return K_Date_TG
    End Function

#Region "پشتیبانی از تصویر محصول "
    ''' ذخیره تصویر در پوشه نرم افزار
    Public Function Mdl_P_Save_Pic(Code_V As Int64, Pic As Image) As Boolean
        ' For example, with P_Dir_Pics "D:\Pic" and code 42 the file is D:\Pic\42.JPG; saving
        ' again for the same code writes to the same path.
        Dim Path_K As String = P_Dir_Pics & "\" & Code_V & ".JPG"
        Pic.Save(Path_K, System.Drawing.Imaging.ImageFormat.Jpeg)
        ' True is returned whenever Save does not throw; a write failure surfaces as an exception,
        ' not as False.
        Return True
    End Function
    ''' خواندن تصویر از پوشه نرم افزار 
    Public Function Mdl_P_Load_Pic(Code_V As Int64) As Image
        ' Builds the same path as Mdl_P_Save_Pic, so a picture saved under a code is found again
        ' by that code.
        Dim Path_C As String = P_Dir_Pics & "\" & Code_V & ".JPG"
        Try
            Dim I As Image = Image.FromFile(Path_C)
            Return I
        Catch ex As FileNotFoundException
            Return Nothing
        End Try

    End Function

#End Region

    ''' <summary>
    ''' اسم شخص از پایگاه داده های دیگر فیلد اول موبایل فیلد دوم کد
    ''' </summary>
    ''' <param name="MeForm"></param>
    ''' <param name="xOnvan"></param>
    ''' <param name="Code_SMS"></param>
    ''' <returns></returns>
    Public Function MDL_SMS_Find_Name(ByVal MeForm As Form, ByRef xOnvan As String, Optional ByRef Code_SMS As Int64 = 0, Optional Mobile As String = Nothing) As String

        ' Two lookups in T_Amval. With Code_SMS 0 the person is found by mobile and the code found
        ' is written back into Code_SMS. Otherwise the code selects the row and only the title and
        ' name are read. In both cases Name_R receives Fame_CU and Name_CU joined by a space, and
        ' that is the return value.
        Dim Name_R As String = ""
        If Code_SMS = 0 Then
            ' Single quotes in Mobile are doubled before it goes into the SQL literal. In this
            ' call Find_Dual_Data returns the first selected column and fills xOnvan and Name_R
            ' with the next two, in order.
            Code_SMS = E_Data.Find_Dual_Data(MeForm, "Select Code_CU,Onvan,Fame_CU + ' ' + Name_CU From T_Amval Where Mobile = '" & Replace(Mobile, "'", "''") & "'", xOnvan, Name_R)
        Else
            ' Here Onvan is the first column, so it is returned into xOnvan and Name_R takes the
            ' joined name.
            xOnvan = E_Data.Find_Dual_Data(MeForm, "Select Onvan,Fame_CU + ' ' + Name_CU From T_Amval Where Code_CU = " & Code_SMS, Name_R)
        End If
        Return Name_R
    End Function
    ''' <summary>
    ''' Builds a temporary name from ID_SYS_TMP followed by the first five characters of a random
    ''' value's text. For example, with ID_SYS_TMP 7 and a random product of 1234.567, the text
    ''' 71234. becomes 71234 and the result for a form named Frm is "#TMP_Frm_71234". The # prefix,
    ''' added when IsTable is True, marks a SQL Server local temporary table.
    ''' </summary>
    Public Function Mdl_TMP_Name(Name_Form As String, Optional IsTable As Boolean = True) As String
        Dim New_N As Double
        Randomize()
        ' Randomize reseeds from the system timer on every call; the concatenated text is
        ' converted to Double on assignment and rounded in the return line.
        New_N = ID_SYS_TMP & Left(CStr(Rnd() * 13601 * Rnd() * 112), 5)
        Return IIf(IsTable = True, "#", "") & "TMP_" & Name_Form & "_" & System.Math.Round(New_N)
    End Function
    ''' <summary>
    ''' Old_Data and Code_Data are the old and new record codes passed to the procedures. With no
    ''' image, the old picture is deleted when Old_Data is above 0; otherwise nothing runs and True
    ''' is returned.
    ''' </summary>
    Public Function Mdl_Pic_Merge(ByVal Meform As Form, _Pic As Image, Name_Table As String, Old_Data As Int64, Code_Data As Int64) As Boolean
        If _Pic Is Nothing Then
            If Old_Data > 0 Then
                ' Name_Table has its quotes doubled; Old_Data is placed inside quotes as a string
                ' literal for the procedure.
                Return E_Data.Sql_Command(Meform, "dbo.PR_Pic_Delete '" & Replace(Name_Table, "'", "''") & "','" & Old_Data & "'")
            Else
                Return True
            End If

        Else

            ' The save uses named parameters, so the image bytes travel as varbinary instead of
            ' inside the command text.
            Dim SQL_Save As String = "dbo.PR_Pic_Save @Table_Name,@Old_Data,@Code_Data,@Pic"

            Dim Parm As New RALVELIN_ParametrCollection
            Parm.Add("@Table_Name", SqlDbType.VarChar, Name_Table)
            Parm.Add("@Old_Data", SqlDbType.Int, Old_Data)
            Parm.Add("@Code_Data", SqlDbType.Int, Code_Data)
            ' The image is re-encoded as JPEG into memory, and the bytes are copied out with
            ' ToArray before the stream is disposed at End Using.
            Using M As New IO.MemoryStream
                _Pic.Save(M, Drawing.Imaging.ImageFormat.Jpeg)
                Parm.Add("@Pic", SqlDbType.VarBinary, M.ToArray)
            End Using
            Return E_Data.ExecuteNonquery(Meform, SQL_Save, CommandType.Text, Parm.Params)

        End If


    End Function
    ''' <summary>
    ''' Reads the picture bytes for one table name and code through the database function
    ''' FN_Pic_Load; DBNull, Nothing or an empty array all give Nothing.
    ''' </summary>
    Public Function Mdl_Pic_Load(ByVal Meform As Form, Name_Table As String, Code_Data As Int64) As Image
        Dim _Pic As Image
        Dim YY = E_Data.Find_Data(Meform, "Select dbo.FN_Pic_Load('" & Replace(Name_Table, "'", "''") & "'," & Code_Data & ")")
        If IsDBNull(YY) Then
            Return Nothing
        Else

            Dim Y As Byte() = YY

            If YY Is Nothing Then
                Return Nothing
            ElseIf Y.Length > 0 Then
                '' _Pic Load
                Dim M As New IO.MemoryStream(Y, True)
                M.Write(Y, 0, Y.Length)
                ' The inner Bitmap decodes the stream; the outer one copies it, so the returned
                ' image does not depend on that stream staying open.
                _Pic = New Bitmap(New Bitmap(M))
            Else
                Return Nothing

            End If
        End If


        Return _Pic

    End Function

    ''' <summary>
    ''' Same decoding as the overload above, but for a value already read, such as the Company_Logo
    ''' column in Mdl_Setting_Data_load.
    ''' </summary>
    Public Function Mdl_Pic_Load(ByVal cData As Object) As Image
        Dim _Pic As Image


        If IsDBNull(cData) Then
            Return Nothing
        Else
            Dim Y As Byte() = cData
            If cData Is Nothing Then
                Return Nothing
            ElseIf Y.Length > 0 Then
                '' _Pic Load
                Dim M As New IO.MemoryStream(Y, True)
                M.Write(Y, 0, Y.Length)
                _Pic = New Bitmap(New Bitmap(M))
            Else
                Return Nothing

            End If
        End If


        Return _Pic

    End Function
    ''' <summary>
    ''' ''اطلاعات ستون اس کیو ال فرم مربوطه در جدول تنظیمات فرم ها
    ''' </summary>
    ''' <param name="MainTableName"></param>
    ''' <param name="Noe_C">1  جستجو  2  لیست زیرهم   3 گزارش</param>
    ''' <returns> Select * ...  </returns> 
    ''' 
    Public Function Custome_RENMENO(MainTableName As String, Noe_C As Integer) As String
        ' Returns the SQL_Column text of the S_Costume_MSH row for this table and kind; the table
        ' name is quote-escaped, and Noe_C is concatenated as a number.
        Return E_Data.Find_Data(frm_ST_Load, "Select SQL_Column From S_Costume_MSH Where Noe_C = " & Noe_C & " AND Name_Table='" & Replace(MainTableName, "'", "''") & "'")
    End Function

    ''' <summary>
    ''' فیلتر شعبه
    ''' </summary>
    ''' <param name="Table_Name"></param>
    ''' <param name="IS_Shobe_Filter"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Filter_Shobe(Table_Name As String, Optional IS_Shobe_Filter As Boolean = True) As String

        ' The result is appended to a WHERE clause, so it is either a single space or a condition
        ' starting with AND. A condition is returned only when Code_Shobe is 100 and
        ' IS_Shobe_Filter is True; for table C_Contacts that gives " AND C_Contacts.Code_Shobe
        ' =100".
        If Code_Shobe <> 100 Or IS_Shobe_Filter = False Then
            Return " "

        Else
            Return " AND " & Table_Name & ".Code_Shobe =" & Code_Shobe
        End If

    End Function

    ''' <summary>
    ''' فیلتر واحد سازمانی
    ''' </summary>
    ''' <param name="Name_Table"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Filter_User_Vahed(Name_Table As String) As String
        Dim SQL_V As String
        ' Vahed 0 adds no restriction. Any other value keeps only rows whose Code_User belongs to
        ' a user set in that unit or in one below it; with Vahed 5, the value 5 is written into
        ' both inner lookups.
        If E_User.z_User.Vahed = 0 Then

            SQL_V = " "
        Else
            ' The user's unit and the units under it: those whose NG starts with the NG of the
            ' user's unit.
            SQL_V = " AND " & Name_Table & ".Code_User in(Select Code_User From S_User_Setting Where Code_G_Vahed in (Select Code_G_Vahed From G_Vahed Where Code_G_Vahed = " & E_User.z_User.Vahed & " OR NG like (Select NG From G_Vahed Where Code_G_Vahed = " & E_User.z_User.Vahed & ") + '%') )"
        End If
        ' As with Filter_Shobe, the result starts with AND or is a single space, so it can follow
        ' an existing condition directly.
        Return SQL_V
    End Function


    Public Sub Contact_Profile(ByVal Meform As Form, Code_Contacts As Int64, Optional IS_Moaref As Boolean = False)
        ' A code of 0 opens nothing; the Cardex shortcut in MDL_Short_Run passes
        ' MDL_Form_RENMENO's return straight here.
        If Code_Contacts = 0 Then Exit Sub

        ' IS_Moaref is forwarded unchanged to the cardex form's constructor.
        MDL_Form_Load(Meform, New frm_C_Contacts_Cardex(Code_Contacts, IS_Moaref), True)

    End Sub

    ''' <summary>
    ''' refresh OLTP 1398/07/12
    ''' </summary>
    ''' <param name="MeForm"></param>
    ''' <returns></returns>
    Public Function F_Refresh_OLTP(ByVal MeForm As Form) As Boolean
        'To update data
        Dim PR_Para As New RALVELIN_ParametrCollection
        ' PR_Save_Stars runs first and its result is not checked; the function returns only the
        ' result of PR_First_OLTP. Both calls get the same parameter collection, to which nothing
        ' is added, and both pass False as the last argument.
        E_Data.ExecuteNonquery(MeForm, "PR_Save_Stars", CommandType.Text, PR_Para.Params, False)
        Return E_Data.ExecuteNonquery(MdiMainForm, "PR_First_OLTP", CommandType.Text, PR_Para.Params, False)
    End Function

#End Region


End Module
