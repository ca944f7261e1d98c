' Describes the K_Nobat table to the MVC_Classes base. The constructor creates a V_Object for each
' column, giving Persian captions, data types, sizes and list-view placement where needed. It then
' sets the table name, primary key, caption column and form name, along with the identity, SMS,
' e-mail and print flags.
Imports System.Runtime.CompilerServices
Imports RALVELIN.EMVC.EMVC

Public Class Cls_K_Nobat
    Inherits MVC_Classes
    Public Sub New()
        Me.Code_K_Nobat = New V_Object ("Code_K_Nobat", "کد نوبت", V_Object.DataType.Number)
        Me.Date_K_Nobat = New V_Object("Date_K_Nobat", "تاریخ نوبت", V_Object.DataType.DatePersian, 10)
        Me.Code_Contacts = New V_Object("Code_Contacts", "کد مشتری", True, 100, V_Object.List_View_Type.Main_List)
        ' The column name is built from Code_Contacts.DB_Name, so Code_Contacts must be assigned
        ' on the line above; moving this line earlier would read DB_Name through Nothing and
        ' throw.
        Me.Name_Contacts = New V_Object("Code_Contacts.Name_" & Me.Code_Contacts.DB_Name, "نام مشتری", V_Object.DataType.Text, 50, True, V_Object.List_View_Type.Include_List)
        Me.Code_SL_Reserv = New V_Object("Code_SL_Reserv", "کد سالن رزرو", True, Noe_Child.Sl_Rezerv, V_Object.List_View_Type.Main_List)
        ' Time_1 and Time_2 are bound to the columns Time_K_Nobat and Time_P_Nobat, so these
        ' property names do not match the stored column names.
        Me.Time_1 = New V_Object("Time_K_Nobat", "زمان شروع نوبت", V_Object.DataType.Time, , , V_Object.List_View_Type.name_Form)
        Me.Time_2 = New V_Object("Time_P_Nobat", "زمان پایان نوبت", V_Object.DataType.Time, , , V_Object.List_View_Type.name_Form)
        Me.Matn_K_Nobat = New V_Object("Matn_K_Nobat", "متن", V_Object.DataType.Text, 200, , V_Object.List_View_Type.Form)

        Me.Code_K_Khadamat = New V_Object("Code_K_Khadamat", "کد خدمات نوبت", V_Object.DataType.Number, -1, , V_Object.List_View_Type.Include_List)
        ' Level_U, and later Status and Save_Setting, are created from a column name alone, with
        ' no caption, type or size.
        Me.Level_U = New V_Object("Level_U")

        Me.Status = New V_Object("Status")
        Me.Code_User = New V_Object("Code_User", True, 200)
        Me.Code_Shobe = New V_Object("Code_Shobe", True, 202)
        Me.Date_Update = New V_Object("Date_Update", "7777777777777777777777777777777777777777777", V_Object.DataType.DatePersian, , , V_Object.List_View_Type.name_Form)
        Me.Save_Setting = New V_Object("Save_Setting")
        Me.Z_Type = Table_Type.K_Nobat
        Me.Z_Caption = "تنظیمات عمومی   نوبت نوبت دهی و حضور و غیاب"
        Me.Z_Name_Table = "K_Nobat"
        Me.Z_Name_PK = "Code_K_Nobat"
        ' The primary key column doubles as the caption column, so records are labelled by their
        ' code rather than by a text field.
        Me.Z_Name_Caption = "Code_K_Nobat"
        Me.Z_Name_Form = "Form_K_Nobat"


        Me.IS_Identity = False
        Me.IS_SMS = True
        Me.IS_EMail = True
        Me.IS_Print = False
    End Sub

    Public Property Save_Setting As V_Object

    Public Property Code_K_Nobat As V_Object

    Public Property Date_K_Nobat As V_Object

    Public Property Code_Contacts As V_Object

    Public Property Name_Contacts As V_Object

    Public Property Code_SL_Reserv As V_Object

    Public Property Time_1 As V_Object

    Public Property Time_2 As V_Object

    Public Property Matn_K_Nobat As V_Object

    Public Property Code_K_Khadamat As V_Object

    Public Property Level_U As V_Object

    Public Property Status As V_Object

    Public Property Code_User As V_Object

    Public Property Code_Shobe As V_Object

    Public Property Date_Update As V_Object

End Class
