' Defines the fields and table settings for F_Faktor_DTL rows, and builds SQL text that works on
' those rows, keyed by a Code_F_Faktor parameter. SQL_Create_TMP copies one Code_F_Faktor's rows
' into a named work table, and SQL_Update_NUM edits a quantity there. Merg_SQL writes that table
' back and then refreshes Prcie_Mosavab on F_Faktor. Every builder reads DB_Name values and
' Z_Name_Table that the constructor sets, so the builders need a constructed instance.
Imports RALVELIN.EMVC.EMVC
Public Class Cls_F_Faktor_DTL
    Inherits MVC_Classes

    Public Property Code_F_Faktor_DTL As V_Object
    Public Property Code_F_Faktor As V_Object
    Public Property Code_F_Anbar As V_Object
    Public Property Code_F_Kala As V_Object
    Public Property Name_F_Kala As V_Object
    Public Property Code_F_Vahed As V_Object
    Public Property Sharh_Kala As V_Object
    Public Property Code_SL_Foroshande As V_Object
    Public Property Price_Kala As V_Object
    Public Property Takhfif_Kala As V_Object
    Public Property Price_End As V_Object
    Public Property Num_Kala As V_Object
    Public Property Zarib_Kala As V_Object
    Public Property Vahed_Kala As V_Object
    Public Property Num_Joz As V_Object
    Public Property Price_Kol As V_Object
    Public Property Takhfif_Kala_P As V_Object
    Public Property Noe_F_Faktor_DTL As V_Object
    Public Property Prcie_Mosavab As V_Object
    Public Sub New()
        MyBase.New()
        Code_F_Faktor_DTL = New V_Object("Code_F_Faktor_DTL", Get_Lang("Code_Id"), V_Object.DataType.Int, , True, V_Object.List_View_Type.Frist_Cel)
        Code_F_Faktor = New V_Object("Code_F_Faktor", Get_Lang("Code_F_Faktor"), True, 140, V_Object.List_View_Type.Main, False)
        Code_F_Anbar = New V_Object("Code_F_Anbar", Get_Lang("Code_F_Anbar"), True, Noe_Child.Anbar, V_Object.List_View_Type.Frist_Cel, True)
        Code_F_Kala = New V_Object("Code_F_Kala", Get_Lang("Code_F_Kala"), True, Noe_Child.Kala, V_Object.List_View_Type.Frist_Cel, True)
        Name_F_Kala = New V_Object("Name_F_Kala", Get_Lang("Name_F_Kala"), V_Object.DataType.Text, 50, True, V_Object.List_View_Type.Last_Cel)
        Code_F_Vahed = New V_Object("Code_F_Vahed", Get_Lang("Code_F_Vahed"), V_Object.DataType.Int, , True, V_Object.List_View_Type.Main)
        Sharh_Kala = New V_Object("Sharh_Kala", Get_Lang("Sharh_Kala"), V_Object.DataType.Text, 50, True, V_Object.List_View_Type.Main)
        Code_SL_Foroshande = New V_Object("Code_SL_Foroshande", Get_Lang("Code_SL_Foroshande"), True, Noe_Child.SL_Foroshande, V_Object.List_View_Type.Main)
        Price_Kala = New V_Object("Price_Kala", Get_Lang("Price_Kala"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Frist_Cel)
        Takhfif_Kala = New V_Object("Takhfif_Kala", Get_Lang("Takhfif_Kala"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Frist_Cel)
        ' The name is a SQL expression rather than a column, so Price_Kala and Takhfif_Kala must
        ' already be built; with 100 and 10 it yields 90.
        Price_End = New V_Object("(" & Price_Kala.DB_Name & " - " & Takhfif_Kala.DB_Name & ")", Get_Lang("Price_End"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Last_Cel)
        Num_Kala = New V_Object("Num_Kala", Get_Lang("Num_Kala"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Frist_Cel)
        Zarib_Kala = New V_Object("Zarib_Kala", Get_Lang("Zarib_Kala"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Main)
        Vahed_Kala = New V_Object("Vahed_Kala", Get_Lang("Vahed_Kala"), V_Object.DataType.Text, 50, True, V_Object.List_View_Type.Last_Cel)
        ' This is also an expression; with Zarib_Kala 12 and Num_Kala 3 it yields 36.
        Num_Joz = New V_Object("(" & Zarib_Kala.DB_Name & " * " & Num_Kala.DB_Name & ")", Get_Lang("Num_Joz"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Last_Cel)
        ' This combines the two expressions above; with the same numbers it is (100 - 10) * 12 * 3
        ' = 3240.
        Price_Kol = New V_Object("((" & Price_Kala.DB_Name & " - " & Takhfif_Kala.DB_Name & ") * " & Zarib_Kala.DB_Name & " * " & Num_Kala.DB_Name & ")", Get_Lang("Price_Kol"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Last_Cel)
        Takhfif_Kala_P = New V_Object("Takhfif_Kala_P", Get_Lang("Takhfif_Kala_P"), V_Object.DataType.Decimal, , True, V_Object.List_View_Type.Main)
        Noe_F_Faktor_DTL = New V_Object("Noe_F_Faktor_DTL", Get_Lang("Noe_F_Faktor_DTL"), V_Object.DataType.Number, , True, V_Object.List_View_Type.Hide)
        ' This wraps the Price_Kol expression in SUM, so it only fits queries that aggregate rows;
        ' two rows of 3240 give 6480.
        Prcie_Mosavab = New V_Object("SUM(" & Price_Kol.DB_Name & ")", Get_Lang("Prcie_Mosavab"), V_Object.DataType.Decimal, , False, V_Object.List_View_Type.Last_Cel)

        ''''''''''Set Table Options''''''''''
        Me.Z_Type = Table_Type.F_Faktor_DTL
        Me.Z_Caption = Get_Lang("F_Faktor_DTL")
        Me.Z_Name_Table = Get_Lang("F_Faktor_DTL")
        Me.Z_Name_PK = Get_Lang("Code_F_Faktor_DTL")
        Me.Z_Name_Caption = Get_Lang("Name_F_Kala")
        Me.Z_Name_Form = "F_Faktor_DTL_View_Kala"
        Me.IS_Identity = True
        Me.Z_Type_SUB = Table_Type.F_Faktor_PeyGiri
        ' ReDim with bound 1 gives two slots, indices 0 and 1, and each slot holds a field's
        ' Caption rather than its DB_Name.
        ReDim Me.Z_Bed_Price(1)
        Me.Z_Bed_Price(0) = Price_Kala.Caption
        Me.Z_Bed_Price(1) = Price_End.Caption
        ReDim Me.Z_Bes_Price(1)
        Me.Z_Bes_Price(0) = Takhfif_Kala.Caption
        Me.Z_Bes_Price(1) = Price_Kol.Caption
    End Sub
    ''' <summary>
    ''' SELECT INTO creates the table named by Name_TMP, so that table must not exist yet; it
    ''' receives every column of the rows that match the Code_F_Faktor parameter.
    ''' </summary>
    Function SQL_Create_TMP(Name_TMP As String) As String
        Return "Select 
        *  
        into " & Name_TMP & " from " & Z_Name_Table & "
        Where " & Code_F_Faktor.DB_Name_Param(,)
    End Function
    ''' <summary>
    ''' The returned text is identical to the text from SQL_Create_TMP.
    ''' </summary>
    Function SQL_Save_TMP(Name_TMP As String) As String
        Return "Select 
        *  
        into " & Name_TMP & " from " & Z_Name_Table & "
        Where " & Code_F_Faktor.DB_Name_Param(,)
    End Function
    ''' <summary>
    ''' This changes Num_Kala in one row of the work table, chosen by Code_F_Faktor_DTL; both values
    ''' arrive as parameters.
    ''' </summary>
    Function SQL_Update_NUM(Name_TMP As String) As String
        Return "UPDATE " & Name_TMP & " SET " & Num_Kala.DB_Name_Param(, ) & " Where " & Code_F_Faktor_DTL.DB_Name_Param(,)
    End Function
    ''' <summary>
    ''' This searches the whole table by Code_F_Kala, without limiting it to one Code_F_Faktor, and
    ''' returns each match's detail code and Num_Kala.
    ''' </summary>
    Function SQL_IS_Kala() As String
        Return "select " & Code_F_Faktor_DTL.DB_Name & "," & Num_Kala.DB_Name & " from " & Z_Name_Table & "
        Where " & Code_F_Kala.DB_Name_Param(,)
    End Function
    ''' <summary>
    ''' The MERGE uses the work table as its source, so Name_TMP should hold rows copied by
    ''' SQL_Create_TMP and possibly edited by SQL_Update_NUM.
    ''' </summary>
    Function Merg_SQL(Name_TMP As String) As String
        Dim Sql As String = ""
        Sql += "
 Merge " & Z_Name_Table & " as T
using " & Name_TMP & " as s
"
        ' A target row matches only when its detail code equals the source row's and it also
        ' belongs to the Code_F_Faktor in the parameter.
        Sql += "on (T." & Code_F_Faktor_DTL.DB_Name & " = s." & Code_F_Faktor_DTL.DB_Name & "
 and T." & Code_F_Faktor.DB_Name_Param(, )
        Sql += ")
 "
        Sql += "WHEN MATCHED then
     UPDATE SET "
        ' The Replace swaps the source's Code_F_Faktor column for the parameter, so updated rows
        ' take the requested Code_F_Faktor value.
        Sql += All_Filds_Update("", "S.").Replace("S." & Code_F_Faktor.DB_Name, "@" & Code_F_Faktor.DB_Name)
        Sql += "
     WHEN  NOT MATCHED then"
        Sql += "
           INSERT  (" & All_Filds(Nothing) & ") "
        ' The insert makes the same swap, so new rows are tied to the parameter's Code_F_Faktor.
        Sql += "
           VALUES (" & All_Filds("S.").Replace("S." & Code_F_Faktor.DB_Name, "@" & Code_F_Faktor.DB_Name) & ") "
        ' The source holds a single Code_F_Faktor, so limiting the delete to that value keeps rows
        ' of other Code_F_Faktor values from being removed.
        Sql += "
     WHEN NOT MATCHED BY SOURCE AND T." & Code_F_Faktor.DB_Name_Param(, ) & " then DELETE"
        ' After the semicolon a second statement in the same batch recalculates Prcie_Mosavab on
        ' F_Faktor through dbo.CalePriceEndF, once the merge has changed the detail rows.
        Sql += ";
        update F_Faktor 
        set "
        Sql += "Prcie_Mosavab =
        dbo.CalePriceEndF(Code_F_Faktor) where " & Code_F_Faktor.DB_Name_Param(,)
        Return Sql
    End Function

    ''' <summary>
    ''' Values start at 1, so Pish is 2 and Bargasht is 3, and zero is not a member.
    ''' </summary>
    Public Enum Enum_Faktor
        Forosh = 1
        Pish
        Bargasht
    End Enum
End Class
