Namespace RALVELIN.[Public]
''' <summary>
''' کاربر وارد شده و فهرست صفحه ها و مجوزها (Short_z_Obj). مجوزهای کاربر کدهای zID_Sc در SC_ZObU اند.
''' </summary>
Public Class User
    ''' <summary>نوع عملیات در جدول User_Opr (Noe_SU)، به ترتیب فهرست گزارش عملیات کاربران.</summary>
    Public Enum ZS_User_Log
        Login = 0
        Log_Out = 1 : zs_Logout = 1
        Print = 2 : zUL_Print = 2
        Delete = 3 : Deleted = 3 : Delete_Em = 3 : Delet = 3 : User_Delete = 3
        Save = 4 : pardakht_Naghdi_Save = 4
        Edit = 5 : Update = 5 : D_Tanzimat = 5
    End Enum
    ''' <summary>سطح دسترسی؛ 1 بالاترین سطح است و کاربری با سطح بزرگتر سند سطح کوچکتر را تغییر نمی دهد.</summary>
    Public Enum ZS_User_Levle
        Sath_1 = 1
        Sath_2 = 2
        Sath_3 = 3
        Sath_4 = 4
        Sath_5 = 5
    End Enum
    Public Class Z_Obj
        Public zID_Sc As Integer
        Public zName As String
        Public zCaption As String
        Public Visible As Boolean
    End Class
    Public Class Z_User_Info
        Public Code_User As Long
        Public Name_User As String
        Public Pass_User As String
        Public Level_User As Integer
        Public Vahed As Long
        Public Extention As Integer
        Public Sanad_View As Boolean
        Public IS_Price As Boolean
        Public User_Delete, User_BGN, User_Edit, User_New, User_Short, User_SMS, User_SMS_Timer As Boolean
        Public User_Report, User_Report_Edit, User_Report_Save As Boolean
    End Class

    Public z_User As New Z_User_Info
    Public Short_z_Obj(999) As Z_Obj
    Public SC_ZObU() As String = {}

    Public Sub New()
        For I As Integer = 0 To Short_z_Obj.Length - 1
            Short_z_Obj(I) = New Z_Obj
        Next
    End Sub

    ''' <summary>
    ''' آیا کاربر به صفحه یا عمل zName مجوز دارد؟ نامی که در فهرست نیست آزاد است. بدون مجوز، اگر
    ''' Is_Msg باشد پیام می دهد.
    ''' </summary>
    Public Function Mdl_User_FormS(ByVal zName As String, Optional ByVal Is_Msg As Boolean = True) As Boolean
        Dim Found As Z_Obj = Nothing
        For Each Item As Z_Obj In Short_z_Obj
            If Item.zName <> Nothing AndAlso String.Equals(Item.zName, zName, StringComparison.OrdinalIgnoreCase) Then
                Found = Item
                If Array.IndexOf(If(SC_ZObU, New String() {}), CStr(Item.zID_Sc)) >= 0 Then Return True
            End If
        Next
        If Found Is Nothing Then Return True
        If Is_Msg Then Call New RALVELIN.Error.RALVELIN_Error(Nothing).MDL_MsgBox("شما مجوز دسترسی به «" & Found.zCaption & "» را ندارید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Error, "مجوز کاربر")
        Return False
    End Function
    Public Function Mdl_User_New() As Boolean
        Return Mdl_User_FormS("User_New", True)
    End Function
    Public Function Mdl_User_Edit() As Boolean
        Return Mdl_User_FormS("User_Edit", True)
    End Function
    Public Function Mdl_User_Delete() As Boolean
        Return Mdl_User_FormS("User_Delete", True)
    End Function
    Public Function Mdl_User_Report() As Boolean
        Return Mdl_User_FormS("User_Report", True)
    End Function
    ''' <summary>فهرست سطح ها: همه (Is_All) یا از سطح کاربر به پایین؛ اندیس 0 سطح اول فهرست است.</summary>
    Public Sub Mdl_Lelvel_Local(ByVal Cmb As ComboBox, Optional ByVal Is_All As Boolean = True)
        Cmb.Items.Clear()
        Dim First As Integer = If(Is_All, ZS_User_Levle.Sath_1, Math.Max(ZS_User_Levle.Sath_1, z_User.Level_User))
        For I As Integer = First To ZS_User_Levle.Sath_5
            Cmb.Items.Add("سطح " & I)
        Next
        If Cmb.Items.Count > 0 Then Cmb.SelectedIndex = 0
    End Sub
End Class
End Namespace
