''' <summary>
''' Describes one table to the MVC_Classes base: the constructor builds a V_Object for each column
''' from matching Key and Caption entries, a data type, a size, a flag and a list view type, then
''' fills the inherited Z_ metadata naming the table, its key column, its caption column and its
''' form. It also sets two inherited flags and a one-entry Z_Bed_Price array. The column properties
''' are auto-properties filled only here, so an instance is ready straight after New. The nested
''' zn_Vahed structure groups per-unit values and has its own reset.
''' </summary>
Public Class Cls_F_Kala
    Inherits MVC_Classes

    Public Sub New()


        ' The fourth argument is 0 for BigInt, Number and Enum_ columns and a positive size for
        ' String columns (70 for the name, 20 or 50 for the others).
        Code_F_Kala = New V_Object(Key.Code_F_Kala, Caption.Code_F_Kala, V_Object.DataType.BigInt, 0, True, V_Object.List_View_Type.Grid)
        Name_F_Kala = New V_Object(Key.Name_F_Kala, Caption.Name_F_Kala, V_Object.DataType.String, 70, True, V_Object.List_View_Type.Grid)

        SN_F_Kala = New V_Object(Key.SN_F_Kala, Caption.SN_F_Kala, V_Object.DataType.String, 20, True, V_Object.List_View_Type.Grid)
        Matn_F_Kala = New V_Object(Key.Matn_F_Kala, Caption.Matn_F_Kala, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Grid)

        Min_F_Kala = New V_Object(Key.Min_F_Kala, Caption.Min_F_Kala, V_Object.DataType.Number, 0, True, V_Object.List_View_Type.Right)
        Max_F_Kala = New V_Object(Key.Max_F_Kala, Caption.Max_F_Kala, V_Object.DataType.Number, 0, True, V_Object.List_View_Type.Right)

        Code_F_Vahed = New V_Object(Key.Code_F_Vahed, Caption.Code_F_Vahed, V_Object.DataType.BigInt, 0, True, V_Object.List_View_Type.Right)
        Vahed_F_Kala = New V_Object(Key.Vahed_F_Kala, Caption.Vahed_F_Kala, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Grid)

        Groh_F_Kala = New V_Object(Key.Groh_F_Kala, Caption.Gorooh_F_Kala, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Grid)

        Noe_F_Kala = New V_Object(Key.Noe_F_Kala, Caption.Noe_F_Kala, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Right)

        Price_F_Kala_1 = New V_Object(Key.Price_F_Kala_1, Caption.Price_F_Kala_1, V_Object.DataType.Number, 0, True, V_Object.List_View_Type.Grid)
        Price_F_Kala_2 = New V_Object(Key.Price_F_Kala_2, Caption.Price_F_Kala_2, V_Object.DataType.Number, 0, True, V_Object.List_View_Type.Right)
        Price_F_Kala_3 = New V_Object(Key.Price_F_Kala_3, Caption.Price_F_Kala_3, V_Object.DataType.Number, 0, True, V_Object.List_View_Type.Right)

        ' Code_F_Dore uses a different V_Object overload that takes no DataType.
        Code_F_Dore = New V_Object(Key.Code_F_Dore, Caption.Code_F_Dore, True, 145, V_Object.List_View_Type.Right, False)

        Status = New V_Object(Key.Status, Caption.Status, V_Object.DataType.Enum_, 0, True, V_Object.List_View_Type.Right)

        Z_Type = Table_Type.F_Kala
        Z_Caption = Caption.F_Kala
        Z_Name_Table = Key.F_Kala
        ' Z_Name_PK and Z_Name_Caption reuse the Key entries of the code and name columns built
        ' above, so changing either key moves both the column and this link.
        Z_Name_PK = Key.Code_F_Kala
        Z_Name_Caption = Key.Name_F_Kala
        Z_Name_Form = Key.F_Kala

        IS_Identity = False
        IS_Editable = False

        ' ReDim without Preserve leaves exactly one empty slot, index 0, which takes the first
        ' price column's caption; the second and third price columns are not listed.
        ReDim Z_Bed_Price(0)
        Z_Bed_Price(0) = Price_F_Kala_1.Caption


    End Sub

    Public Property Code_F_Kala As V_Object
    Public Property Name_F_Kala As V_Object

    Public Property SN_F_Kala As V_Object
    Public Property Matn_F_Kala As V_Object


    Public Property Min_F_Kala As V_Object
    Public Property Max_F_Kala As V_Object


    Public Property Code_F_Vahed As V_Object
    Public Property Vahed_F_Kala As V_Object

    Public Property Groh_F_Kala As V_Object

    Public Property Noe_F_Kala As V_Object

    Public Property Price_F_Kala_1 As V_Object
    Public Property Price_F_Kala_2 As V_Object
    Public Property Price_F_Kala_3 As V_Object

    Public Property Code_F_Dore As V_Object

    Public Property Status As V_Object

    Structure zn_Vahed

        Public Index As Int32
        Public Code_VH As Int64
        Public Name_Vh As String

        Public is_Zarib As Boolean
        Public Tolerans As Int32

        Public Num_Vahed As Double

        ''' <summary>
        ''' Resets every field to its type's default so one variable can be reused; assigning
        ''' Nothing gives False for is_Zarib and a null string for Name_Vh.
        ''' </summary>
        Public Sub Clear()


            Index = 0
            Code_VH = 0
            Name_Vh = Nothing
            is_Zarib = Nothing
            Tolerans = 0

            Num_Vahed = 0

        End Sub

    End Structure

End Class
