' Describes a tag record to the MVC_Classes base by building one V_Object descriptor per column
' and then setting the table-level metadata. Each descriptor takes names from xaQ9NAKTSC lookups,
' a data type, a size, a flag and a list-view type. Some columns use a different V_Object
' overload. The constructor's order matters: Name_Contacts reads a value from Code_Contacts, so
' Code_Contacts must be built first.
Imports RALVELIN.EMVC
Imports RALVELIN.EMVC.EMVC
Imports Kn687l8GRw8rlK5sqr.jHJOHWNHumEvhaIlK5

Public Class Cls_C_Tags
    Inherits MVC_Classes

    Sub New()
        SaL7patpbm7oLtteYG.s8VNYoSPflk4hwvvsB.rD3h7ZUzK5IVL()
        ' The first argument uses the same lookup index (42) as Z_Name_PK below, so this column
        ' and the declared primary key stay matched only while both indices agree.
        Code_C_Tags = New V_Object(xaQ9NAKTSC(42), xaQ9NAKTSC(68), V_Object.DataType.Number, 0, True, V_Object.List_View_Type.None)

        Date_C_Tags = New V_Object(xaQ9NAKTSC(104), xaQ9NAKTSC(130), V_Object.DataType.Date_Date, 10, True, V_Object.List_View_Type.None)
        Matn_C_Tags = New V_Object(xaQ9NAKTSC(172), xaQ9NAKTSC(198), V_Object.DataType.String, 200, True, V_Object.List_View_Type.None)
        ' Uses the other overload, with a Boolean, size, view type and trailing Boolean; its
        ' DB_Name is read by the next descriptor.
        Code_Contacts = New V_Object(xaQ9NAKTSC(236), xaQ9NAKTSC(266), True, 100, V_Object.List_View_Type.None, True)

        ' The first argument is concatenated around Code_Contacts.DB_Name, so reordering these
        ' constructions would read an unset property.
        Name_Contacts = New V_Object(xaQ9NAKTSC(286) & Code_Contacts.DB_Name & xaQ9NAKTSC(332), xaQ9NAKTSC(338), V_Object.DataType.String, 50, True, V_Object.List_View_Type.LookUp_ID_Where_0_1)

        Fori_C_Tags = New V_Object(xaQ9NAKTSC(360), xaQ9NAKTSC(386), V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.List_View_CheckBox)
        Security_C_Tags = New V_Object(xaQ9NAKTSC(400), xaQ9NAKTSC(434), V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.List_View_CheckBox)
        Status = New V_Object(xaQ9NAKTSC(456), xaQ9NAKTSC(466), V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.List_View_CheckBox)

        ' Code_User and Code_Shobe pass False as the trailing argument, where Code_Contacts passes
        ' True.
        Code_User = New V_Object(xaQ9NAKTSC(480), xaQ9NAKTSC(502), True, 200, V_Object.List_View_Type.List_View_CheckBox, False)
        Code_Shobe = New V_Object(xaQ9NAKTSC(522), xaQ9NAKTSC(546), True, 202, V_Object.List_View_Type.List_View_CheckBox, False)
        Date_Update = New V_Object(xaQ9NAKTSC(564), xaQ9NAKTSC(590), V_Object.DataType.Date_Time, 0, True, V_Object.List_View_Type.List_View_CheckBox)
        ' Both name arguments come from the same lookup index, 620.
        Save_Setting = New V_Object(xaQ9NAKTSC(620), xaQ9NAKTSC(620), V_Object.DataType.String, 50, True, V_Object.List_View_Type.List_View_CheckBox)

        Z_Type = Table_Type._Class
        Z_Caption = xaQ9NAKTSC(648)

        Z_Name_Table = xaQ9NAKTSC(678)
        ' Reuses index 42, tying the key name to Code_C_Tags.
        Z_Name_PK = xaQ9NAKTSC(42)
        Z_Name_Caption = xaQ9NAKTSC(694)
        Z_Name_Form = xaQ9NAKTSC(718)

        IS_Identity = True
    End Sub

    Public Property Code_C_Tags As V_Object

    Public Property Date_C_Tags As V_Object

    Public Property Matn_C_Tags As V_Object

    Public Property Code_Contacts As V_Object

    Public Property Name_Contacts As V_Object

    Public Property Fori_C_Tags As V_Object

    Public Property Security_C_Tags As V_Object

    Public Property Status As V_Object

    Public Property Code_User As V_Object

    Public Property Code_Shobe As V_Object

    Public Property Date_Update As V_Object

    Public Property Save_Setting As V_Object
End Class
