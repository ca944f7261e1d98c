Namespace RALVELIN.SMS

''' <summary>
''' The data helpers Mdl_SMS calls, under the names it calls them by; each is the Databank method of the
''' same shape (as its twin SmsDataAccess calls them). Data_Obj is set by Z_SMS._New.
''' </summary>
Module Mdl_SMS_Data

    Public Data_Obj As RALVELIN.Data.Databank

    Public Function Max_Code_Tbl(frm As Form, Name_Table As String, Name_PK As String, Min As Integer) As Long
        Return Data_Obj.Max_Data(frm, Name_Table, Name_PK, Min)
    End Function

    Public Function Get_Data_Table(frm As Form, dt As DataTable, SQL As String, Params() As RALVELIN.Data.Databank.RALVELIN_Parametr, Is_Error_Box As Boolean) As Boolean
        Return Data_Obj.Open_Data(frm, dt, SQL, Params, Is_Error_Box)
    End Function

    Public Function Exe_SQL(frm As Form, SQL As String, Type As CommandType, Params() As RALVELIN.Data.Databank.RALVELIN_Parametr, Is_Error_Box As Boolean, ByRef ID As Long) As Boolean
        Return Data_Obj.ExecuteNonquery(frm, SQL, Type, Params, Is_Error_Box, ID)
    End Function

    Public Function Get_VALUE(frm As Form, SQL As String, Params() As RALVELIN.Data.Databank.RALVELIN_Parametr) As Object
        Return Data_Obj.Find_Data(frm, SQL, Params)
    End Function

    ''' <summary>Deletes the row (asking first when Is_Msg), as Databank.MsgBox_Delete does.</summary>
    Public Function Update_Record_By_PK(frm As Form, Name_Table As String, Name_Field As String, ID As Long, AndSql As String, Matn As String, Is_Msg As Boolean, IS_IN_SQL As Boolean) As Boolean
        Return Data_Obj.MsgBox_Delete(frm, Name_Table, Name_Field, ID, AndSql, Matn, Is_Msg, IS_IN_SQL)
    End Function

End Module
End Namespace
