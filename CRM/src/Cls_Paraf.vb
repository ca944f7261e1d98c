' Finds Code_C_Paraf rows linked either to a note or to an erja entry, and lists their text, date,
' time and user. The two Find methods return a single key through Find_Data, and RENMENO_Parafs
' returns a table, or Nothing on failure.
Imports RALVELIN.Data

Public Class Cls_Paraf
    Inherits CRM.Z_MVC.Cls_Paraf
    Public Function Find_From_Notes(MeForm As Form, cCode_C_Notes As Int64) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_C_Notes.Set_Param(XPa, cCode_C_Notes)

        Dim cSQL As String
        cSQL = "Select " & Code_C_Paraf.DB_Name & " From " & Z_Name_Table & " Where " & Code_C_Notes.DB_Name_Param() & ""
        Return E_Data.Find_Data(MeForm, cSQL, XPa.Params)
    End Function
    Public Function Find_From_Erja(MeForm As Form, cCode_C_Tamas_Erja As Int64) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_C_Tamas_Erja.Set_Param(XPa, cCode_C_Tamas_Erja)

        Dim cSQL As String
        cSQL = "Select " & Code_C_Paraf.DB_Name & " From " & Z_Name_Table & " Where " & Code_C_Tamas_Erja.DB_Name_Param() & ""
        Return E_Data.Find_Data(MeForm, cSQL, XPa.Params)
    End Function
    Public Function RENMENO_Parafs(Meform As Form, cCode_C_Notes As Int64, cCode_C_Tamas_Erja As Int64) As DataTable
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Dim DT_T As New DataTable

        Code_C_Notes.Set_Param(XPa, cCode_C_Notes)
        Code_C_Tamas_Erja.Set_Param(XPa, cCode_C_Tamas_Erja)

        Dim cSQL As String
        ' The OR lets a row match when either its note code or its erja code equals the given
        ' value; columns get captions, and DB_Name_ToTime formats the time.
        cSQL = "Select " & Matn_C_Paraf.DB_Name_Cpation() & Date_C_Paraf.DB_Name_Cpation(",") & Time_C_Paraf.DB_Name_ToTime(",") & Code_User.DB_Name_Cpation(",") & " From " & Z_Name_Table & " Where " & Code_C_Notes.DB_Name_Param() & _
                                                                               Code_C_Tamas_Erja.DB_Name_Param("OR")

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, XPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
End Class
