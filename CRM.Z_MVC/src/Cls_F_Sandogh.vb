''' <summary>
''' Describes a four-column table to the MVC_Classes base in the same way as Cls_F_Kala: the
''' constructor builds each column's V_Object, then sets the inherited table, key, caption and form
''' names and two flags. It sets no Z_Bed_Price entries.
''' </summary>
Public Class Cls_F_Sandogh
    Inherits MVC_Classes

    Public Sub New()


        Code_F_Sandogh = New V_Object(Key.Code_F_Sandogh, Caption.Code_F_Sandogh, V_Object.DataType.BigInt, 0, True, V_Object.List_View_Type.Grid)
        Name_F_Sandogh = New V_Object(Key.Name_F_Sandogh, Caption.Name_F_Sandogh, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Grid)

        ' Built with the same overload and arguments as Code_F_Dore in Cls_F_Kala.
        Code_F_Dore = New V_Object(Key.Code_F_Dore, Caption.Code_F_Dore, True, 145, V_Object.List_View_Type.Right, False)

        Status = New V_Object(Key.Status, Caption.Status, V_Object.DataType.Enum_, 0, True, V_Object.List_View_Type.Right)

        Z_Type = Table_Type.F_Sandogh
        Z_Caption = Caption.F_Sandogh
        Z_Name_Table = Key.F_Sandogh
        Z_Name_PK = Key.Code_F_Sandogh
        Z_Name_Caption = Key.Name_F_Sandogh
        Z_Name_Form = Key.F_Sandogh

        IS_Identity = False
        IS_Editable = False

    End Sub

    Public Property Code_F_Sandogh As V_Object
    Public Property Name_F_Sandogh As V_Object

    Public Property Code_F_Dore As V_Object

    Public Property Status As V_Object

End Class
