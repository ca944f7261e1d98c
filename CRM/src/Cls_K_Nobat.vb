' Counts the rows whose Date_K_Nobat equals the given date string, and Find_Data returns that
' single count.
Imports RALVELIN.Data

Public Class Cls_K_Nobat
    Inherits CRM.Z_MVC.Cls_K_Nobat

    Public Function Nobat_Date_Count(Meform As Form, Date_Me As String, Optional Code_Reserv As Int64 = 0) As Int64
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Date_K_Nobat.Set_Param(XPa, Date_Me)
        Code_SL_Reserv.Set_Param(XPa, Code_Reserv)

        Dim cSQL As String
        cSQL = "Select Count(*) From " & Z_Name_Table & " Where " & Date_K_Nobat.DB_Name_Param()

        Return E_Data.Find_Data(Meform, cSQL, XPa.Params)
    End Function
End Class
