Imports RALVELIN.Public
Imports RALVELIN.Tools
Imports RALVELIN.Public.MdlsPoblic
Imports RALVELIN.Tools.subMain
Imports Ionic.Zip
Imports System.IO
Imports System.Text
Module Mdls_Amval
    Public Const MeCaption As String = "نرم افزار مديريت اموال و مستغلات"
    Public xEstehal_Enteghal As Boolean = False
    Public xEstehal_Tahvil As Boolean = False
    Public xEstehal_Forosh As Boolean = True
    Public Code_Note_T As Long
    Public AT_Filde_1, AT_Filde_2, AT_Filde_3, AT_Filde_4 As String
    Public Tahvil_Filde_1, Tahvil_Filde_2 As String
    Public Entehal_Filde_1, Entehal_Filde_2 As String
    Public Type_Pelak_Tahvil As Integer = 0
    Public Const Omr_Mofid As String = " ltrim(Omr_Amval) + ':'+ ltrim(Omr_Mah) "
    Public SQL_Erja(10)
    Public Function Mdl_Setting_File_Load() As Boolean
        Call Mdl_Dir_LoadDir()
        ComputerName = My.Computer.Name
        MeDate = RALVELIN_Date.Mdl_Date_Load(Now)
        Return True
    End Function
    Public Function Mdl_Setting_Data_load() As Boolean
        Dim Dt As New DataTable
        If RALVELIN_Data.Open_Data(frm_ST_Setting, Dt, "Select * from Setting Where Code_Set = 1", True) = False Then Return False
        If Dt.Rows.Count > 0 Then
            RALVELIN_Public.Company_Name = Dt.Rows(0).Item("Titr_Report").ToString
            RALVELIN_Public.Company_Desc = Dt.Rows(0).Item("Company_Desc").ToString
            RALVELIN_Public.Company_ADD = Dt.Rows(0).Item("Company_ADD").ToString
            RALVELIN_Public.Company_Logo = MDL_Load_Image(Dt.Rows(0).Item("Company_Logo"))
            AT_Filde_1 = Dt.Rows(0).Item("AT_Filde_1").ToString
            AT_Filde_2 = Dt.Rows(0).Item("AT_Filde_2").ToString
            AT_Filde_3 = Dt.Rows(0).Item("AT_Filde_3").ToString
            AT_Filde_4 = Dt.Rows(0).Item("AT_Filde_4").ToString
            Tahvil_Filde_1 = Dt.Rows(0).Item("Tahvil_Filde_1").ToString
            Tahvil_Filde_2 = Dt.Rows(0).Item("Tahvil_Filde_2").ToString
            Entehal_Filde_1 = Dt.Rows(0).Item("Entehal_Filde_1").ToString
            Entehal_Filde_2 = Dt.Rows(0).Item("Entehal_Filde_2").ToString
            Type_Pelak_Tahvil = Dt.Rows(0).Item("Type_Pelak_Tahvil")
        End If
        Return True
    End Function
    Public Sub MDL_Short_Run(ByVal NameForm As String)
        Select Case NameForm
            Case "frm_ST_SQL"
                MDL_Form_Load(MdiMainForm, New RALVELIN.Tools.frm_ST_SQL(RALVELIN_User.z_User.Code_User), True, True)
            Case "frm_ST_Setting"
                MDL_Form_Load(MdiMainForm, frm_ST_Setting, True, True)
            Case "frm_ST_Back_UP_Setting"
                MDL_Form_Load(MdiMainForm, frm_ST_Back_UP_Setting, True, True)
            Case "frm_ST_Back_Up"
                MDL_Form_Load(MdiMainForm, frm_ST_Back_Up, True, True)
            Case "frm_ST_G_User"
                MDL_Form_Load(MdiMainForm, frm_ST_G_User, True, True)
            Case Z_SH.Noe_RENMENO.T_Ravesh.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Ravesh)
            Case Z_SH.Noe_RENMENO.T_Personel.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Personel)
            Case Z_SH.Noe_RENMENO.T_Hesab.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Hesab)
            Case Z_SH.Noe_RENMENO.T_Kala.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Kala)
            Case Z_SH.Noe_RENMENO.T_Amval.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Amval)
            Case Z_SH.Noe_RENMENO.T_Anbar.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Anbar)
            Case Z_SH.Noe_RENMENO.T_Shobe.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Shobe)
            Case Z_SH.Noe_RENMENO.T_Forosh.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Forosh)
            Case Z_SH.Noe_RENMENO.T_Dore.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.T_Dore)
            Case Z_SH.Noe_RENMENO.A_Faktor.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.A_Faktor)
            Case Z_SH.Noe_RENMENO.A_Tahvil.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.A_Tahvil)
            Case Z_SH.Noe_RENMENO.A_Enteghal.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.A_Enteghal)
            Case Z_SH.Noe_RENMENO.A_Tamir.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.A_Tamir)
            Case Z_SH.Noe_RENMENO.A_Afzayesh.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.A_Afzayesh)
            Case Z_SH.Noe_RENMENO.A_Forosh.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.A_Forosh)
            Case Z_SH.Noe_RENMENO.A_Zayeat.ToString
                MDL_Form_RENMENO(MdiMainForm, Z_SH.Noe_RENMENO.A_Zayeat)
            Case "frm_G_Amval"
                MDL_Form_Load(MdiMainForm, New frm_G_Amval, True, True)
        End Select
    End Sub
    Public Sub MDL_Short_Load()
        Dim ID As Object
        ID = 1
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Ravesh.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف قوانین استهلاک"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 2
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Personel.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف جمعداران"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 3
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Hesab.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف ارتباط با حسابداری"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 4
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Kala.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف کالاها"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 5
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Amval.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف اموال"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 6
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Anbar.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف انبارها"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 7
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Shobe.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف شعبات"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 8
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Forosh.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف فروشندگان"
        RALVELIN_User.Short_z_Obj(ID).Visible = True


        ID = 9
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.T_Dore.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعریف دوره های مالی"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 15
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.A_Faktor.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "خرید اموال"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 20
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.A_Tahvil.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تحویل اموال"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 21
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.A_Enteghal.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "نقل و انتقال اموال"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 22
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.A_Tamir.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعمیرات اساسی"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 23
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.A_Afzayesh.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "افزایش و کاهش قیمت دارایی"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 24
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.A_Forosh.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "فروش اموال مستهلک"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 25
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.A_Zayeat.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اسقاط کلا"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 50
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_S_Estehlak"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "محاسبه استهلاک"
        RALVELIN_User.Short_z_Obj(ID).Visible = True


        ID = 80
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_G_Amval"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش امول"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 81
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_G_Faktor"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش فاکتورها"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 82
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_G_Tahvil"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش تحویلها"
        RALVELIN_User.Short_z_Obj(ID).Visible = True


        ID = 83
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_G_Enteghal"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش انتقالها"
        RALVELIN_User.Short_z_Obj(ID).Visible = True


        ID = 84
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_G_Anbar"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش اموال گردانی"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 85
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_Sanad"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "صدور سند حسابداری"
        RALVELIN_User.Short_z_Obj(ID).Visible = True


        ID = 86
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_G_Zayeat"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش اموال اسقاطی"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 87
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_G_Forosh"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش فروش اموال اسقاطی"
        RALVELIN_User.Short_z_Obj(ID).Visible = True


        ID = 95
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_ST_G_Taghvim"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تقویم"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 96
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_ST_Setting"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تنظيمات برنامه"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 97
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_ST_Back_UP_Setting"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تنظيمات پشتيانگيري"
        RALVELIN_User.Short_z_Obj(ID).Visible = True
        ID = 98
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID

        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.ST_Taghvim.ToString
        End With
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعريف مناسبتها"
        RALVELIN_User.Short_z_Obj(ID).Visible = True
        ID = 100
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_ST_Back_Up"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "پشتيبانگيري از اطلاعات"
        RALVELIN_User.Short_z_Obj(ID).Visible = True
        ID = 101
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "MD_Restore_Data"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "بازيابي اطلاعات"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 102
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_ST_SQL"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "SQL پردازشگر فرامين"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 103
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        With RALVELIN_User.Short_z_Obj(ID)
            .zName = Z_SH.Noe_RENMENO.User_Setting.ToString
        End With

        RALVELIN_User.Short_z_Obj(ID).zCaption = "تعريف كاربران"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 104
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_ST_G_User"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "گزارش كاربران"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 105
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frmSubsystem"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "زير سيستمها"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        ID = 106
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "frm_ST_User_Setting"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "تغيير مشخصات كاربر"
        RALVELIN_User.Short_z_Obj(ID).Visible = True

        '------------ Manage Show

        ID = 200
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_Delete"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه حذف اطلاعات"
        RALVELIN_User.Short_z_Obj(ID).Visible = False

        ID = 201
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_BGN"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه بايگاني اطلاعات"
        RALVELIN_User.Short_z_Obj(ID).Visible = False

        ID = 202
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_Edit"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه اصلاح اطلاعات"
        RALVELIN_User.Short_z_Obj(ID).Visible = False

        ID = 203
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_New"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه ايجاد اطلاعات"
        RALVELIN_User.Short_z_Obj(ID).Visible = False

        ID = 205
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_Report"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه گزارشگيري"
        RALVELIN_User.Short_z_Obj(ID).Visible = False


        ID = 206
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_SMS"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه ارسال پيامك"
        RALVELIN_User.Short_z_Obj(ID).Visible = False
        ID = 207
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_Report_Edit"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه اصلاح گزارشات"
        RALVELIN_User.Short_z_Obj(ID).Visible = False
        ID = 208
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_Report_Save"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه مديريت گزارشات"
        RALVELIN_User.Short_z_Obj(ID).Visible = False
        ID = 209
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "User_SMS_Timer"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "اجازه دریافت پيامك"
        RALVELIN_User.Short_z_Obj(ID).Visible = False

        ID = 210
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "MSH_Print"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "چاپ لیستها"
        RALVELIN_User.Short_z_Obj(ID).Visible = False

        ID = 211
        RALVELIN_User.Short_z_Obj(ID).zID_Sc = ID
        RALVELIN_User.Short_z_Obj(ID).zName = "MSH_Export"
        RALVELIN_User.Short_z_Obj(ID).zCaption = "خروجی اکسل لیستها"
        RALVELIN_User.Short_z_Obj(ID).Visible = False

    End Sub

    Public Function MDL_Form_RENMENO(ByVal MeForm As System.Windows.Forms.Form, ByVal cNoe_Form As Z_SH.Noe_RENMENO, Optional ByVal Main_IS_Select As Boolean = False, Optional ByVal cIs_User As Boolean = False, Optional ByVal SQL_Filter As String = Nothing) As Long

        If cIs_User Then
            If RALVELIN_User.Mdl_User_FormS(cNoe_Form.ToString, True) = False Then Return Nothing
        End If
        Dim Frm = New frm_MSH(cNoe_Form, Main_IS_Select, SQL_Filter)
        MSH_Code = Nothing
        Dim R_Dlg As System.Windows.Forms.DialogResult = Frm.ShowDialog()
        Frm.Dispose()
        If R_Dlg = System.Windows.Forms.DialogResult.OK Then
            Dim Code_TMP As Long = MSH_Code
            MSH_Code = Nothing
            Return Code_TMP
        Else
            Return 0
        End If
    End Function

    Public K_Date_TG As String
    Public Function MDL_K_Taghvim(ByVal Meform As Form, ByVal Date_V As String)
        K_Date_TG = Nothing
        MDL_Form_Load(Meform, New frm_ST_G_Taghvim(0, Date_V), True, True)
        Return K_Date_TG
    End Function
    Public P_Dir_Pics As String = "D:\Pic"
    Public Function Mdl_P_Save_Pic(ByVal Code_V As Long, ByVal Pic As Image) As Boolean
        Dim P_Name As String = P_Dir_Pics + "\" & Code_V & ".JPG"
        Pic.Save(P_Name, Imaging.ImageFormat.Jpeg)
        Return True
    End Function
    Public Function Mdl_P_Load_Pic(ByVal Code_V As Long) As Image
        Dim P_Name As String = P_Dir_Pics + "\" & Code_V & ".JPG"
        Dim MY_Pic As Image

        Try
            Using Src As Image = Image.FromFile(P_Name)
                MY_Pic = New Bitmap(Src)
            End Using
            Return MY_Pic
        Catch ex As System.IO.FileNotFoundException
            Return Nothing
        End Try

    End Function

    Public Function MDL_SMS_Find_Name(ByVal Meform As System.Windows.Forms.Form, ByRef xOnvan As String, Optional ByRef Code_SMS As Long = 0, Optional ByVal Mobile As String = Nothing) As String
        Dim Mobile_TMP As String = ""
        Return Mobile_TMP
    End Function

    Public Function Check_Faktor(ByVal Meform, ByVal Code_F) As Boolean
        If Mdl_Level_Enable(Meform, "Select Level_U From AT_Faktor Where Code_F = " & Code_F) = False Then Return False

        If Val(RALVELIN_Data.Find_Data(Meform, "Select COUNT(Code_Amval) From A_Tahvil_Dtl T Where Code_Amval in(select Code_Amval From AT_Faktor_DTL F Where F.Code_Amval = T.Code_Amval And F.Code_F = " & Code_F & ") ")) > 0 Then
            RALVELIN_Error.MDL_MsgBox("تعدادی از اقلام این فاکتور تحویل داده شده و قابل اصلاح نمی باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Meform.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
            Return False
        End If

        If Val(RALVELIN_Data.Find_Data(Meform, "Select isnull(Code_S,0) From AT_Faktor Where Code_F = " & Code_F)) <> 0 Then
            RALVELIN_Error.MDL_MsgBox("برای این فاکتور سند حسابداری صادر شده است", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Meform.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
            Return False
        End If

        Return True
    End Function

    Public Function Check_Tahvil(ByVal Meform, ByVal Code_Tahvil) As Boolean
        If Mdl_Level_Enable(Meform, "Select Level_U From A_Tahvil Where Code_Tahvil = " & Code_Tahvil) = False Then Return False

        If Val(RALVELIN_Data.Find_Data(Meform, "Select COUNT(Code_Amval) From A_Enteghal_Dtl T Where Code_Amval in(select Code_Amval From A_Tahvil_Dtl F Where F.Code_Amval = T.Code_Amval And F.Code_Tahvil = " & Code_Tahvil & ") ")) > 0 Then
            RALVELIN_Error.MDL_MsgBox("تعدادی از اقلام این حواله انتقال داده شده و قابل اصلاح نمی باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Meform.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
            Return False
        End If

        If Val(RALVELIN_Data.Find_Data(Meform, "Select isnull(Code_S,0) From A_Tahvil Where Code_Tahvil = " & Code_Tahvil)) <> 0 Then
            RALVELIN_Error.MDL_MsgBox("برای این حواله سند حسابداری صادر شده است", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Meform.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
            Return False
        End If

        Return True
    End Function


    Public Function Check_Enteghal(ByVal Meform, ByVal Code_Enteghal) As Boolean

        If Mdl_Level_Enable(Meform, "Select Level_U From A_Enteghal Where Code_Enteghal = " & Code_Enteghal) = False Then Return False

        If Val(RALVELIN_Data.Find_Data(Meform, "Select isnull(Code_S,0) From A_Enteghal Where Code_Enteghal = " & Code_Enteghal)) <> 0 Then
            RALVELIN_Error.MDL_MsgBox("برای این حواله سند حسابداری صادر شده است", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation, Meform.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
            Return False
        End If

        Return True
    End Function

    Public Function Find_Code_Shobe(ByVal Meform As System.Windows.Forms.Form, ByVal Code_PR As Long) As Long
        Dim Sql As String = "select Code_Shobe From AT_Personel Where Code_Personel = " & Code_PR
        Return RALVELIN_Data.Find_Data(Meform, Sql)
    End Function


    Public Function Mdl_Level_Enable(ByVal Meform As Form, Optional ByVal SQL_Filter As String = "", Optional ByVal cNoe As RALVELIN.Public.User.ZS_User_Levle = 0, Optional ByVal IS_MSG As Boolean = True) As Boolean

        If cNoe = 0 Then cNoe = RALVELIN_Data.Find_Data(Meform, SQL_Filter)

        If RALVELIN_User.z_User.Level_User > cNoe Then
            If IS_MSG Then RALVELIN_Error.MDL_MsgBox("اين سند طبقه بندي شده است و توسط شما قابل تغيير نمي باشد", , "سند حسابداري")
            Return False
        Else
            Return True
        End If

    End Function

    Public Sub Get_Pelak(ByVal Meform As System.Windows.Forms.Form, ByVal TableCode As Long, ByVal Name_Table_TMP As String, ByVal Code_Shobe As Long, ByVal Code_Amval As Long, ByRef txtPelak As String, ByRef txtPelak_Old As String)
        Dim Code_Groh As Long
        Dim Max_Pelak As String
        Dim iPelak As Double
        If TableCode = 0 Then txtPelak = Nothing
        txtPelak_Old = Nothing
        If Code_Amval > 0 Then
            txtPelak_Old = RALVELIN_Data.Find_Dual_Data(Meform, "Select dbo.Get_Last_Pelak(Code_Amval,Pelak),Code_AT_Groh From AT_Amval A inner Join AT_Kala K On A.Code_Kala = K.Code_Kala Where Code_Amval = " & Code_Amval, Code_Groh, Nothing, Nothing, Nothing, Nothing)
            If txtPelak = "" Then
                Max_Pelak = RALVELIN_Data.Find_Data(Meform, "Select isnull(Max(Pelak_N),'') from " & Name_Table_TMP & " D Inner Join AT_Amval A On D.Code_Amval = A.Code_Amval inner Join AT_Kala K On A.Code_Kala = K.Code_Kala Where Code_AT_Groh=" & Code_Groh)
                iPelak = Val(RALVELIN_Data.Find_Data(Meform, "Select dbo.Get_Pelak(" & Code_Shobe & "," & Code_Amval & ")"))
                If Code_Groh > 0 Then
                    If Val(Max_Pelak) > 0 And Type_Pelak_Tahvil Then
L0:
                        Max_Pelak = Val(Max_Pelak) + 1
                        If RALVELIN_Data.Find_Data(Meform, "Select Pelak From AT_Amval Where Pelak='" & Max_Pelak & "'") > 0 Then GoTo L0
                        If RALVELIN_Data.Find_Data(Meform, "Select Pelak_N From A_Enteghal_Dtl Where Pelak_N='" & Max_Pelak & "'") > 0 Then GoTo L0
                        txtPelak = Max_Pelak
                    Else
                        txtPelak = iPelak
                    End If


                End If
            End If
        End If
    End Sub

    Function Dore_Select(ByVal Code_Dore As Long) As Long
        Dim Code_Comp As Long
        Dim Where_TMP As String = ""
        If Code_Dore Then Where_TMP = " Where Code_Dore = " & Code_Dore
        Code_Comp = RALVELIN_Data.Find_Data(frm_ST_Load, "Declare @Code_Comp int IF  EXISTS (SELECT name FROM sys.databases WHERE name = N'RENBEBEX_Setting') Select @Code_Comp=Code_Comp From RENBEBEX_Setting.dbo.E_Dore " & Where_TMP & " select @Code_Comp")

        Dim xCompany As Long = RALVELIN_Public.Null_Load(RALVELIN_Data.Find_Data(frm_ST_Load, "Select xCompany From Setting"))

        If xCompany > 0 Then Code_Comp = xCompany
        RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_H_Name_Hesab.Text.Replace("_1_93", "_" & Code_Comp & "_" & Code_Dore), True, "", Nothing)


        If Code_Dore > 0 Then
            RALVELIN_Data.Sql_Command(frm_ST_Load, frm_ST_Load.txt_Max_Sanad.Text.Replace("_1_93", "_" & Code_Comp & "_" & Code_Dore), True, "", Nothing)
        End If

        Return Code_Comp
    End Function
    Public Sub Gardesh_Amval(ByVal meform As Form, ByVal Code_Amval As Long)
        MDL_Form_Load(meform, New frm_Prv("V_Ghardesh", frm_Prv.Noe_Prv.Gardesh, "گردش امول " & Code_Amval, " AND Code_Amval =" & Code_Amval), False, True)
    End Sub
    Public Sub List_Pelak_Amval(ByVal Meform As Form, ByVal Code_Amval As Long)
        MDL_Form_Load(Meform, New frm_Prv("V_Pelak_All", frm_Prv.Noe_Prv.Pelak, "پلاک امول " & Code_Amval, " AND Code_Amval =" & Code_Amval), False, True)
    End Sub
    Public Sub Server_Sync(ByVal Name_DB As String)
        Dim m_Sync_Server As New Sync_Server.WS_Data
        m_Sync_Server.Url = RALVELIN_Data.Find_Data(MdiMainForm, "Select xServer From Setting")
        Dim MyData() As Byte = m_Sync_Server._Get_Update(Name_DB)
        If Not MyData Is Nothing Then
            Dim MeStr As String = UnZip(MyData)
            Dim Pass As New RALVELIN.Public.Z_CompressedString(System.Text.Encoding.GetEncoding("UTF-8"))
            Pass.Passphrase = "YOUR_PASSPHRASE"
            Pass.Compressed = MeStr
            MeStr = Pass.UnCompressed
            If MeStr.Trim = Nothing Then
                RALVELIN_Error.MDL_MsgBox("هیچ دستوری یافت نشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
            Else
                If RALVELIN_Data.Sql_Command(MdiMainForm, MeStr, True, "", Nothing) Then
                    RALVELIN_Error.MDL_MsgBox("دستورات با موفقیت ذخیره شد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
                End If
            End If
        Else
            RALVELIN_Error.MDL_MsgBox("هیچ دستوری یافت نشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
        End If
    End Sub

    Public Function UnZip(ByVal Getbytes As Byte()) As String
        Try
            Dim Compress As New System.IO.MemoryStream(Getbytes)
            Dim zipFile As ZipFile = ZipFile.Read(Compress)
            zipFile.Password = "YOUR_PASSPHRASE"
            If zipFile.Entries.Count > 0 Then
                For Each theEntry As ZipEntry In zipFile.Entries
                    Dim FileSyst As String = Now.ToFileTime & ".txt"
                    Dim Fs As New System.IO.FileStream(FileSyst, IO.FileMode.CreateNew)
                    Try
                        Try
                            theEntry.Extract(Fs)
                        Finally
                            Fs.Close()
                        End Try
                        FileOpen(100, FileSyst, OpenMode.Input)
                        Try
                            Dim TXT(0) As String
                            Dim i As Integer
                            While Not EOF(100)
                                ReDim Preserve TXT(i)
                                TXT(i) = LineInput(100)
                                i = i + 1
                            End While
                            Return Join(TXT, vbCrLf)
                        Finally
                            FileClose(100)
                        End Try
                    Finally
                        Kill(FileSyst)
                    End Try
                Next
            Else
                Return Nothing
            End If
            Return Nothing
        Catch ex As Exception
            RALVELIN_Error.Error_Box(ex, MdiMainForm, True, "", Nothing)
            Return Nothing
        End Try
    End Function

End Module
