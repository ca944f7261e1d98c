Imports RALVELIN.Data

Public Class Cls_C_Andicator_Recive
    Inherits CRM.Z_MVC.Cls_C_Andicator_Recive
    ''' <summary>
    ''' Limits the base query with " TOP 50 " and adds the contact-name condition; returns Nothing,
    ''' not an empty table, when Open_Data fails, so callers must test for Nothing.
    ''' </summary>
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL = RENMENO_SQL(" TOP 50 ")
        Dim DT_T As New DataTable
        ' Joined with " And ", so the text RENMENO_SQL returns must already end inside a WHERE
        ' clause.
        cSQL &= " And " & Code_Contacts.DB_Name_Param()

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
End Class
Public Class Cls_C_Andicator_Send
    Inherits CRM.Z_MVC.Cls_C_Andicator_Send
    ''' <summary>
    ''' Same steps as the receive version; only the inherited RENMENO_SQL differs.
    ''' </summary>
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL = RENMENO_SQL(" TOP 50 ")
        Dim DT_T As New DataTable

        cSQL &= " And " & Code_Contacts.DB_Name_Param()

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
End Class
Public Class Cls_C_Andicator_Copy
    Inherits CRM.Z_MVC.Cls_C_Andicator_Copy

End Class
