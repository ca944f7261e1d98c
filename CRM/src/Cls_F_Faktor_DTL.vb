' Reads invoice line data: a two-value check for an item, and a contact's item history from a
' stored procedure.
Imports RALVELIN.Data

Public Class Cls_F_Faktor_DTL
    Inherits CRM.Z_MVC.Cls_F_Faktor_DTL
    Public Function E_IS_Kala(MeForm As Form, Code_Kala As Int64, ByRef Num_Kala As Int64) As Int64
        Dim cSQL = SQL_IS_Kala()
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_F_Kala.Set_Param(XPa, Code_Kala)
        ' Returns the first column of the SQL_IS_Kala query and passes the second back through
        ' Num_Kala.
        Return E_Data.Find_Dual_Data_Param(MeForm, XPa.Params, cSQL, Num_Kala)
    End Function
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL As String
        Dim DT_T As New DataTable
        cSQL = " PR_Cardex_Kala @Code_Contacts"

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
End Class
