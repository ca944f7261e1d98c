' Describes one table for the MVC framework by declaring each column as a V_Object property and,
' in the constructor, filling in the MVC_Classes base with the table's type, caption, database
' table name, key column, caption column and form name. The column objects are built by property
' initializers. In VB these run right after MyBase.New and before the rest of the constructor
' body, so the constructor can already read their Name and Caption. A few flags are then switched
' off, and the price column is listed in Z_Bes_Price.
Imports RALVELIN.EMVC.EMVC

Public Class Cls_F_Hazine
    Inherits MVC_Classes

    ''' <summary>
    ''' Built with the overload that takes a data type, an optional length (left blank here), a
    ''' Boolean and a view type; Code_F_Dore and the others like it use a second overload with a
    ''' Boolean and a number in place of the data type.
    ''' </summary>
    Public Property Code_F_Hazine As New V_Object("Code_F_Hazine", "شماره هزینه", V_Object.DataType.Number_Int, , True, V_Object.List_View_Type.Is_Details)
    Public Property Date_F_Hazine As New V_Object("Date_F_Hazine", "تاریخ", V_Object.DataType.Date_Day, 10, True, V_Object.List_View_Type.Is_Details)
    Public Property SN_F_Hazine As New V_Object("SN_F_Hazine", "شماره فاکتور", V_Object.DataType.String, 12, True, V_Object.List_View_Type.Is_Details)
    Public Property Tavasot As New V_Object("Tavasot", "توسط", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Is_List)
    Public Property BGM As New V_Object("BGM", "BGM", V_Object.DataType.BGM, , True, V_Object.List_View_Type.Is_Button)
    Public Property Noe_F_Hazine As New V_Object("Noe_F_Hazine", "نوع هزینه", V_Object.DataType.BGM, , True, V_Object.List_View_Type.Is_Button)
    Public Property Price_F_Hazine As New V_Object("Price_F_Hazine", "مبلغ هزینه", V_Object.DataType.Currency, , True, V_Object.List_View_Type.Is_Details)
    Public Property Matn_F_Hazine As New V_Object("Matn_F_Hazine", "شرح هزینه", V_Object.DataType.String, 200, True, V_Object.List_View_Type.Is_Details)

    Public Property Code_F_Dore As New V_Object("Code_F_Dore", "دوره مالی", True, 145, V_Object.List_View_Type.Is_List, False)
    Public Property Code_F_Sandogh As New V_Object("Code_F_Sandogh", "صندوق", True, 148, V_Object.List_View_Type.Is_List, True)
    ''' <summary>
    ''' Unlike the two lines above, passes a Noe_Child value instead of a number as the fourth
    ''' argument and leaves out the final Boolean.
    ''' </summary>
    Public Property Code_SL_Sarfasl As New V_Object("Code_SL_Sarfasl", "حساب معین سرفصل", True, Noe_Child.Is_Fildsarfasl, V_Object.List_View_Type.Is_List)

    ''' <summary>
    ''' Of the CH_ columns, only CH_IS passes True in the Boolean slot; the rest pass False there,
    ''' where most other columns pass True.
    ''' </summary>
    Public Property CH_IS As New V_Object("CH_IS", "I-S", V_Object.DataType.Mony, , True, V_Object.List_View_Type.Is_List)
    Public Property CH_Hesab As New V_Object("CH_Hesab", "کد حساب", V_Object.DataType.Number_String, 15, False, V_Object.List_View_Type.Is_List)
    Public Property CH_Code As New V_Object("CH_Code", "کد شناسایی", V_Object.DataType.Number_String, 10, False, V_Object.List_View_Type.Is_List)
    Public Property CH_Code_Bank As New V_Object("CH_Code_Bank", "شماره موضوع", False, 147, V_Object.List_View_Type.Is_List, True)
    Public Property CH_Shobe As New V_Object("CH_Shobe", "شعبه", V_Object.DataType.String, 50, False, V_Object.List_View_Type.Is_List)
    Public Property CH_Sarresid As New V_Object("CH_Sarresid", "سررسید", V_Object.DataType.Date_Day, , False, V_Object.List_View_Type.Is_List)

    Public Property Level_U As New V_Object("Level_U", "Level_U", V_Object.DataType.BGM, , True, V_Object.List_View_Type.Is_Button)
    Public Property Status As New V_Object("Status", "وضعیت", V_Object.DataType.BGM, , True, V_Object.List_View_Type.Is_List)
    Public Property Code_User As New V_Object("Code_User", "کد کاربر", True, 200, V_Object.List_View_Type.Is_List, False)
    Public Property Code_Shobe As New V_Object("Code_Shobe", "کد شعبه", True, 202, V_Object.List_View_Type.Is_List, False)
    Public Property Date_Update As New V_Object("Date_Update", "آخرین ویرایش", V_Object.DataType.Date_Time, , True, V_Object.List_View_Type.Is_List)
    Public Property Save_Setting As New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Is_List)

    Public Sub New()
        MyBase.New()
        Z_Type = Table_Type.Z_F_Hazine
        Z_Caption = "ج - هزینه های شرکت"
        Z_Name_Table = "Tbl_F_Hazine"
        ' Key and caption column names are read from the column objects instead of written as
        ' literals, so they stay tied to those declarations.
        Z_Name_PK = Code_F_Hazine.Name
        Z_Name_Caption = Date_F_Hazine.Name
        Z_Name_Form = "Page_Hazine"

        ' Assigned after MyBase.New has finished, so these values replace whatever the base
        ' constructor set.
        IS_Identity = False
        IS_SMS = False
        IS_EMail = False
        IS_Print = False
        ' A one-element array holding the Caption, not the Name, of Price_F_Hazine, so changing
        ' that column's caption text also changes this entry.
        Z_Bes_Price = {Price_F_Hazine.Caption}
    End Sub

End Class
