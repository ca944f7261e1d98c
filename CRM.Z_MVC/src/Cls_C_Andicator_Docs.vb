' Defines the metadata for table Tbl_C_Andicator_Docs. The constructor builds one V_Object
' descriptor for each of four columns and then sets the table-level fields inherited from
' MVC_Classes.
Imports RALVELIN.EMVC.EMVC

Public Class Cls_C_Andicator_Docs
    Inherits MVC_Classes

    Public Property Code_C_Andicator_Docs As V_Object
    Public Property Code_C_Andicator_Send As V_Object
    Public Property Data_Docs As V_Object
    Public Property G_ID_Docs As V_Object


    Sub New()
        Code_C_Andicator_Docs = New V_Object("Code_C_Andicator_Docs", "کد حواله", V_Object.DataType.Integer, , True, V_Object.List_View_Type._Browse)
        ' Uses a different V_Object overload from its siblings. It passes no DataType, and the
        ' flag and List_View_Type arguments sit in other positions.
        Code_C_Andicator_Send = New V_Object("Code_C_Andicator_Send", "آيتم اندیکاتور مورد نظر", False, 120, V_Object.List_View_Type._Browse, False)
        Data_Docs = New V_Object("Data_Docs", "Data_Docs", V_Object.DataType.Data_Docs, , True, V_Object.List_View_Type._Browse_AND_List)
        G_ID_Docs = New V_Object("G_ID_Docs", "G_ID_Docs", V_Object.DataType.String, 200, True, V_Object.List_View_Type._Browse_AND_List)

        Z_Type = TABLE_TYPE.TBL_107
        Z_Caption = "لیست حواله ها بر اساس ایندیکاتور ها اضافه میکنیم که مشخص شود چه اندیکاتوری حواله صادر کرده"
        Z_Name_Table = "Tbl_C_Andicator_Docs"
        ' The integer Code_C_Andicator_Docs descriptor is the key, and IS_Identity is True for it.
        ' G_ID_Docs serves as the caption column.
        Z_Name_PK = "Code_C_Andicator_Docs"
        Z_Name_Caption = "G_ID_Docs"
        Z_Name_Form = "FID_S10"
        IS_Identity = True
    End Sub
End Class
