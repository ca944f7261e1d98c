' Wraps common database steps for email user records: loading one record by id into a model,
' running a text command, and reading the signed-in user's id or receive time. Both lookups bind
' the current user's code as their only parameter and convert the single returned value to Long.
Imports RALVELIN.Data
Imports RALVELIN.EMVC.Subs
Imports RALVELIN.Email

Namespace EmailUserData
Friend Module EmailUserHelpers
    Public Function TryLoadRecord(form As Form, ByRef record As MVC_Classes, id As Long, _
    Optional whereClause As String = Nothing) As Boolean 
        Dim table As DataTable = New DataTable()
        ' The optional clause is appended as-is with no separator, so it must carry its own
        ' leading space.
        Dim sql As String = record.Select_SQL() & whereClause
        Dim parameters As Databank.RALVELIN_ParametrCollection = New Databank.RALVELIN_ParametrCollection()
        Call parameters.Add(BjAQpDFL2ctUt3yqAQ.FnLeP8AvfyuFKVHSSi.D7qj5wtasU(13466), SqlDbType.Int, id, False, 0)
        ' A failed query and an empty result both return False, so callers cannot tell them apart;
        ' the record is filled only when a row exists.
        If Not RALVELIN_Data.Open_Data(form, table, sql, parameters.Params, True) Then Return False
        If table.Rows.Count = 0 Then Return False
        Call record.Load_From_DB(table)
        Return True
    End Function
    Public Function RunCommand(form As Form, commandText As String, parameters As Databank.RALVELIN_ParametrCollection) As Boolean 
        Dim affected As Long = 0
        ' The affected-row count is discarded; only whether execution succeeded is returned.
        Return RALVELIN_Data.ExecuteNonquery(form, commandText, CommandType.Text, parameters.Params, True, affected)
    End Function
    Public Function GetUserId(form As Form) As Long 
        Dim emailUser As Cls_Email_User = New Cls_Email_User()
        Dim parameters As Databank.RALVELIN_ParametrCollection = New Databank.RALVELIN_ParametrCollection()
        Call emailUser.Code_User.Set_Param(parameters, RALVELIN_User.z_User.Code_User, False)
        Return CLng(RALVELIN_Data.Find_Dual_Data_Param(form, parameters.Params, emailUser.Find_ID_User(), Nothing, Nothing, Nothing, Nothing, Nothing))
    End Function
    Public Function GetReceiveTime(form As Form) As Long 
        Dim emailUser As Cls_Email_User = New Cls_Email_User()
        Dim parameters As Databank.RALVELIN_ParametrCollection = New Databank.RALVELIN_ParametrCollection()
        Call emailUser.Code_User.Set_Param(parameters, RALVELIN_User.z_User.Code_User, False)
        ' Same lookup as the user id, differing only in the query text used.
        Return CLng(RALVELIN_Data.Find_Dual_Data_Param(form, parameters.Params, emailUser.Find_Recive_Time(), Nothing, Nothing, Nothing, Nothing, Nothing))
    End Function
End Module
End Namespace
