' Describes the occasion table: each V_Object property ties a column name to a caption, data type,
' size and list display mode. The constructor builds those columns and then sets the table
' metadata on the MVC_Classes base: type, caption, table name, key column, caption column and
' form. The two functions build SQL text from the same column names. Renaming a column therefore
' changes the generated queries.
Imports RALVELIN.EMVC
Public Class CLs_S_Monasebat
    Inherits MVC_Classes

    '********************************
    ' Properties Of Classes
    '********************************
    Public Property ID_S_Monasebat As V_Object
    Public Property Noe_S_Monasebat As V_Object
    Public Property Name_Noe_S As V_Object
    Public Property Name_S_Monasebat As V_Object
    Public Property Date_S_Monasebat As V_Object
    Public Property Noe_Tatil As V_Object
    Public Property Name_Noe_Tatil As V_Object
    Public Property Matn_S_Monasebat As V_Object
    Public Property Status As V_Object
    Public Property Code_User As V_Object

    '*************************************************************
    ' Constructor Table
    '*************************************************************
    Public Sub New()
        ' The key column is an Int hidden from the list view. With IS_Identity set below, the
        ' database fills in its value.
        ID_S_Monasebat = New V_Object("ID_S_Monasebat", "Code Monasebat", V_Object.DataType.TYP_Int, , True, V_Object.List_View_Type.Dont_Show_Column)
        ' Both combo id columns, this one and Noe_Tatil, use Show_Column_Replace_Value_. Their
        ' Name_ companions use Dont_Show, so the list keeps one visible column per combo.
        Noe_S_Monasebat = New V_Object("Noe_S_Monasebat", "Noe_S_Monasebat", V_Object.DataType.TYP_ObjectIdCombo, , True, V_Object.List_View_Type.Show_Column_Replace_Value_)
        Name_Noe_S = New V_Object("Name_Noe_S", "Noe Monasebat", V_Object.DataType.TYP_String, 20, True, V_Object.List_View_Type.Dont_Show)
        Name_S_Monasebat = New V_Object("Name_S_Monasebat", "Subejct", V_Object.DataType.TYP_String, 50, True, V_Object.List_View_Type.Dont_Show_Column)
        Date_S_Monasebat = New V_Object("Date_S_Monasebat", "Date", V_Object.DataType.TYP_String, 5, True, V_Object.List_View_Type.Dont_Show_Column)
        Noe_Tatil = New V_Object("Noe_Tatil", "Noe_Tatil", V_Object.DataType.TYP_ObjectIdCombo, , True, V_Object.List_View_Type.Show_Column_Replace_Value_)
        Name_Noe_Tatil = New V_Object("Name_Noe_Tatil", "Noe Taile", V_Object.DataType.TYP_String, 50, True, V_Object.List_View_Type.Dont_Show)
        Matn_S_Monasebat = New V_Object("Matn_S_Monasebat", "Matn", V_Object.DataType.TYP_String, 50, True, V_Object.List_View_Type.Show_Column)
        Status = New V_Object("Status", "Vaziat", V_Object.DataType.TYP_ObjectIdCombo, , True, V_Object.List_View_Type.Show_Column)
        ' This column uses another constructor overload, with its data type passed last instead of
        ' third.
        Code_User = New V_Object("Code_User", "Code_User", True, 200, V_Object.List_View_Type.Show_Column, False, V_Object.DataType.TYP_UserCode)

        Z_Type = Table_Type.S_Monasebat
        Z_Caption = "Monasebat"
        Z_Name_Table = "Monasebat"

        ' Z_Name_PK is a literal that must equal the DB name given to ID_S_Monasebat above.
        ' Get_Tekrar reads that name from the property instead.
        Z_Name_PK = "ID_S_Monasebat"
        Z_Name_Caption = "Name_S_Monasebat"
        Z_Name_Form = "Show_SM"

        IS_Identity = True

    End Sub


    ''' <summary>
    ''' Rows with the supplied key are excluded, so a saved record never counts as its own
    ''' duplicate.
    ''' </summary>
    Public Function Get_Tekrar() As String
        ' The key of another occasion on the same date (the caller binds both parameters).
        Return "SELECT " & ID_S_Monasebat.DB_Name & " FROM " & Z_Name_Table & " WHERE " & Date_S_Monasebat.DB_Name_Param() & " AND " & ID_S_Monasebat.DB_Name & " <> @" & ID_S_Monasebat.DB_Name
    End Function
    ''' <summary>
    ''' This returns only a filter on date and type, with no table or select list.
    ''' </summary>
    Public Function Get_Monasebat() As String
        ' The clause opens with " AND ", so the caller's query must already hold a WHERE condition
        ' before it is appended. The caller binds the date and the type.
        Return " AND " & Date_S_Monasebat.DB_Name_Param() & " AND " & Noe_S_Monasebat.DB_Name_Param()
    End Function


End Class
