''' <summary>
''' کلیدهای رمزنگاری فیلدهای ذخیره شده برنامه (مجوزها، کلمه عبور پشتیبان، پیوستها) و بررسی قفل GIS.
''' این کلیدها ربطی به قفل نرم افزار ندارند.
''' </summary>
Module MdlsLock
    ''' <summary>مجوزها و سطح کاربر: کلید = Encript_Level &amp; Pass(GUID) &amp; Code_User (frm_S_User).</summary>
    Public Const Encript_Level As String = "CRM.Level.Key"
    ''' <summary>کلمه عبور قدیمی کاربران (frm_ST_User) و فرمهای سفارشی.</summary>
    Public Const Encript_Pass As String = "CRM.Pass.Key"
    ''' <summary>کلمه عبور فایل پشتیبان (S_Setting.Back_Pass).</summary>
    Public Const Encript_Back As String = "CRM.Back.Key"
    ''' <summary>فایلهای پیوست و ایمیل.</summary>
    Public Const Encript_Atach As String = "CRM.Atach.Key"
    ''' <summary>کلمه های عبور سند نامه ها (G_ID در AN_Docs و Tbl_C_Andicator_Docs).</summary>
    Public Const Encrypt_Word As String = "ENCRYPTION_KEY_PLACEHOLDER"

    ''' <summary>نقشه (GIS) فقط با قفل سخت افزاری متصل باز می شود.</summary>
    Public Function MDL_Lock_GIS() As Boolean
        If RALVELIN_Lock Is Nothing Then Return False
        Return RALVELIN_Lock.GetStatus()
    End Function
End Module
