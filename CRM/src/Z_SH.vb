Imports CRM.Z_MVC.MVC_Classes

''' <summary>
''' جعبه کد و نام برنامه: دکمه انتخاب آن فهرست (frm_MSH) نوع سند Noe_Form را در حالت انتخاب باز می کند.
''' نوعی که کلاس داده ندارد جدول Name_Table را فهرست می کند (رفتار Z_SH پایه).
''' </summary>
Public Class Z_SH
    Inherits RALVELIN.Tools.Z_SH

    ''' <summary>
    ''' فهرستهای فرمهای قدیمی تر؛ هر کدام کد نوع سند (Table_Type) همان فهرست را دارد. فهرستهای بی
    ''' نوع سند (قراردادها، خدمات قدیمی ...) شماره ای بیرون از Table_Type دارند.
    ''' </summary>
    Public Shadows Enum Noe_RENMENO
        zn_C_Contact = Table_Type.C_Contacts
        zn_C_Tamas = Table_Type.C_Tamas
        zn_R_Note = Table_Type.C_Notes
        zn_R_Erja = Table_Type.C_Tamas_Erja
        zn_R_Jalase = Table_Type.C_Meeting
        AN_Send = Table_Type.C_Andicator_Send
        AN_Recive = Table_Type.C_Andicator_Recive
        zn_KH_Khadamat = Table_Type.K_Khadamat
        zn_KH_Naghd_D = Table_Type.F_Naghd_Daryaft
        zn_KH_Naghd_P = Table_Type.F_Naghd_Pardakht
        zn_ST_User = Table_Type.UserS
        zn_SMS_Panel = Table_Type.SMS_Panel
        zn_ST_Monasebat = Table_Type.S_Monasebat
        zn_R_Gharar = 901
        zn_R_Jalase_S = 902
        zn_C_Company = 903
        zn_C_Software = 904
        zn_KH_Setting = 905
        zn_KH_T_DTL = 906
        zn_KH_T_Hazine = 907
        zn_KH_T_Vizitor = 908
        zn_S_Support = 909
    End Enum

    Private xNoe_Form As Table_Type
    ''' <summary>نوع کد کالا (طراحها 0 می گذارند).</summary>
    Public Property Kala_NoeCode As Integer

    Public Shadows Property Noe_Form As Table_Type
        Get
            Return xNoe_Form
        End Get
        Set(ByVal value As Table_Type)
            xNoe_Form = value
            RemoveHandler Z_Click, AddressOf Z_Click_RENMENO
            If Mdls_Amval.Load_Class(value) IsNot Nothing Then AddHandler Z_Click, AddressOf Z_Click_RENMENO
        End Set
    End Property

    Private Sub Z_Click_RENMENO(ByVal Sender As RALVELIN.Tools.Z_SH, ByRef xCode As Long)
        xCode = MDL_Form_RENMENO(Sender.FindForm, Noe_Form, True, False, Sender.SQL)
    End Sub
End Class
