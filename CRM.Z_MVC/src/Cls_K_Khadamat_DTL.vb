Public Class Cls_K_Khadamat_DTL
    Inherits MVC_Classes
    Public Property Code_K_Khadamat_DTL As V_Object
    Public Property Code_K_Khadamat As V_Object
    Public Property Code_K_Kala As V_Object
    Public Property Name_K_Kala As V_Object
    Public Property Sharh_Kala As V_Object
    Public Property Code_SL_Foroshande As V_Object

    Public Property Price_Kala As V_Object
    Public Property Takhfif_Kala As V_Object
    Public Property Price_End As V_Object
    Public Property Num_Kala As V_Object
    Public Property Price_Kol As V_Object
    Public Property Takhfif_Kala_P As V_Object
    Public Sub New()
        Code_K_Khadamat_DTL = New V_Object("Code_K_Khadamat_DTL", "کد", V_Object.DataType.text)
        Code_K_Khadamat = New V_Object("Code_K_Khadamat", "کد خدمت", True, 170, V_Object.List_View_Type.ID)
        Code_K_Kala = New V_Object("Code_K_Kala", "کد مرجع کالا", True, 172, V_Object.List_View_Type.text)
        ' Reads the name from a source aliased E, so any query selecting this column must join
        ' that alias.
        Name_K_Kala = New V_Object("E.Name_K_Kala as Name_K_Kala", "کد مرجع کالا", V_Object.DataType.text, 50, True, V_Object.List_View_Type.Merge)
        Sharh_Kala = New V_Object("Sharh_Kala", "توضیحات کالا", V_Object.DataType.text, 50, True, V_Object.List_View_Type.Text_Area)

        Code_SL_Foroshande = New V_Object("Code_SL_Foroshande", "کد محصول فروشنده", True, 153, V_Object.List_View_Type.ID)

        Price_Kala = New V_Object("Price_Kala", "قیمت کالا", V_Object.DataType.bedehkar, 0, True, V_Object.List_View_Type.text)
        Takhfif_Kala = New V_Object("Takhfif_Kala", "تخفیف این کالا", V_Object.DataType.bedehkar, 0, True, V_Object.List_View_Type.text)
        ' Built from the DB_Name of the price and discount descriptors, so those two must be
        ' created first; for example, price 1000 and discount 100 give 900.
        Price_End = New V_Object("(" & Price_Kala.DB_Name & " - " & Takhfif_Kala.DB_Name & ")", "قیمت مشتری", V_Object.DataType.bedehkar, 0, True, V_Object.List_View_Type.Merge)

        ' Must exist before Price_Kol below; with the 900 above and a quantity of 3, Price_Kol
        ' gives 2700.
        Num_Kala = New V_Object("Num_Kala", "تعداد ", V_Object.DataType.bedehkar, 0, True, V_Object.List_View_Type.text)
        ' The line total: (price - discount) * quantity.
        Price_Kol = New V_Object("(" & Price_Kala.DB_Name & " - " & Takhfif_Kala.DB_Name & ")*" & Num_Kala.DB_Name, "قیمت کل", V_Object.DataType.bedehkar, 0, True, V_Object.List_View_Type.Merge)

        Takhfif_Kala_P = New V_Object("Takhfif_Kala_P", "درصد تخفیف ", V_Object.DataType.bedehkar, 0, True, V_Object.List_View_Type.Text_Area)
        Me.Z_Type = Table_Type.FR_K_Khadamat_DTL
        Me.Z_Caption = "جزء خدمت"
        Me.Z_Name_Table = "K_Khadamat_DTL"
        Me.Z_Name_PK = "Code_K_Khadamat_DTL"
        Me.Z_Name_Caption = "Sharh_Kala"
        Me.Z_Name_Form = "?page=FR_K_Khadamat_DTL"

        Me.IS_Identity = True
        ' Both arrays hold captions, not column names, with two entries each.
        ReDim Z_Bed_Price(1)
        Z_Bed_Price(0) = Price_Kala.Caption
        Z_Bed_Price(1) = Price_End.Caption


        ReDim Z_Bes_Price(1)
        Z_Bes_Price(0) = Takhfif_Kala.Caption
        Z_Bes_Price(1) = Price_Kol.Caption


    End Sub


    Public Function SQL_Create_TMP(ByVal Name_TMP As String) As String
        Return "SELECT * INTO " & Name_TMP & " FROM dbo." & Z_Name_Table & " WHERE " & Code_K_Khadamat.DB_Name_Param(Nothing, "@")
    End Function
    ''' <summary>
    ''' Fills Name_TMP with one line per service of the appointment @Code_K_Nobat, under
    ''' @Code_K_Khadamat, priced by the contact's price tier (Noe_Price 1 and 2 take the second and
    ''' third price, others the first), quantity 1.
    ''' </summary>
    Public Function SQL_From_Nobat(ByVal Name_TMP As String) As String
        ' Because the contact is LEFT JOINed, an appointment without a matching contact has a null
        ' Noe_Price and falls to the first price.
        Return "INSERT INTO " & Name_TMP & " (Code_K_Khadamat, Code_K_Kala, Price_Kala, Takhfif_Kala, Num_Kala, Takhfif_Kala_P)" &
               " SELECT @Code_K_Khadamat, N.Code_K_Kala, CASE C.Noe_Price WHEN 1 THEN K.Price_K_Kala_2 WHEN 2 THEN K.Price_K_Kala_3 ELSE K.Price_K_Kala_1 END, 0, 1, 0" &
               " FROM dbo.K_Nobat_DTL N INNER JOIN dbo.K_Kala K ON K.Code_K_Kala = N.Code_K_Kala INNER JOIN dbo.K_Nobat B ON B.Code_K_Nobat = N.Code_K_Nobat" &
               " LEFT JOIN dbo.C_Contacts C ON C.Code_Contacts = B.Code_Contacts WHERE N.Code_K_Nobat = @Code_K_Nobat"
    End Function
    Public Function SQL_Save_TMP(ByVal Name_TMP As String) As String
        Return "SELECT * INTO " & Name_TMP & " FROM dbo." & Z_Name_Table & " WHERE " & Code_K_Khadamat.DB_Name_Param(Nothing, "@")

    End Function
    ''' <summary>
    ''' Changes the quantity of one staged line, chosen by its detail key, in the temporary table
    ''' only.
    ''' </summary>
    Public Function SQL_Update_NUM(ByVal Name_TMP As String) As String
        Return "UPDATE " & Name_TMP & " SET  " & Num_Kala.DB_Name_Param(Nothing, "@") & " WHERE " & Code_K_Khadamat_DTL.DB_Name_Param(Nothing, "@")
    End Function
    Public Function Merg_SQL(ByVal Name_TMP As String) As String
        Dim str As String = ""
        str &= "Merge " & Z_Name_Table & " As T USING " & Name_TMP & " AS S "
        ' Rows match on the detail key and must also belong to the current service.
        str &= "ON (T." & Code_K_Khadamat_DTL.DB_Name & "=S." & Code_K_Khadamat_DTL.DB_Name & " AND T." & Code_K_Khadamat.DB_Name_Param(Nothing, "@")
        str &= ")"
        str &= " WHEN MATCHED THEN UPDATE SET "
        ' The parent key is taken from @Code_K_Khadamat rather than from the staged row.
        str &= All_Filds_Update("", "S.").Replace("S." & Code_K_Khadamat.DB_Name, "@" & Code_K_Khadamat.DB_Name)
        str &= " WHEN NOT MATCHED BY TARGET THEN INSERT "
        str &= "(" & All_Filds(Nothing) & ")"
        str &= " VALUES (" & All_Filds("S.").Replace("S." & Code_K_Khadamat.DB_Name, "@" & Code_K_Khadamat.DB_Name) & ")"
        ' Only this service's rows that are missing from the temporary table are deleted; without
        ' this condition every other service's lines would be removed too.
        str &= " WHEN NOT MATCHED BY SOURCE AND T." & Code_K_Khadamat.DB_Name_Param(Nothing, "@") & " THEN DELETE"
        str &= ";"
        Return str
    End Function

End Class
