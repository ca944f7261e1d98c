''' <summary>
''' قفل نرم افزار و کلیدهای رمز ستونهای کاربران (User_Setting: ID_S با Encript_Pass؛ LVU، EN_H، EN_M و
''' PLW با Encript_Level).
''' </summary>
Module MdlsLock
    Public RALVELIN_Lock As RALVELIN.HardLock.E_Lock
    ''' <summary>نسخه آزمایشی؛ Check_Lock آن را پر می کند.</summary>
    Public IS_Terial As Boolean
    Public Encript_Pass As String = "RALVELIN.Amval.Pass"
    Public Encript_Level As String = "RALVELIN.Amval.Level"
End Module
