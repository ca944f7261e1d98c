' Extends the invoice class with a contact history query capped at 50 rows and an update of the
' BGM column, each building its own parameters and running through E_Data.
Imports RALVELIN.Data

Public Class Cls_F_Faktor
    Inherits CRM.Z_MVC.Cls_F_Faktor
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL = RENMENO_SQL(" TOP 50 ")
        Dim DT_T As New DataTable
        ' xPa must hold @Code_Contacts and @Mobile. The parentheses keep the OR inside the
        ' conditions from RENMENO_SQL.
        cSQL = cSQL & " And (" & Code_Contacts.DB_Name & " = @Code_Contacts OR " & Tel_F_Faktor.DB_Name & " = @Mobile)"

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
    Public Function BGM_UP(Meform As Form, Code_Data As Double, New_BGM As Integer) As Boolean
        Dim XPa As New Databank.RALVELIN_ParametrCollection
        Code_F_Faktor.Set_Param(XPa, Code_Data)
        BGM.Set_Param(XPa, New_BGM)

        Dim cSQL As String
        ' Each column name appears twice in the format, so the parameters added by Set_Param must
        ' be named @ plus the column name.
        cSQL = String.Format("Update {0} Set {1} = @{1} Where {2} =@{2}", Z_Name_Table, BGM.DB_Name, Code_F_Faktor.DB_Name)
        Return E_Data.ExecuteNonquery(Meform, cSQL, XPa, True)
    End Function
End Class
