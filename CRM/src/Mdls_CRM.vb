' Holds the CRM program's shared state and startup routines: the picture folder, window caption,
' calendar result slot, SQL arrays and the report-kind enum live here as module fields that any
' form can read or change. At startup, Mdl_Setting_File_Load sets the directory, computer name and
' date, Mdl_Setting_Data_load copies the first Setting row into the RALVELIN_Public company
' fields, and MDL_Short_Load fills RALVELIN_User.Short_z_Obj with fixed-ID entries. MDL_K_Taghvim
' and Mdl_G_Reprot open forms through MDL_Form_Load, passing values to and from them through
' module fields. Pictures are kept as one JPEG file per numeric code under P_Dir_Pics.
Imports System.IO
Imports System.Data.SqlClient
Module Mdls_CRM
    ''' <summary>
    ''' Base folder for Mdl_P_Save_Pic and Mdl_P_Load_Pic, which both append "\&lt;code&gt;.JPG".
    ''' The field is Public and not constant, so a new value takes effect on the next save or load.
    ''' It has no trailing backslash because the path builders add one.
    ''' </summary>
    Public P_Dir_Pics As String = "D:\Pic"
    Public Const MeCaption = "نرم افزار مديريت مخاطبين و تماسهاي نمونه"

    ''' <summary>
    ''' Result slot for MDL_K_Taghvim. It is reset to Nothing before the calendar form opens and
    ''' read once MDL_Form_Load returns, so the caller gets Nothing unless something wrote it in
    ''' between.
    ''' </summary>
    Public K_Date_TG As String
    ''' <summary>
    ''' VB array bounds are upper indexes, so these hold 11, 12 and 13 elements (0..10, 0..11,
    ''' 0..12). The As Object clause applies to all three names.
    ''' </summary>
    Public SQL_Erja(10), SQL_Gharar(11), SQL_Jalase(12) As Object
    ''' <summary>
    ''' Declared without bounds, these two-dimensional arrays are Nothing until a ReDim sizes them.
    ''' Indexing them before that throws NullReferenceException.
    ''' </summary>
    Public SQL_Jalase_DTL(,), SQL_Jalase_DTL2(,) As Object
    Public Code_Note_T As Long
    Public pub_Noe_Form As Z_SH.Noe_RENMENO
    ''' <summary>
    ''' Report kinds passed to Mdl_G_Reprot and stored in pub_Noe_Report. The values run from 1 to
    ''' 11 with no member at 0, so a variable of this type that was never assigned (default 0)
    ''' matches no member.
    ''' </summary>
    Public Enum Zen_Noe_Prv
        zn_P_Users = 1
        zn_C_Contact = 2
        zn_C_Tamas = 3
        zn_C_Faktor = 4
        zn_C_Erja = 5
        zn_C_Gharar = 6
        zn_C_Jalase = 7
        zn_C_Jalase_S = 8
        zn_C_Naghd = 9
        zn_C_SMS_Send = 10
        zn_C_Maly = 11
    End Enum
    ''' <summary>
    ''' Written by each Mdl_G_Reprot call before frm_Prv is built, together with pub_Tmp_K_G_Report.
    ''' Both hold only the most recent report request, and each new call overwrites them.
    ''' </summary>
    Public pub_Noe_Report As Zen_Noe_Prv
    Public pub_Tmp_K_G_Report As String

#Region "Function Load "
    ''' <summary>
    ''' Always returns True, since no step here returns False. An exception from any step propagates
    ''' to the caller instead. The directory load runs first, then the machine name is taken from
    ''' My.Computer.Name, and MeDate is computed from the current clock through
    ''' RALVELIN_Date.Mdl_Date_Load.
    ''' </summary>
    Public Function Mdl_Setting_File_Load() As Boolean
        Call Mdl_Dir_LoadDir()
        ComputerName = My.Computer.Name
        MeDate = RALVELIN_Date.Mdl_Date_Load(Now)
        Return True
    End Function

    ''' <summary>
    ''' Loads company details from the Setting row whose Code_Set is 1. The result is False when
    ''' RALVELIN_Data.Open_Data reports failure and True otherwise, including when the query finds
    ''' no row.
    ''' </summary>
    Public Function Mdl_Setting_Data_load() As Boolean
        Dim MeDS As New DataSet

        ' Exit Function leaves the Boolean result at its default, False, so callers see a failed
        ' open as False. Nothing below runs in that case.
        If RALVELIN_Data.Open_Data(frm_ST_Setting, MeDS, "Select * from Setting Where Code_Set = 1", Nothing, "DB") = False Then Exit Function
        ' With zero rows the company fields keep whatever values they already had, and the
        ' function still returns True. Only row 0 is read, even if several rows match.
        If MeDS.Tables(0).Rows.Count > 0 Then
            ' ToString on a DBNull cell yields an empty string, so a null column becomes "" rather
            ' than raising an error. Company_Name is filled from the Titr_Report column, not from
            ' a column of the same name.
            RALVELIN_Public.Company_Name = MeDS.Tables(0).Rows(0)("Titr_Report").ToString
            RALVELIN_Public.Company_Desc = MeDS.Tables(0).Rows(0)("Company_Desc").ToString
            RALVELIN_Public.Company_ADD = MeDS.Tables(0).Rows(0)("Company_ADD").ToString
            ' The raw Company_Logo cell, which may be DBNull, is passed to Mdl_Pic_Load without
            ' conversion.
            RALVELIN_Public.Company_Logo = Mdl_Pic_Load(MeDS.Tables(0).Rows(0)("Company_Logo"))
        End If
        Return True
    End Function
    ''' <summary>
    ''' Fills RALVELIN_User.Short_z_Obj at fixed indexes, and each entry's zID_Sc equals its slot.
    ''' Slots left out here (for example 7-9, 12-19, 89-95, 204, 210-214) are not touched. The
    ''' highest index written is 220, so the array must allow at least that index or an
    ''' IndexOutOfRangeException is raised partway through. Entries from 200 up, plus entry 110, are
    ''' created with Visible False; every other entry is Visible True.
    ''' </summary>
    Public Sub MDL_Short_Load()
        ' Declared without an As clause, xi is Object and holds boxed Integers that are used as
        ' array indexes.
        Dim xi
        xi = 1
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        ' zName is either a form's Name given as a literal or a Z_SH.Noe_RENMENO member name taken
        ' through ToString. These are the strings MDL_Form_Load and MDL_Form_RENMENO pass to
        ' Mdl_User_FormS, so renaming a form or an enum member needs the same change here.
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_C_Tamas"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت تماس ها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True
        xi = 2
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        ' Enum ToString returns the member name, not its number: this entry's zName is the text
        ' "zn_C_Tamas". Entry 1 instead carries the form name "frm_C_Tamas".
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_C_Tamas.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح تماس ها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 3
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_C_Company.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح شركتها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 4
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_C_Contact.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح مخاطبين"
        RALVELIN_User.Short_z_Obj(xi).Visible = True


        xi = 5
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_C_Contact"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تعریف مخاطبین"
        RALVELIN_User.Short_z_Obj(xi).Visible = True


        xi = 6
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_C_Software.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح بانکهای اطلاعاتی"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '*************************************** Email
        xi = 10
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_Email_Send"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ارسال ايميل"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 11
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_Email_Setting"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظیمات عمومی ایمیل"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '*************************************************************************************
        xi = 20
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_KH_Khadamat.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "فاكتور خدمات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 21
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_KH_T_Vizitor.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "واسطه هاي فروش"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 22
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_KH_T_Hazine.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "هزينه هاي فاكتور"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 23
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_KH_Naghd_D.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "دريافت وجه"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 24
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_KH_T_DTL.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تعريف خدمات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 25
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_KH_Naghd_P.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "پرداخت وجه"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 26
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_KH_Setting.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظیمات فاكتور خدمات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '******************************************************************************

        xi = 30
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_R_Jalase_S.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "صورت جلسات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 31
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_R_Jalase.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح جلسات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 32
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_C_Note"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت يادداشتها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 33
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_R_Note.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح يادداشتها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True


        xi = 34
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_C_Jalase"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت جلسات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 35
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        ' Entry 35 repeats entry 31's zName (zn_R_Jalase) and caption. Both slots are filled, so
        ' any lookup by zName in Short_z_Obj finds that name at two IDs.
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_R_Jalase.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح جلسات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 36
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_C_Gharar"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت قرارها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 37
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_R_Gharar.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح قرارها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 38
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_C_Erja"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت ارجاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 39
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_R_Erja.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح ارجاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '******************************************************************************

        xi = 50
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_S_Support"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت درخواست پشتیبانی"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 51
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_S_Support.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح پشتیبانی ها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '*************************************************************************************
        xi = 55
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_AN_Send"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت نامه های صادره"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 56
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.AN_Send.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح نامه های صادره"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 57
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_AN_Recive"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ثبت نامه های وارده"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 58
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.AN_Recive.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "حذف و اصلاح نامه های وارده"
        RALVELIN_User.Short_z_Obj(xi).Visible = True
        '************************************************************************ گزارشات
        xi = 80
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Contact"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش مخاطبين"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 81
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Tamas"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش تماسها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 82
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Faktor"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش فاكتورها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 83
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Erja"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش ارجاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 84
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Gharar"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش قرارها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 85
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Jalase"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش جلسات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 86
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Jalase_S"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش صورت جلسات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '************************************************** گزارشات

        xi = 88
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_G_Naghd"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش دريافت وجه"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '*************************************************************************************
        '***  file setting
        xi = 96
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_ST_Setting"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظيمات برنامه"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 97
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_ST_Back_UP_Setting"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظيمات پشتيانگيري"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 98
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_ST_Monasebat.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تعريف مناسبتها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '******************************************************************************
        xi = 100
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_ST_Back_Up"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "پشتيبانگيري از اطلاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 101
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        ' Unlike most literal entries, this zName has no frm_ prefix. A literal must match exactly
        ' the name the caller passes, whatever its form.
        RALVELIN_User.Short_z_Obj(xi).zName = "MD_Restore_Data"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "بازيابي اطلاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 102
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_ST_SQL"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "SQL پردازشگر فرامين"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        ' **************************************************
        xi = 103
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_ST_User.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تعريف كاربران"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 104
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_ST_G_User"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش كاربران"
        RALVELIN_User.Short_z_Obj(xi).Visible = True


        '*************************************************************************************
        xi = 105
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frmSubsystem"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "زير سيستمها"
        RALVELIN_User.Short_z_Obj(xi).Visible = True


        xi = 106
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_ST_User_Setting"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تغيير مشخصات كاربر"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 107
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_ST_User_Email"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظيمات ايميل كاربر"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '**************************************** SMS 
        xi = 108
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_SMS_Internet"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظيمات سامانه اينترنتي"
        RALVELIN_User.Short_z_Obj(xi).Visible = True


        xi = 109
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = Z_SH.Noe_RENMENO.zn_SMS_Panel.ToString
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تعريف خطوط پيامك"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 110
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_SMS_All"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ارسال گروهي پيامك"
        ' The only screen entry in the 1-126 range created with Visible False. The other entries
        ' in that range start Visible True.
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 111
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_SMS_Send_List"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "صندوق ارسال پيامك"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 112
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_SMS_G_Send"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "گزارش پيامهاي ارسالي"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 113
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_SMS_Recive_List"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "صندوق پیامهای دریافتی"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 114
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_SMS_Setting"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظيمات مودم پیامک"
        RALVELIN_User.Short_z_Obj(xi).Visible = True
        '*************************************************
        xi = 120
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_C_SMS_Setting"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "تنظيمات پیامک هوشمند"
        RALVELIN_User.Short_z_Obj(xi).Visible = True
        '#########################################################################
        xi = 125
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_Email_Recive"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "دریافت ایمیل از سرور"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        xi = 126
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "frm_Email_Recive_List"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "ایمیل های دریافتی"
        RALVELIN_User.Short_z_Obj(xi).Visible = True

        '****************************************************
        xi = 200
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_Delete"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه حذف اطلاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 201
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_BGN"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه بايگاني اطلاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 202
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_Edit"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه اصلاح اطلاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 203
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_New"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه ايجاد اطلاعات"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 205
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_Report"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه گزارشگيري"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 206
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_SMS"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه ارسال پيامك"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 207
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_Report_Edit"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه اصلاح گزارشات"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 208
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_Report_Save"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه مديريت گزارشات"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 209
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "User_SMS_Timer"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "اجازه دریافت پيامك"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 215
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "Visible_SMS"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "مشاهده سامانه پیامک"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 216
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "Visible_Email"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "مشاهده سامانه ایمیل"
        RALVELIN_User.Short_z_Obj(xi).Visible = False


        xi = 217
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "Visible_Chat"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "مشاهده سامانه پیام رسان"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 218
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "MSH_Print"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "چاپ لیستها"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 219
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "MSH_Export"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "خروجی اکسل لیستها"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

        xi = 220
        RALVELIN_User.Short_z_Obj(xi).zID_Sc = xi
        RALVELIN_User.Short_z_Obj(xi).zName = "Visible_Alert"
        RALVELIN_User.Short_z_Obj(xi).zCaption = "مشاهده یادآوری فاکتورها"
        RALVELIN_User.Short_z_Obj(xi).Visible = False

    End Sub

#End Region



    ''' <summary>
    ''' Declared without a return type, so it returns Object. It clears K_Date_TG, opens
    ''' frm_ST_G_Taghvim with Date_V as the fourth argument of MDL_Form_Load, and returns whatever
    ''' K_Date_TG holds when that call returns. If nothing set it, the result is Nothing.
    ''' </summary>
    Public Function MDL_K_Taghvim(ByVal Meform As Form, ByVal Date_V As String)
        K_Date_TG = Nothing
        ' The third argument is omitted so MDL_Form_Load's default applies, and False is passed as
        ' the fifth argument, as in Mdl_G_Reprot.
        MDL_Form_Load(Meform, frm_ST_G_Taghvim, , Date_V, False)
        Return K_Date_TG
    End Function

    ''' <summary>
    ''' Saves Pic as JPEG, named after its code in P_Dir_Pics. For example, Code_V = 42 with the
    ''' default folder gives D:\Pic\42.JPG. Any exception from Image.Save, such as a missing folder,
    ''' propagates, so a True result only means the save completed. Re-encoding as JPEG happens
    ''' whatever the source image's format was.
    ''' </summary>
    Public Function Mdl_P_Save_Pic(Code_V As Long, Pic As System.Drawing.Image) As Boolean
        Dim P_File As String
        P_File = P_Dir_Pics & "\" & Code_V & ".JPG"
        ' Image.FromFile keeps its file locked until that image is disposed. Saving over a code
        ' whose picture is still held from Mdl_P_Load_Pic fails with an ExternalException.
        Pic.Save(P_File, System.Drawing.Imaging.ImageFormat.Jpeg)

        Return True
    End Function

    ''' <summary>
    ''' Loads &lt;P_Dir_Pics&gt;\&lt;code&gt;.JPG using the same naming as Mdl_P_Save_Pic, so only
    ''' pictures stored under that scheme are found. For example, code 42 looks for D:\Pic\42.JPG.
    ''' </summary>
    Public Function Mdl_P_Load_Pic(Code_V As Long) As Image
        Dim P_File As String
        P_File = P_Dir_Pics & "\" & Code_V & ".JPG"
        Try
            Dim Pic As System.Drawing.Image
            ' The returned Image keeps the file open until the caller disposes it. This matters if
            ' the same code is saved again.
            Pic = Image.FromFile(P_File)
            Return Pic

        Catch ex As System.IO.FileNotFoundException
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Opens the report preview for one report kind. The kind and key are first recorded in
    ''' pub_Noe_Report and pub_Tmp_K_G_Report, then frm_Prv is built with the key, kind and caption,
    ''' its placement and fields are set, and it is shown through MDL_Form_Load. zTop and zLeft
    ''' default to 0 when omitted.
    ''' </summary>
    Public Sub Mdl_G_Reprot(Meform As Form, ByVal Tmp_K_G_Report As String, cNoe_Report As Zen_Noe_Prv, zCaption As String, Optional zTop As Long = 0, Optional zLeft As Long = 0)
        ' These module fields are assigned before frm_Prv is constructed, so code that runs while
        ' the form is being created or shown can already read the new values.
        pub_Noe_Report = cNoe_Report
        pub_Tmp_K_G_Report = Tmp_K_G_Report
        ' Typed as Object, so the With block below is late-bound: the member names are resolved at
        ' run time, and a misspelled one fails only when this line runs, with a
        ' MissingMemberException.
        Dim PrvForm As Object = New frm_Prv(Tmp_K_G_Report, cNoe_Report, zCaption)
        With PrvForm
            .zTop = zTop
            .zLeft = zLeft
            .text = zCaption
            ' SQL_Report is reset to an empty string on every call, so no SQL text set on the form
            ' earlier carries into this report.
            .SQL_Report = ""
            ' Main_Noe receives the same report kind that was already passed to the constructor.
            .Main_Noe = cNoe_Report
        End With
        ' All properties are assigned before this call, so they are in place when MDL_Form_Load
        ' displays the form. The fourth argument is omitted and False is passed fifth.
        MDL_Form_Load(Meform, PrvForm, , , False)

    End Sub
End Module
