' Describes one table to the inherited MVC_Classes logic: the constructor builds a V_Object
' descriptor for each of four columns, then sets the inherited table type, caption, table, key,
' caption-column and form names.
Imports RALVELIN.EMVC

Public Class Cls_F_Anbar
    Inherits MVC_Classes
    Sub New()
        MyBase.New()
        Me.Code_F_Anbar = New EMVC.V_Object(Q(10230), Q(10258), EMVC.V_Object.DataType.Guid_Action, 0, True, EMVC.V_Object.List_View_Type.TextBox)
        Me.Name_F_Anbar = New EMVC.V_Object(Q(10278), Q(10306), EMVC.V_Object.DataType.String, 50, True, EMVC.V_Object.List_View_Type.TextBox)
        ' Only this column names a lookup table, Tbl_F_Dore, and it leaves the data type and size
        ' to the constructor's defaults.
        Me.Code_F_Dore = New EMVC.V_Object(Q(2402), Q(2428), is_identity:=True, list_type:=EMVC.V_Object.List_View_Type.TextBox_Lookup, TableType:=EMVC.Table_Type.Tbl_F_Dore)
        Me.Status = New EMVC.V_Object(Q(456), Q(466), EMVC.V_Object.DataType.Number_Separator, 0, True, EMVC.V_Object.List_View_Type.TextBox_Lookup)
        Z_Type = EMVC.Table_Type.Tbl_F_Anbar
        Z_Caption = Q(10328)
        Z_Name_Table = Q(10352)
        ' The key and caption-column names reuse the first Q arguments of Code_F_Anbar and
        ' Name_F_Anbar, so change them together.
        Z_Name_PK = Q(10230)
        Z_Name_Caption = Q(10278)
        Z_Name_Form = Q(10376)

        IS_Identity = False
        IS_Editable = False
    End Sub

    Public Property Code_F_Anbar As EMVC.V_Object
    Public Property Name_F_Anbar As EMVC.V_Object
    Public Property Code_F_Dore As EMVC.V_Object
    Public Property Status As EMVC.V_Object
End Class
