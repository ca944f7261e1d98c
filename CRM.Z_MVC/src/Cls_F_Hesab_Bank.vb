' Maps one table for the MVC base class: the constructor fills the base's table metadata, and each
' property holds a column descriptor giving its label, data type, length and list display mode.
Imports RALVELIN.EMVC
Public Class Cls_F_Hesab_Bank
    Inherits MVC_Classes
    Sub New()
        MyBase.new()
        Z_Type = Table_Type.F_Hesab_Bank
        Z_Caption = ""
        Z_Name_Table = "TM_F_Hesab"
        ' These key and caption column names match the Code_F_Hesab and SN_F_Hesab properties
        ' below.
        Z_Name_PK = "Code_F_Hesab"
        Z_Name_Caption = "SN_F_Hesab"
        Z_Name_Form = ""
        IS_Identity = False
        IS_Editable = False
    End Sub
    Public Property Code_F_Hesab As New EMVC.V_Object("Code_F_Hesab", "شماره حساب", V_Object.DataType.Dec, 0, True, V_Object.List_View_Type.Show_No_Column)
    Public Property SN_F_Hesab As New EMVC.V_Object("SN_F_Hesab", "نوع حساب", V_Object.DataType.Char, 50, True, V_Object.List_View_Type.Show_No_Column)
    Public Property Name_F_Hesab As New EMVC.V_Object("Name_F_Hesab", "نام حساب", V_Object.DataType.Char, 50, True, V_Object.List_View_Type.Show_No_Column)
    ''' <summary>
    ''' Unlike the other columns, this one uses a V_Object overload that takes no DataType value.
    ''' </summary>
    Public Property Code_F_Dore As New EMVC.V_Object("Code_F_Dore", "دوره", True, 145, V_Object.List_View_Type.Show_And_Enabled, False)
    Public Property Status As New EMVC.V_Object("Status", "وضعیت", V_Object.DataType.Status, 0, True, V_Object.List_View_Type.Show_And_Enabled)
End Class
