''' <summary>
''' Sends each database operation to one of two backends, picked by the IS_Webservice flag: X_Data
''' talks to SQL Server directly and X_Web works through a web service. Every method is a single
''' Select Case that passes its arguments on unchanged, ByRef outputs included, so values the
''' backend writes reach the caller. Several operations exist only on the direct path. In web mode
''' these return a fixed value (False, True, an empty string or Nothing) and contact nothing. The
''' flag is read on every call, so changing it between a Begin_Transaction and its
''' Commit_Transaction sends the two calls to different backends.
''' </summary>
Public Class RALVELIN_Data
    Public Server_Name As String
    ''' <summary>
    ''' The default of False means a new instance uses X_Data. So X_Data must be assigned before the
    ''' first call unless this flag is set to True first.
    ''' </summary>
    Public IS_Webservice As Boolean = False
    ''' <summary>
    ''' Not created here; the caller must supply it. Every Case Else branch dereferences it, so
    ''' leaving it Nothing in direct mode raises a NullReferenceException.
    ''' </summary>
    Public X_Data As RALVELIN.Data.Databank
    ''' <summary>
    ''' Created when the instance is built, so the web path needs no setup before use.
    ''' </summary>
    Public X_Web As RALVELIN_Data_Web = New RALVELIN_Data_Web
#Region "Database"
    ''' <summary>
    ''' Web mode has no database name to report and returns an empty string instead of asking any
    ''' backend.
    ''' </summary>
    Public Function db_Name() As String
        Select Case IS_Webservice
            Case True
                Return ""
            Case Else
                Return X_Data.db_Name
        End Select
    End Function

    Public Function IS_Server() As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.IS_Server
        End Select
    End Function

    ''' <summary>
    ''' Returns Nothing in web mode. Code that uses the connection object directly must check
    ''' IS_Webservice or test for Nothing first.
    ''' </summary>
    Public Function Con() As SqlClient.SqlConnection
        Select Case IS_Webservice
            Case True
                Return Nothing
            Case Else
                Return X_Data.Con
        End Select
    End Function

    ''' <summary>
    ''' Only the web path actually probes MyUrl. In direct mode the URL is ignored and True is
    ''' returned, so callers can run this check unconditionally.
    ''' </summary>
    Public Function Check_Server(MyUrl As String) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.Check_Server(MyUrl)
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' The split is the reverse of Check_Server. Web mode always reports success, and only direct
    ''' mode asks X_Data about server ID_Server.
    ''' </summary>
    Public Function Dir_Server(ID_Server As Integer) As Boolean
        Select Case IS_Webservice
            Case True
                Return True
            Case Else
                Return X_Data.Dir_Server(ID_Server)
        End Select
    End Function

    ''' <summary>
    ''' Only the direct backend can open a database. Web mode returns False, which a caller will
    ''' read as a failed open.
    ''' </summary>
    Public Function Database_Open(dbDataBase As String, xDbs_File As String, xDbs_Dir As String, IS_Form As Boolean, Optional MeForm As Form = Nothing) As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.Database_Open(dbDataBase, xDbs_File, xDbs_Dir, IS_Form, MeForm)
        End Select
    End Function
