''' <summary>
''' Describes one record of the C_Paraf table as a set of V_Object column descriptors. The
''' constructor builds each descriptor and then fills in the table metadata inherited from
''' MVC_Classes. Event_SQL uses those descriptors to build the text of a call to the Update_C_Paraf
''' stored procedure.
''' </summary>
Public Class Cls_Paraf
Inherits MVC_Classes
    Public Property Code_C_Paraf As V_Object
        Public Property Date_C_Paraf As V_Object
        Public Property Matn_C_Paraf As V_Object
        Public Property Time_C_Paraf As V_Object
    Public Property Code_User As V_Object
    Public Property Status As V_Object
    Public Property is_Read As V_Object
    Public Property Code_C_Tamas_Erja As V_Object
    Public Property Code_C_Notes As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object
    Sub New()
        ' The column names given here must match the strings assigned to Z_Name_PK and
        ' Z_Name_Caption below, because those refer to these columns only by name.
        Code_C_Paraf = New V_Object("Code_C_Paraf", "Code_C_Paraf", V_Object.DataType.int, 0, True)
        Date_C_Paraf = New V_Object("Date_C_Paraf", "Date_C_Paraf", V_Object.DataType.Date, 10, True)
        Matn_C_Paraf = New V_Object("Matn_C_Paraf", "Matn_C_Paraf", V_Object.DataType.STR, 200, True)
        Time_C_Paraf = New V_Object("Time_C_Paraf", "Time_C_Paraf", V_Object.DataType.Datetime, 0, True, V_Object.List_View_Type.In_list)
        ' Code_User, Code_C_Tamas_Erja and Code_C_Notes use a different constructor overload,
        ' which takes a Boolean and a number where the other columns pass a data type and a size.
        Code_User = New V_Object("Code_User", "Code_User", True, 200, V_Object.List_View_Type.In_list, False)
        Status = New V_Object("Status", "Status", V_Object.DataType.bit,  , True, V_Object.List_View_Type.In_list)
        is_Read = New V_Object("is_Read", "is_Read", V_Object.DataType.bit, , True, V_Object.List_View_Type.In_list)
        Code_C_Tamas_Erja = New V_Object("Code_C_Tamas_Erja", "Code_C_Tamas_Erja", True, 105, V_Object.List_View_Type.In_list, False)
        Code_C_Notes = New V_Object("Code_C_Notes", "Code_C_Notes", True, 104, V_Object.List_View_Type.In_list, False)
        Date_Update = New V_Object("Date_Update", "Date_Update", V_Object.DataType.Datetime, 0, True, V_Object.List_View_Type.In_list)
        Save_Setting = New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.STR, 50, True, V_Object.List_View_Type.In_list)
        Z_Type = Table_Type.C_Paraf
        Z_Caption = "Paraf"
        Z_Name_Table = "C_Paraf"
        Z_Name_PK = "Code_C_Paraf"
        Z_Name_Caption = "Matn_C_Paraf"
        Z_Name_Form = "C_Paraf"
        IS_Identity = False
    End Sub
    Public Function Event_SQL(ByVal Noe_Event As Integer) As String
        ' The result is SQL text and is not executed here. It splices in column DB_Name values
        ' rather than record values, with Noe_Event inserted as a bare number (for example 2 gives
        ' "...,2,..."). The table name and key column name are each wrapped in TK.
        Event_SQL = " EXEC	[Update_C_Paraf]  " & _
                                                Code_User.DB_Name & "," & Noe_Event & "," & Code_C_Paraf.DB_Name & "," & Matn_C_Paraf.DB_Name & ", " & _
                                                TK & Z_Name_Table & TK & ", " &
                                                TK & Code_C_Paraf.DB_Name & TK

    End Function

End Class
