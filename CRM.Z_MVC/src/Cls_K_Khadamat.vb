' Declares part of a class deriving from MVC_Classes that holds only auto-implemented public
' properties, each typed V_Object. The properties carry no logic, validation or initializers, so
' each starts at V_Object's default until a caller assigns it.
Imports RALVELIN.EMVC.EMVC

Partial Public Class Cls_K_Khadamat
    Inherits MVC_Classes

#Region "V_OBjects"
    Public Property Code_K_Khadamat As V_Object
    Public Property Date_K_Khadamat As V_Object
    Public Property SN_K_Khadamat As V_Object
    Public Property Matn_K_Khadamat As V_Object
    Public Property Name_K_Khadamat As V_Object

    Public Property Tavasot As V_Object
    Public Property Tel_K_Khadamat As V_Object

    Public Property Code_Contacts As V_Object
    Public Property Code_Campaign As V_Object
    Public Property Code_Contacts_Moaref As V_Object
    Public Property Code_K_Nobat As V_Object
    Public Property Porsant_Price As V_Object
    Public Property Porsant_Darsad As V_Object
    Public Property Date_F_Peygiri As V_Object
    Public Property Code_SL_Tasvie As V_Object
    Public Property BGM As V_Object

    ''' <summary>
    ''' Each of these is an independent auto-property, so assigning one never recalculates or
    ''' changes the others.
    ''' </summary>
    Public Property IS_Mal As V_Object
    Public Property Price_Kol As V_Object
    Public Property Takhfif_K_Khadamat As V_Object
    Public Property Price_Bon As V_Object
    Public Property Price_Mal As V_Object

    Public Property Code_F_Dore As V_Object
    Public Property Price_Horof As V_Object
    Public Property Level_U As V_Object
    Public Property Status As V_Object
    Public Property Code_User As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Date_Update As V_Object
    ''' <summary>
    ''' Save_Setting is a stored V_Object like its neighbours, so reading or assigning it performs
    ''' no action by itself.
    ''' </summary>
    Public Property Save_Setting As V_Object

#End Region

End Class
