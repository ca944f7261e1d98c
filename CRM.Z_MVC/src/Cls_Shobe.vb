' Defines the column layout and table settings for the Shobe table on top of the EMVC MVC_Classes
' base. Each property holds a V_Object descriptor whose database name comes from MN and whose
' caption usually comes from Title. The constructor builds every descriptor, then fills the
' inherited Z_ fields that name the table, its key column, caption column and form, and sets the
' identity, VOIP and SMS flags. The descriptors exist only after New has run, because
' auto-properties start as Nothing.
Imports RALVELIN.EMVC.CDATA
Imports RALVELIN.EMVC.EMVC
Imports RALVELIN.EMVC.db

Public Class Cls_Shobe
    Inherits MVC_Classes

    ''' <summary>
    ''' Each V_Object here carries a column's DB name, caption, data type, size, a Boolean setting
    ''' and how it appears in list views, all assigned in New.
    ''' </summary>
    Public Property Code_Shobe As V_Object
    Public Property Name_Shobe As V_Object

    Public Property Noe_Shobe As V_Object
    Public Property Name_Rais As V_Object


    Public Property Mobile_Shobe As V_Object
    Public Property Tel1_Shobe As V_Object
    Public Property Tel2_Shobe As V_Object
    Public Property Fax_Shobe As V_Object

    Public Property Code_SL_City As V_Object

    Public Property Matn_Shobe As V_Object

    Public Property Code_Posti As V_Object
    Public Property Code_Meli As V_Object
    Public Property Code_Eghtesadi As V_Object
    Public Property Logo_Shobe As V_Object


    Public Property ADD_Shobe As V_Object
    Public Property ADD_Dtl_Shobe As V_Object
    Public Property ADD_Pelak_Shobe As V_Object
    Public Property ADD_Vahed_Shobe As V_Object

    Public Property Location_Shobe As V_Object

    Public Property ADD_Text As V_Object 'فقط براي نمايش

    Public Property Level_U As V_Object
    Public Property Status As V_Object

    Public Property Code_User As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object

    ''' <summary>
    ''' Apart from two overloads noted below, every column is built with the same argument order: MN
    ''' name, Title caption, data type, size, a Boolean setting, list view type.
    ''' </summary>
    Public Sub New()
        Code_Shobe = New V_Object(MN.Code_Shobe, Title.Code_Shobe, V_Object.DataType.INT, 0, True, V_Object.List_View_Type.Edit)
        Name_Shobe = New V_Object(MN.Name_Shobe, Title.Name_Shobe, V_Object.DataType.NVARCHAR, 50, True, V_Object.List_View_Type.Edit)
        Noe_Shobe = New V_Object(MN.Noe_Shobe, Title.Noe_Shobe, V_Object.DataType.NVARCHAR, 50, True, V_Object.List_View_Type.Edit)
        Name_Rais = New V_Object(MN.Name_Rais, Title.Name_Rais, V_Object.DataType.NVARCHAR, 50, True, V_Object.List_View_Type.Edit)       'نام مدیر

        Mobile_Shobe = New V_Object(MN.Mobile_Shobe, Title.Mobile_Shobe, V_Object.DataType.Tell, 11, True, V_Object.List_View_Type.Show)      'شماره تماس مدیر
        Tel1_Shobe = New V_Object(MN.Tel1_Shobe, Title.Tel1_Shobe, V_Object.DataType.TEXT, 11, True, V_Object.List_View_Type.Edit)      'تلفن شرکت
        Tel2_Shobe = New V_Object(MN.Tel2_Shobe, Title.Tel2_Shobe, V_Object.DataType.TEXT, 11, True, V_Object.List_View_Type.Show)      'تلفن شرکت
        Fax_Shobe = New V_Object(MN.Fax_Shobe, Title.Fax_Shobe, V_Object.DataType.TEXT, 11, True, V_Object.List_View_Type.Show)      'شماره فکس شرکت

        ' Uses a different V_Object overload that takes Noe_Child.CityCode in place of a data type
        ' and size.
        Code_SL_City = New V_Object(MN.Code_SL_City, Title.Code_SL_City, True, Noe_Child.CityCode, V_Object.List_View_Type.Show)

        Matn_Shobe = New V_Object(MN.Matn_Shobe, Title.Matn_Shobe, V_Object.DataType.NVARCHAR, 200, True, V_Object.List_View_Type.Show)

        Code_Posti = New V_Object(MN.Code_Posti, Title.Code_Posti, V_Object.DataType.CodePosty, 10, True, V_Object.List_View_Type.Show)
        ' Code_Meli and Code_Eghtesadi reuse the CodePosty data type and length 10 that Code_Posti
        ' has.
        Code_Meli = New V_Object(MN.Code_Meli, Title.Code_Meli, V_Object.DataType.CodePosty, 10, True, V_Object.List_View_Type.Show)
        Code_Eghtesadi = New V_Object(MN.Code_Eghtesadi, Title.Code_Eghtesadi, V_Object.DataType.CodePosty, 10, True, V_Object.List_View_Type.Show)
        Logo_Shobe = New V_Object(MN.Logo_Shobe, Title.Logo_Shobe, V_Object.DataType.Image, 0, False, V_Object.List_View_Type.Show)


        ADD_Shobe = New V_Object(MN.ADD_Shobe, Title.ADD_Shobe, V_Object.DataType.BOOL, 0, True, V_Object.List_View_Type.Show)     'اصلی - دوم
        ADD_Dtl_Shobe = New V_Object(MN.ADD_Dtl_Shobe, Title.ADD_Dtl_Shobe, V_Object.DataType.NVARCHAR, 150, True, V_Object.List_View_Type.Show) 'جزئیات آدرس
        ADD_Pelak_Shobe = New V_Object(MN.ADD_Pelak_Shobe, Title.ADD_Pelak_Shobe, V_Object.DataType.Number, 7, False, V_Object.List_View_Type.Show)
        ADD_Vahed_Shobe = New V_Object(MN.ADD_Vahed_Shobe, Title.ADD_Vahed_Shobe, V_Object.DataType.INT, 0, False, V_Object.List_View_Type.Show)

        ' Hide keeps the geography column out of list display.
        Location_Shobe = New V_Object(MN.Location_Shobe, Title.Location_Shobe, V_Object.DataType.GEOGRAPHY, 0, False, V_Object.List_View_Type.Hide)

        ' The DB name is the DB_Name values of the four ADD_ columns joined in their order, so
        ' those four must be constructed before this line, or it fails with a null reference.
        ADD_Text = New V_Object("" & ADD_Shobe.DB_Name & "" & ADD_Dtl_Shobe.DB_Name & "" & ADD_Pelak_Shobe.DB_Name & "" & ADD_Vahed_Shobe.DB_Name & "", Title.ADD_Text, V_Object.DataType.NVARCHAR, 0, False, V_Object.List_View_Type.None) 'فقط براي نمايش

        ' The title argument reuses the MN name here and for Save_Setting.
        Level_U = New V_Object(MN.Level_U, MN.Level_U, V_Object.DataType.TINY, 0, True, V_Object.List_View_Type.Hide)
        Status = New V_Object(MN.Status, Title.Status, V_Object.DataType.TINY, 0, True, V_Object.List_View_Type.Show)
        ' Another overload: after the Boolean come 200, the view type and a final False, with no
        ' data type argument.
        Code_User = New V_Object(MN.Code_User, Title.Code_User, True, 200, V_Object.List_View_Type.Show, False)
        Date_Update = New V_Object(MN.Date_Update, Title.Date_Update, V_Object.DataType.DATETIME, 0, True, V_Object.List_View_Type.Show)
        Save_Setting = New V_Object(MN.Save_Setting, MN.Save_Setting, V_Object.DataType.NVARCHAR, 50, True, V_Object.List_View_Type.Show)

        ' Table-level settings go on the inherited fields only after all columns exist.
        Z_Type = Table_Type.Shobe_Bank
        Z_Caption = Title.Z_Caption
        Z_Name_Table = MN.Name_Table

        ' The key and caption column names use the same MN constants as Code_Shobe and Name_Shobe,
        ' so those columns and these settings stay matched.
        Z_Name_PK = MN.Code_Shobe
        Z_Name_Caption = MN.Name_Shobe
        Z_Name_Form = MN.Name_Form

        ' IS_Identity is False while IS_VOIP and IS_SMS are True for this table.
        IS_Identity = False
        IS_VOIP = True
        IS_SMS = True
    End Sub

End Class
