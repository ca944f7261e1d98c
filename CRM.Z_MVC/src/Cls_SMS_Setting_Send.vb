' Defines the metadata for table Tbl_SMS_Setting_Send, which holds SMS sending settings. Each of
' the twelve properties is a V_Object column descriptor, built in the constructor from a name, a
' Persian caption, a type or flag, a size and a List_View_Type. The constructor then fills the
' inherited MVC_Classes fields that name the table, its key, its caption column and its form.
' Nothing happens after construction, so every descriptor exists as soon as an instance does.
Imports RALVELIN.EMVC.EMVC

Public Class Cls_SMS_Setting_Send
    Inherits MVC_Classes

    Public Property ID_SSS As V_Object
    Public Property Noe_Form As V_Object 'فرم اكشن تعریف شده 
    Public Property Name_SS As V_Object
    Public Property IS_SMS_Auto As V_Object
    Public Property Noe_Send As V_Object
    Public Property Matn_SMS As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Code_User As V_Object
    Public Property BGN As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object
    Public Property Level_U As V_Object


    Sub New()
        ID_SSS = New V_Object("ID_SSS", "كد سطح", V_Object.DataType.Integer, , True, V_Object.List_View_Type._Browse)
        Noe_Form = New V_Object("Noe_Form", "نوع فرم", V_Object.DataType.List, , True, V_Object.List_View_Type._List) ' عنوان فرمها
        Name_SS = New V_Object("Name_SS", "عنوان سطح دسترسی", V_Object.DataType.String, 50, True, V_Object.List_View_Type._Browse)
        IS_SMS_Auto = New V_Object("IS_SMS_Auto", "ارسال اتومات پیامک", V_Object.DataType.List, , True, V_Object.List_View_Type._List) ' 1 ر 2
        Noe_Send = New V_Object("Noe_Send", "کدام عمل", V_Object.DataType.List, , True, V_Object.List_View_Type._List) '  عنوان اکشن مربوطه
        ' Matn_SMS is the largest string column here, at 1500. Name_SS and Save_Setting are 50.
        Matn_SMS = New V_Object("Matn_SMS", "متن پیامک", V_Object.DataType.String, 1500, True, V_Object.List_View_Type._Browse)
        ' Code_Shobe and Code_User use the overload without a DataType. It takes True, then a
        ' number (202 here and 200 below), then the List_View_Type and False.
        Code_Shobe = New V_Object("Code_Shobe", "شماره شعبه", True, 202, V_Object.List_View_Type._List, False)
        Code_User = New V_Object("Code_User", "شماره کاربر", True, 200, V_Object.List_View_Type._List, False)
        BGN = New V_Object("BGN", "وضعیت", V_Object.DataType.List, , True, V_Object.List_View_Type._List)
        ' Date_Shamsi marks this as a date in the Solar Hijri calendar, unlike the plain String
        ' and Integer columns.
        Date_Update = New V_Object("Date_Update", "تاریخ آخرین ویرایش", V_Object.DataType.Date_Shamsi, , True, V_Object.List_View_Type._List)
        Save_Setting = New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.String, 50, True, V_Object.List_View_Type._List)
        ' Save_Setting and Level_U reuse their field names as captions.
        Level_U = New V_Object("Level_U", "Level_U", V_Object.DataType.List, , True, V_Object.List_View_Type._List)

        Z_Type = TABLE_TYPE.TBL_13
        Z_Caption = "تنظیمات ارسال پیامک"
        Z_Name_Table = "Tbl_SMS_Setting_Send"
        ' ID_SSS is the key and Name_SS is the caption column. IS_Identity is False here, while
        ' the indicator documents table sets it to True for its key.
        Z_Name_PK = "ID_SSS"
        Z_Name_Caption = "Name_SS"
        Z_Name_Form = "FID_SS"
        IS_Identity = False
    End Sub
End Class
