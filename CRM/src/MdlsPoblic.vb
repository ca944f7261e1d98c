Imports RALVELIN.Data

''' <summary>
''' اشیای عمومی برنامه که subMain.Main در شروع می سازد. نامهای قدیمی (RALVELIN_X) همان اشیای E_X اند.
''' </summary>
Module MdlsPoblic
    Public E_Public As RALVELIN.Public.Poblic
    Public E_Error As RALVELIN.Error.RALVELIN_Error
    Public E_Data As Databank
    Public E_User As RALVELIN.Public.User
    Public E_Date As RALVELIN.Public._Date
    Public E_Back As BackUP
    Public RALVELIN_Lock As RALVELIN.HardLock.E_Lock

    ''' <summary>مجوزهای 510، 511 و 513: نمایش پنل پیامک، ایمیل و تلفن در پنجره اصلی.</summary>
    Public Visible_SMS As Boolean
    Public Visible_Email As Boolean
    Public Visible_Voip As Boolean

    Public ComputerName As String
    ''' <summary>پیشوند نام جدولها و تراکنشهای موقت این اجرا (کد کاربر وارد شده).</summary>
    Public ID_SYS_TMP As Long
    ''' <summary>کد برگزیده در فهرست انتخاب (frm_MSH) که MDL_Form_RENMENO برمی گرداند.</summary>
    Public MSH_Code As Long
    ''' <summary>کد برگزیده در فهرستهای قدیمی (frm_KH_T_List).</summary>
    Public Code_Select As Long

    Public ReadOnly Property RALVELIN_Public As RALVELIN.Public.Poblic
        Get
            Return E_Public
        End Get
    End Property
    Public ReadOnly Property RALVELIN_Error As RALVELIN.Error.RALVELIN_Error
        Get
            Return E_Error
        End Get
    End Property
    Public ReadOnly Property RALVELIN_Data As Databank
        Get
            Return E_Data
        End Get
    End Property
    Public ReadOnly Property RALVELIN_User As RALVELIN.Public.User
        Get
            Return E_User
        End Get
    End Property
    Public ReadOnly Property RALVELIN_Date As RALVELIN.Public._Date
        Get
            Return E_Date
        End Get
    End Property
    Public ReadOnly Property RALVELIN_Back As BackUP
        Get
            Return E_Back
        End Get
    End Property
End Module
