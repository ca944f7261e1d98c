' Describes one table to the EMVC framework through the MVC_Classes base class. The constructor
' fills the base class's table settings and feature flags. Each V_Object property below describes
' one column with its type or size and the control used for it in list views. The constructor
' reads one of these properties, and one property reads another, so declaration order matters.
Imports RALVELIN.EMVC

Public Class Cls_C_Emtiaz
    Inherits MVC_Classes

    Public Sub New()

        MyBase.New()
        Z_Type = EMVC.Table_Type.Tbl_C_Emtiaz
        Z_Caption = "5974"
        Z_Name_Table = "6000"
        Z_Name_PK = "5596"
        Z_Name_Caption = "6020"
        Z_Name_Form = "6100"
        IS_Identity = True
        IS_SMS = True
        IS_EMail = True
        IS_Print = True
        ' VB runs property initializers right after MyBase.New(), so Price_C_Emtiaz already exists
        ' here. The array holds only its Caption.
        Z_Bes_Price = {Price_C_Emtiaz.Caption}
    End Sub


    Public Property Code_C_Emtiaz As New EMVC.V_Object("5596", "5626", EMVC.V_Object.DataType.Int, 0, True, EMVC.V_Object.List_View_Type.Text_Box)
    ''' <summary>
    ''' Code_Contacts, Code_F_Faktor, Code_Campaign, Code_User and Code_Shobe use the V_Object
    ''' overload without a DataType: a Boolean, a number, the view type, then a Boolean.
    ''' </summary>
    Public Property Code_Contacts As New EMVC.V_Object("236", "266", True, 100, EMVC.V_Object.List_View_Type.Text_Box, True)
    ''' <summary>
    ''' The first argument is built from Code_Contacts.DB_Name. Initializers run in textual order,
    ''' so Code_Contacts must stay declared above this one; declared later, it would still be
    ''' Nothing and throw NullReferenceException.
    ''' </summary>
    Public Property Name_Contacts As New EMVC.V_Object("286" & Code_Contacts.DB_Name & "332", "338", EMVC.V_Object.DataType.String, 50, True, EMVC.V_Object.List_View_Type.Label)

    Public Property Date_C_Emtiaz As New EMVC.V_Object("5648", "5678", EMVC.V_Object.DataType.Date, 10, True, EMVC.V_Object.List_View_Type.Text_Box)
    Public Property SN_C_Emtiaz As New EMVC.V_Object("5706", "5732", EMVC.V_Object.DataType.String, 12, True, EMVC.V_Object.List_View_Type.Text_Box)
    Public Property Matn_C_Emtiaz As New EMVC.V_Object("5760", "5790", EMVC.V_Object.DataType.String, 200, True, EMVC.V_Object.List_View_Type.Combo_Box)
    Public Property Code_F_Faktor As New EMVC.V_Object("1912", "3470", False, 140, EMVC.V_Object.List_View_Type.Combo_Box, False)
    Public Property Noe_C_Emtiaz As New EMVC.V_Object("5822", "5850", EMVC.V_Object.DataType.Byte, 0, True, EMVC.V_Object.List_View_Type.Drop_Down)
    Public Property Price_C_Emtiaz As New EMVC.V_Object("5874", "5906", EMVC.V_Object.DataType.Double, 0, True, EMVC.V_Object.List_View_Type.Text_Box)
    Public Property Code_Campaign As New EMVC.V_Object("1126", "1156", False, 101, EMVC.V_Object.List_View_Type.Combo_Box, False)
    ''' <summary>
    ''' Passes an EMVC.Noe_Child value in the numeric position and omits the trailing Boolean.
    ''' </summary>
    Public Property Code_SL_Bon As New EMVC.V_Object("5932", "5958", True, EMVC.Noe_Child.SL_Bon, EMVC.V_Object.List_View_Type.Combo_Box)

    Public Property BGM As New EMVC.V_Object("1308", "1308", EMVC.V_Object.DataType.Byte, 0, True, EMVC.V_Object.List_View_Type.Drop_Down)
    Public Property Level_U As New EMVC.V_Object("1342", "1342", EMVC.V_Object.DataType.Byte, 0, True, EMVC.V_Object.List_View_Type.Drop_Down)
    Public Property Status As New EMVC.V_Object("456", "466", EMVC.V_Object.DataType.Byte, 0, True, EMVC.V_Object.List_View_Type.Combo_Box)
    Public Property Code_User As New EMVC.V_Object("480", "502", True, 200, EMVC.V_Object.List_View_Type.Combo_Box, False)
    Public Property Code_Shobe As New EMVC.V_Object("522", "546", True, 202, EMVC.V_Object.List_View_Type.Combo_Box, False)
    Public Property Date_Update As New EMVC.V_Object("564", "590", EMVC.V_Object.DataType.DateTime, 0, True, EMVC.V_Object.List_View_Type.Combo_Box)
    Public Property Save_Setting As New EMVC.V_Object("620", "620", EMVC.V_Object.DataType.String, 50, True, EMVC.V_Object.List_View_Type.Combo_Box)

End Class
