' Reads and updates event rows through column objects inherited from the base class. Each
' Set_Param adds a value to a parameter collection built per call, and the matching DB_Name_Param
' emits that column's condition text. Queries return one value through Find_Data or a table
' through Open_Data, and Update_Status writes through ExecuteNonquery.
Imports RALVELIN.Data

Public Class Cls_C_Event
    Inherits CRM.Z_MVC.Cls_C_Event
    ''' <summary>
    ''' Returns Nothing both when the query fails and when no event of the user has status 1.
    ''' </summary>
    Public Function Find_New_Events(MeForm As Form, cCode_User As Int64) As DataTable
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Dim DT_Me As New DataTable
        Code_User.Set_Param(XPa, cCode_User)
        Status_C_Event.Set_Param(XPa, 1)

        Dim cSQL As String
        cSQL = "Select " & Code_C_Event.DB_Name & " From " & Z_Name_Table & " Where " & Status_C_Event.DB_Name_Param() & Code_User.DB_Name_Param("AND")

        If Not E_Data.Open_Data(MeForm, DT_Me, cSQL, XPa.Params, True) Then Return Nothing
        If DT_Me.Rows.Count = 0 Then Return Nothing
        Return DT_Me
    End Function
    Public Function Find_Code_GH(MeForm As Form, cCode_C_Event As Int64) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_C_Event.Set_Param(XPa, cCode_C_Event)

        Dim cSQL As String
        cSQL = "Select " & Code_C_Event_GH.DB_Name & " From " & Z_Name_Table & " Where " & Code_C_Event.DB_Name_Param()
        Return E_Data.Find_Data(MeForm, cSQL, XPa.Params)
    End Function
    ''' <summary>
    ''' The value is matched against Code_C_Event, so this reads Noe_C_Event from the row whose own
    ''' key is the given code, such as one returned by Find_Code_GH.
    ''' </summary>
    Public Function Find_Noe_GH(MeForm As Form, cCode_C_Event_GH As Int64) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_C_Event.Set_Param(XPa, cCode_C_Event_GH)

        Dim cSQL As String
        cSQL = "Select " & Noe_C_Event.DB_Name & " From " & Z_Name_Table & " Where " & Code_C_Event.DB_Name_Param()
        Return E_Data.Find_Data(MeForm, cSQL, XPa.Params)
    End Function
    Public Function Update_Status(Meform As Form, cCode_C_Event As Int64, cStatus_C_Event As Integer) As Boolean
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_C_Event.Set_Param(XPa, cCode_C_Event)
        Status_C_Event.Set_Param(XPa, cStatus_C_Event)
        ' Stamps the current time and the machine name, which Mid cuts to at most its first 50
        ' characters.
        Time_C_Recive.Set_Param(XPa, Now)
        SysRecive.Set_Param(XPa, Mid(My.Computer.Name, 1, 50))

        Dim cSQL = "Update " & Z_Name_Table & _
                           " Set " & Status_C_Event.DB_Name_Param() & Time_C_Recive.DB_Name_Param(",") & SysRecive.DB_Name_Param(",") & _
                           " Where " & Code_C_Event.DB_Name_Param()

        Return E_Data.ExecuteNonquery(Meform, cSQL, CommandType.Text, XPa.Params, True)
    End Function
End Class
