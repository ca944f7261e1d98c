''' <summary>
''' Two integer enumerations with explicit values, 0 to 14 and 0 to 9, so each member keeps a fixed
''' stored number even if members are reordered.
''' </summary>
Public Enum Enum_Fild_Type

    T_Text = 0
    T_Price = 1
    T_Combo = 2
    T_Radio = 3
    T_Date = 4
    T_Time = 5
    T_Pic = 6
    T_Atach = 7
    T_Select = 8
    T_Report_Select = 9
    T_SH = 10
    T_SH_T = 11
    T_Check = 12
    T_DateTime = 13
    T_List = 14
End Enum

Public Enum Enum_Text_Type
    T_String = 0
    T_Multi = 1
    T_Smallint = 2
    T_Int = 3
    T_Bigint = 4
    T_Ashar = 5
    T_Number = 6
    T_Tel = 7
    T_Mobile = 8
    T_Pass = 9
End Enum
