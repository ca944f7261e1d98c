''' <summary>
''' قفل نرم افزار (subMain.Main آن را می سازد) و کلیدهای رمز ستونهای ذخیره شده برنامه: ID_S کاربران با
''' Encript_Pass؛ LVU، EN_H، EN_M و PLW با Encript_Level؛ Back_Pass تنظیمات با Encript_Back. این کلیدها
''' رمز داده های خود برنامه اند و ربطی به مجوز قفل ندارند.
''' </summary>
Module MdlsLock
    Public RALVELIN_Lock As RALVELIN.HardLock.E_Lock
    ''' <summary>نسخه آزمایشی؛ Check_Lock آن را پر می کند.</summary>
    Public IS_Terial As Boolean
    Public Const Encript_Pass As String = "CallerID.Pass.Key"
    Public Const Encript_Level As String = "CallerID.Level.Key"
    Public Const Encript_Back As String = "CallerID.Back.Key"
End Module
