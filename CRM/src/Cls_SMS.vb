Imports RALVELIN.Data

Public Class Cls_SMS_Send
    Inherits RALVELIN.EMVC.Subs.Cls_SMS_Send
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL = RENMENO_SQL(" TOP 50 ")
        Dim DT_T As New DataTable
        ' xPa must carry @Code_Contacts and the Mobile parameter. The parentheses keep the OR from
        ' bypassing the conditions that RENMENO_SQL already placed before it.
        cSQL = cSQL & " And (" & Code_SMS.DB_Name & " = @Code_Contacts OR " & Mobile.DB_Name_Param() & ")"

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
End Class
Public Class Cls_SMS_Recive
    Inherits RALVELIN.EMVC.Subs.Cls_SMS_Recive
    Public Function RENMENO_Tamas(Meform As Form, xPa As Databank.RALVELIN_ParametrCollection) As DataTable
        Dim cSQL = RENMENO_SQL(" TOP 50 ")
        Dim DT_T As New DataTable
        ' Same parameters and grouping as the sent-message query.
        cSQL = cSQL & " And (" & Code_SMS.DB_Name & " = @Code_Contacts OR " & Mobile.DB_Name_Param() & ")"

        If Not E_Data.Open_Data(Meform, DT_T, cSQL, xPa.Params, True) Then Return Nothing
        Return DT_T
    End Function
End Class
