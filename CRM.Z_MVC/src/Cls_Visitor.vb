''' <summary>
''' Describes the Inf_Visitor table for the shared MVC base class. Each public property holds a
''' V_Object that pairs a column name with a caption, a data type, a size and a display mode. The
''' constructor builds every one of them and then fills the inherited Z_ and IS_ members with the
''' table-level settings. Because Z_Name_PK and Z_Name_Caption refer to columns by string, the names
''' passed to the V_Object constructors must stay in step with them.
''' </summary>
Public Class Cls_Visitor : Inherits MVC_Classes


    ''' <summary>
    ''' Each property is assigned once in the constructor, and the first argument of its V_Object
    ''' repeats the property's own name.
    ''' </summary>
    Public Property Code_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Name_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Fame_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Mobile_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Tel1_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Tel2_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Fax_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Code_SL_Noe As RALVELIN.EMVC.EMVC.V_Object
    Public Property Matn_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property ADD_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property ADD_Dtl_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property ADD_Pelak_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property ADD_Vahed_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Location_Visitor As RALVELIN.EMVC.EMVC.V_Object
    Public Property Level_U As RALVELIN.EMVC.EMVC.V_Object
    Public Property Status As RALVELIN.EMVC.EMVC.V_Object
    Public Property Code_User As RALVELIN.EMVC.EMVC.V_Object
    Public Property Code_Shobe As RALVELIN.EMVC.EMVC.V_Object
    Public Property Date_Update As RALVELIN.EMVC.EMVC.V_Object
    Public Property Save_Setting As RALVELIN.EMVC.EMVC.V_Object

    Public Sub New()
        ' The base constructor runs first, so any values it gives to the Z_ and IS_ members are
        ' replaced by the assignments at the end of this constructor.
        MyBase.New()
        ' This is the column named by Z_Name_PK below. It has the Real type and passes Nothing for
        ' the size, as the other non-text types do.
        Code_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Code_Visitor", "کد فروشگاه", RALVELIN.EMVC.EMVC.V_Object.DataType.Real, Nothing, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show)

        ' Only Code_Visitor, Name_Visitor, Fame_Visitor and Tel1_Visitor use List_View_Type.Show.
        ' Every other column uses Insert_Edit or Combo.
        Name_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Name_Visitor", "نام فروشگاه", RALVELIN.EMVC.EMVC.V_Object.DataType.Strs, 50, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show)
        Fame_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Fame_Visitor", "نام مسئول", RALVELIN.EMVC.EMVC.V_Object.DataType.Strs, 50, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show)
        Mobile_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Mobile_Visitor", "تلفن همراه", RALVELIN.EMVC.EMVC.V_Object.DataType.Mobile_Phone, 11, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        Tel1_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Tel1_Visitor", "تلفن ثابت 1", RALVELIN.EMVC.EMVC.V_Object.DataType.Tell, 11, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Show)
        Tel2_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Tel2_Visitor", "تلفن ثابت 2", RALVELIN.EMVC.EMVC.V_Object.DataType.Tell, 11, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        Fax_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Fax_Visitor", "فکس", RALVELIN.EMVC.EMVC.V_Object.DataType.Tell, 11, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        ' This call uses a different overload. It passes a Boolean and a Noe_Child value in place
        ' of a data type and a size.
        Code_SL_Noe = New RALVELIN.EMVC.EMVC.V_Object("Code_SL_Noe", "نوع فروشگاه", True, Noe_Child.SL_Noe, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)

        Matn_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Matn_Visitor", "توضیحات", RALVELIN.EMVC.EMVC.V_Object.DataType.Strs, 200, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        ADD_Visitor = New RALVELIN.EMVC.EMVC.V_Object("ADD_Visitor", "آدرس", RALVELIN.EMVC.EMVC.V_Object.DataType.Text_Area, Nothing, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        ADD_Dtl_Visitor = New RALVELIN.EMVC.EMVC.V_Object("ADD_Dtl_Visitor", "آدرس دقیق", RALVELIN.EMVC.EMVC.V_Object.DataType.Strs, 150, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        ' ADD_Pelak_Visitor, ADD_Vahed_Visitor and Location_Visitor pass False in the fifth
        ' position, where most other columns pass True.
        ADD_Pelak_Visitor = New RALVELIN.EMVC.EMVC.V_Object("ADD_Pelak_Visitor", "پلاک", RALVELIN.EMVC.EMVC.V_Object.DataType.Code, 7, False, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        ADD_Vahed_Visitor = New RALVELIN.EMVC.EMVC.V_Object("ADD_Vahed_Visitor", "واحد", RALVELIN.EMVC.EMVC.V_Object.DataType.Real, Nothing, False, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        Location_Visitor = New RALVELIN.EMVC.EMVC.V_Object("Location_Visitor", "موقعیت", RALVELIN.EMVC.EMVC.V_Object.DataType.Map, Nothing, False, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)

        ' Level_U and Status both use the FK type, but only Level_U is shown as a Combo.
        Level_U = New RALVELIN.EMVC.EMVC.V_Object("Level_U", "Level_U", RALVELIN.EMVC.EMVC.V_Object.DataType.FK, Nothing, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Combo)
        Status = New RALVELIN.EMVC.EMVC.V_Object("Status", "وضعیت", RALVELIN.EMVC.EMVC.V_Object.DataType.FK, Nothing, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        ' Code_User and Code_Shobe use a further overload that takes a number and a trailing
        ' False. The numbers are passed through unchanged.
        Code_User = New RALVELIN.EMVC.EMVC.V_Object("Code_User", "کدکاربر", True, 200, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit, False)
        Code_Shobe = New RALVELIN.EMVC.EMVC.V_Object("Code_Shobe", "کدشعبه", True, 202, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit, False)
        Date_Update = New RALVELIN.EMVC.EMVC.V_Object("Date_Update", "تاریخ به روز رسانی", RALVELIN.EMVC.EMVC.V_Object.DataType.DateTim, Nothing, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)
        Save_Setting = New RALVELIN.EMVC.EMVC.V_Object("Save_Setting", "Save_Setting", RALVELIN.EMVC.EMVC.V_Object.DataType.Strs, 50, True, RALVELIN.EMVC.EMVC.V_Object.List_View_Type.Insert_Edit)

        Z_Type = Table_Type.Visitor
        Z_Caption = "شرکت"
        ' Z_Name_PK and Z_Name_Caption must match the strings given to Code_Visitor and
        ' Name_Visitor. Renaming one side without the other leaves the setting pointing at a name
        ' no property carries.
        Z_Name_Table = "Inf_Visitor"
        Z_Name_PK = "Code_Visitor"
        Z_Name_Caption = "Name_Visitor"
        Z_Name_Form = Const_Design

        ' These flags are fixed per table. Print is the only one of the SMS, EMail, Print and VOIP
        ' options switched off here.
        IS_Identity = False
        IS_SMS = True
        IS_EMail = True
        IS_Print = False
        IS_VOIP = True
    End Sub

End Class
