' Returns a contact's item history by running PR_Cardex_Kala with the caller's @Code_Contacts, or
' Nothing if the call fails.
Imports RALVELIN.Data

Public Class Cls_K_Khadamat_DTL
    Inherits CRM.Z_MVC.Cls_K_Khadamat_DTL
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL As String
        Dim DT_T As New DataTable
        cSQL = " PR_Cardex_Kala @Code_Contacts"

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
End Class