#End Region
#Region "Table"
    ''' <summary>
    ''' Unwraps the collection to its Params array and fixes CommandType.Text, then forwards just
    ''' like the array overload below. Params must not be Nothing in either mode, because
    ''' Params.Params is read before dispatch. ID_IDENTITY is ByRef and is passed through, so the
    ''' identity value set by the backend comes back to the caller.
    ''' </summary>
    Public Function ExecuteNonquery(MeForm As Object, SQLString As String, Params As RALVELIN.Data.Databank.RALVELIN_ParametrCollection, Optional IS_Error_Box As Boolean = True, Optional ByRef ID_IDENTITY As Long = 0) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.ExecuteNonquery(MeForm, SQLString, CommandType.Text, Params.Params, IS_Error_Box, ID_IDENTITY)
            Case Else
                Return X_Data.ExecuteNonquery(MeForm, SQLString, CommandType.Text, Params.Params, IS_Error_Box, ID_IDENTITY)
        End Select
    End Function
    ''' <summary>
    ''' The two backends take different routes here. The web path calls X_Web's own three-argument
    ''' ExecuteNonquery. The direct path calls Sql_Command, passing an empty string and Nothing as
    ''' its last two arguments.
    ''' </summary>
    Public Function ExecuteNonquery(MeForm As Object, SQLString As String, Optional isMSGError As Boolean = True) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.ExecuteNonquery(MeForm, SQLString, isMSGError)
            Case Else
                Return X_Data.Sql_Command(MeForm, SQLString, isMSGError, "", Nothing)
        End Select
    End Function


    Public Function ExecuteNonquery(MeForm As Object, SQLString As String, CommandType As CommandType, Params As RALVELIN.Data.Databank.RALVELIN_Parametr(), Optional IS_Error_Box As Boolean = True, Optional ByRef ID_IDENTITY As Long = 0) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.ExecuteNonquery(MeForm, SQLString, CommandType, Params, IS_Error_Box, ID_IDENTITY)
            Case Else
                Return X_Data.ExecuteNonquery(MeForm, SQLString, CommandType, Params, IS_Error_Box, ID_IDENTITY)
        End Select
    End Function

    ''' <summary>
    ''' In web mode a literal Nothing is passed for the adapter, so the caller's db_Adaptor keeps
    ''' whatever it held before. Only the direct path can hand back an adapter for later updates.
    ''' </summary>
    Public Function Open_Data(Meform As Object, ByRef db_dataSet As DataSet, queryString As String, Optional ByRef db_Adaptor As SqlClient.SqlDataAdapter = Nothing, Optional ByVal Name_Adabtor As String = "DB") As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.Open_Data(Meform, db_dataSet, queryString, Nothing, Name_Adabtor)
            Case Else
                Return X_Data.Open_Data(Meform, db_dataSet, queryString, db_Adaptor, Name_Adabtor)
        End Select
    End Function

    ''' <summary>
    ''' The web path reuses X_Web's parameterised Open_Data and passes Nothing as the parameter
    ''' array.
    ''' </summary>
    Public Function Open_Data(Meform As Object, ByRef db_Table As DataTable, queryString As String, Optional IS_Error_Box As Boolean = True) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.Open_Data(Meform, db_Table, queryString, Nothing, IS_Error_Box)
            Case Else
                Return X_Data.Open_Data(Meform, db_Table, queryString, IS_Error_Box)
        End Select
    End Function

    Public Function Open_Data(MeForm As Object, ByRef db_Table As DataTable, queryString As String, Params As RALVELIN.Data.Databank.RALVELIN_Parametr(), Optional IS_Error_Box As Boolean = True) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.Open_Data(MeForm, db_Table, queryString, Params, IS_Error_Box)
            Case Else
                Return X_Data.Open_Data(MeForm, db_Table, queryString, Params, IS_Error_Box)
        End Select
    End Function

    Public Function Find_Data(Meform As Object, SqlString As String) As Object
        Select Case IS_Webservice
            Case True
                Return X_Web.Find_Data(Meform, SqlString)
            Case Else
                Return X_Data.Find_Data(Meform, SqlString)
        End Select
    End Function


    Public Function Find_Data(Meform As Object, SqlString As String, Params() As RALVELIN.Data.Databank.RALVELIN_Parametr) As Object
        Select Case IS_Webservice
            Case True
                Return X_Web.Find_Data(Meform, SqlString, Params)
            Case Else
                Return X_Data.Find_Data(Meform, SqlString, Params)
        End Select
    End Function

    ''' <summary>
    ''' fld1 to fld5 are ByRef on both backends, so anything the backend assigns to them lands in
    ''' the caller's variables along with the return value.
    ''' </summary>
    Public Function Find_Dual_Data_Param(Meform As Object, Params() As RALVELIN.Data.Databank.RALVELIN_Parametr, SqlString As String, Optional ByRef fld1 As Object = Nothing, Optional ByRef fld2 As Object = Nothing, Optional ByRef fld3 As Object = Nothing, Optional ByRef fld4 As Object = Nothing, Optional ByRef fld5 As Object = Nothing) As Object
        Select Case IS_Webservice
            Case True
                Return X_Web.Find_Dual_Data_Param(Meform, Params, SqlString, fld1, fld2, fld3, fld4, fld5)
            Case Else
                Return X_Data.Find_Dual_Data_Param(Meform, Params, SqlString, fld1, fld2, fld3, fld4, fld5)
        End Select
    End Function


    Public Function Find_Dual_Data(Meform As Object, SqlString As String, Optional ByRef fld1 As Object = Nothing, Optional ByRef fld2 As Object = Nothing, Optional ByRef fld3 As Object = Nothing, Optional ByRef fld4 As Object = Nothing, Optional ByRef fld5 As Object = Nothing) As Object
        Select Case IS_Webservice
            Case True
                Return X_Web.Find_Dual_Data(Meform, SqlString, fld1, fld2, fld3, fld4, fld5)
            Case Else
                Return X_Data.Find_Dual_Data(Meform, SqlString, fld1, fld2, fld3, fld4, fld5)
        End Select
    End Function

    ''' <summary>
    ''' isMin defaults to 1 and is passed on untouched; how it is interpreted is left to the
    ''' backend.
    ''' </summary>
    Public Function Max_Data(Meform As Object, Sql_Table As String, Sql_Filde As String, Optional isMin As Integer = 1) As Double
        Select Case IS_Webservice
            Case True
                Return X_Web.Max_Data(Meform, Sql_Table, Sql_Filde, isMin)
            Case Else
                Return X_Data.Max_Data(Meform, Sql_Table, Sql_Filde, isMin)
        End Select
    End Function

    ''' <summary>
    ''' TXT is passed ByRef, so the backend may replace the caller's TextBox reference as well as
    ''' change its contents.
    ''' </summary>
    Public Function New_Find_Code(Meform As Object, ByRef TXT As Textbox, Name_Table As String, Name_Code As String) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.New_Find_Code(Meform, TXT, Name_Table, Name_Code)
            Case Else
                Return X_Data.New_Find_Code(Meform, TXT, Name_Table, Name_Code)
        End Select
    End Function


    ''' <summary>
    ''' Every optional flag and text (AndSql, Matn, is_MsgBox, IS_IN_SQL) goes through unchanged.
    ''' Whether a confirmation box appears or extra SQL is added is therefore the backend's
    ''' decision.
    ''' </summary>
    Public Function MsgBox_Delete(MeForm As Object, NameTable As String, NameField As String, Val_Data As String, Optional AndSql As String = "", Optional Matn As String = "", Optional is_MsgBox As Boolean = True, Optional IS_IN_SQL As Boolean = False) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.MsgBox_Delete(MeForm, NameTable, NameField, Val_Data, AndSql, Matn, is_MsgBox, IS_IN_SQL)
            Case Else
                Return X_Data.MsgBox_Delete(MeForm, NameTable, NameField, Val_Data, AndSql, Matn, is_MsgBox, IS_IN_SQL)
        End Select
    End Function

    Public Function RENMENO(MeForm As Object, ByRef DGW As DataGridView, SqlStr_RENMENO As String, Optional cBed As Integer = -1, Optional cBes As Integer = -1) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.RENMENO(MeForm, DGW, SqlStr_RENMENO, cBed, cBes)
            Case Else
                Return X_Data.RENMENO(MeForm, DGW, SqlStr_RENMENO, cBed, cBes)
        End Select
    End Function

    ''' <summary>
    ''' This method and the next three run only on the direct backend. In web mode each one returns
    ''' False and does nothing.
    ''' </summary>
    Public Function KBDFA() As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.KBDFA
        End Select
    End Function
    Public Function Delete_TMP_View() As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.Delete_TMP_View
        End Select
    End Function
    Public Function SHIRINK() As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.SHIRINK
        End Select
    End Function
    Public Function FORCED() As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.FORCED
        End Select
    End Function

    ''' <summary>
    ''' Web mode returns False without looking at ErrorObj. The direct path adds Nothing as a fourth
    ''' argument to X_Data.Error_Data_SQL.
    ''' </summary>
    Public Function Error_Data_SQL(Meform As Object, ErrorObj As System.Data.SqlClient.SqlException, Optional isMSGError As Boolean = True) As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.Error_Data_SQL(Meform, ErrorObj, isMSGError, Nothing)
        End Select
    End Function

    Public Function FillComboBox(Meform As Form, Combox As ComboBox, Sqlcom As String, Optional Cleare_All As Boolean = False, Optional Selectd_Index As Integer = -1) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.FillComboBox(Meform, Combox, Sqlcom, Cleare_All, Selectd_Index)
            Case Else
                Return X_Data.FillComboBox(Meform, Combox, Sqlcom, Cleare_All, Selectd_Index)
        End Select
    End Function

    ''' <summary>
    ''' In web mode all four transaction methods return True without starting, saving, committing or
    ''' rolling back anything. This lets calling code use the same Begin, Save, Commit or RollBack
    ''' sequence in both modes, but only the direct path actually applies it. Begin, Commit and Save
    ''' all default Name_Trans to "BT", so their names match unless the caller supplies one.
    ''' </summary>
    Public Function Begin_Transaction(Optional Name_Trans As String = "BT") As Boolean
        Select Case IS_Webservice
            Case True
                Return True
            Case Else
                Return X_Data.Begin_Transaction(Name_Trans)
        End Select
    End Function

    Public Function Commit_Transaction(Optional Name_Trans As String = "BT") As Boolean
        Select Case IS_Webservice
            Case True
                Return True
            Case Else
                Return X_Data.Commit_Transaction(Name_Trans)
        End Select
    End Function

    Public Function Save_Transaction(Optional Name_Trans As String = "BT") As Boolean
        Select Case IS_Webservice
            Case True
                Return True
            Case Else
                Return X_Data.Save_Transaction(Name_Trans)
        End Select
    End Function

    ''' <summary>
    ''' Unlike the three methods above, this one has no default name. Pass the same Name_Trans that
    ''' was given to Begin_Transaction, for example "BT" when the defaults were used there.
    ''' </summary>
    Public Function RollBack_Transaction(Meform As Object, Name_Trans As String) As Boolean
        Select Case IS_Webservice
            Case True
                Return True
            Case Else
                Return X_Data.RollBack_Transaction(Meform, Name_Trans)
        End Select
    End Function

    ''' <summary>
    ''' The direct path calls X_Data.Get_Code_Tekrar, a member whose name differs from this
    ''' wrapper's. TXT is ByRef, so the string produced by either backend flows back to the caller.
    ''' </summary>
    Public Function Get_Code_Tektrar(Meform As Form, ByRef TXT As String, Name_Table As String, Name_Column As String, ByVal Value As Long) As Boolean

        Select Case IS_Webservice
            Case True
                Return X_Web.Get_Code_Tektrar(Meform, TXT, Name_Table, Name_Column, Value)
            Case Else
                Return X_Data.Get_Code_Tekrar(Meform, TXT, Name_Table, Name_Column, Value)
        End Select

    End Function

    ''' <summary>
    ''' All six arguments go to either backend unchanged, and the Boolean result is returned as
    ''' given.
    ''' </summary>
    Public Function Find_Trkrari(Meform As Form, Name_Table As String, Name_Code As String, Code_Data As Long, Fild_Name As String, Fild_Data As String) As Boolean
        Select Case IS_Webservice
            Case True
                Return X_Web.Find_Trkrari(Meform, Name_Table, Name_Code, Code_Data, Fild_Name, Fild_Data)
            Case Else
                Return X_Data.Find_Trkrari(Meform, Name_Table, Name_Code, Code_Data, Fild_Name, Fild_Data)
        End Select
    End Function

    ''' <summary>
    ''' Bulk transfer of MyTable to a SQL table is available only on the direct path. Web mode
    ''' returns False and leaves Error_Back untouched, so no error text is supplied in that case.
    ''' </summary>
    Public Function Table_To_SQL(Meform As Form, TableName As String, MyTable As DataTable, Optional ByRef Error_Back As String = Nothing) As Boolean
        Select Case IS_Webservice
            Case True
                Return False
            Case Else
                Return X_Data.Table_To_SQL(Meform, TableName, MyTable, Error_Back)
        End Select
    End Function
#End Region
End Class
