Imports RALVELIN.Error
Imports RALVELIN.Public
Imports System.ComponentModel
Imports Ionic.Zip
Imports System.Text
Imports System.Data.SqlClient
Imports System.Xml
Imports Newtonsoft.Json
Imports AppGlobals
Namespace RALVELIN.Data
''' <summary>
''' Wraps one shared SqlConnection to a SQL Server database for a Windows Forms application. It
''' loads server settings from DB.DB, opens or attaches the database, and runs queries, commands,
''' bulk loads and maintenance on that connection. Every data method builds its command on Con, and
''' most run inside a Do loop whose Catch passes the exception to HandleDataError. A True answer
''' from HandleDataError comes only after Database_Open has reconnected, and it repeats the attempt
''' on the new Con. The constructor must run first, and db_ServerName must be filled by Dir_Server
''' or by the caller before Database_Open can build its connection string.
''' </summary>
Public Class Databank

    ''' <summary>
    ''' Growable parameter list that ExecuteNonquery consumes and Table_To_SQL fills. Params stays
    ''' Nothing until the first Add, and each Add enlarges the array by exactly one slot.
    ''' </summary>
    Public Class RALVELIN_ParametrCollection
        ''' <summary>
        ''' Exposed directly. ExecuteNonquery reads it and treats Nothing as "no parameters".
        ''' </summary>
        Public Params() As RALVELIN_Parametr
        Public Sub Add(ByVal ParametrName As String, ByVal DataType As SqlDbType, ByVal Value As Object, Optional ByVal ISNull As Boolean = False, Optional ByVal Size As Integer = 0)
            ' The first call creates a one-slot array. Later calls ReDim Preserve to upper bound
            ' Params.Length, so three Adds leave length 3 with indexes 0 to 2, and the new
            ' parameter always lands in the last slot.
            If Params Is Nothing Then
                ReDim Params(0)
            Else
                ReDim Preserve Params(Params.Length)
            End If
            Params(Params.Length - 1) = New RALVELIN_Parametr(ParametrName, DataType, Value, ISNull, Size)
        End Sub
    End Class
    ''' <summary>
    ''' Holds one parameter's name, type, value and null/size options until To_SQL_Paramter builds
    ''' the SqlParameter while a command is assembled.
    ''' </summary>
    Public Class RALVELIN_Parametr
        Public ParametrName As String
        Public DataType As SqlDbType
        Public Value As Object
        ''' <summary>
        ''' When True, To_SQL_Paramter sends a missing value as DBNull, and for integer types it
        ''' treats 0 as missing.
        ''' </summary>
        Public ISNull As Boolean
        ''' <summary>
        ''' Applied only to Char, NChar, VarChar and NVarChar parameters, and only when it is above
        ''' 0.
        ''' </summary>
        Public Size As Integer

        Public Sub New(ByVal ParametrName As String, ByVal DataType As SqlDbType, ByVal Value As Object, Optional ByVal ISNull As Boolean = False, Optional ByVal Size As Integer = 0)
            MyBase.New()
            Me.ParametrName = ParametrName
            Me.DataType = DataType
            Me.Value = Value
            Me.ISNull = ISNull
            Me.Size = Size
        End Sub

        ''' <summary>
        ''' Leaves every field at its default; callers set the public fields afterwards.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Builds a fresh SqlParameter on every call, so the same RALVELIN_Parametr can feed a new
        ''' command on each pass of a retry loop in Databank.
        ''' </summary>
        Public Function To_SQL_Paramter() As SqlParameter
            Dim res As New SqlParameter

            res.ParameterName = ParametrName

            res.SqlDbType = (DataType)
            ' Udt parameters get a fixed UdtTypeName so SqlClient can describe the type to the
            ' server.
            If res.SqlDbType = SqlDbType.Udt Then
                res.UdtTypeName = "[system].[sysname]"
            End If


            ' A Size of 0 leaves SqlParameter.Size unset, so SqlClient sizes the string from the
            ' value.
            If res.SqlDbType = SqlDbType.Char OrElse res.SqlDbType = SqlDbType.NChar OrElse res.SqlDbType = SqlDbType.NVarChar OrElse res.SqlDbType = SqlDbType.VarChar Then
                If Size > 0 Then
                    res.Size = Size
                End If
            End If


            ' In null mode, a 0 in BigInt, Int, SmallInt or TinyInt counts as missing. For
            ' example, Int with Value 0 goes out as DBNull, while Value 5 goes out as 5. The
            ' assignment writes the Value field itself, so the object holds Nothing after the
            ' call.
            If ISNull Then
                If res.SqlDbType = SqlDbType.BigInt OrElse res.SqlDbType = SqlDbType.Int OrElse res.SqlDbType = SqlDbType.SmallInt OrElse res.SqlDbType = SqlDbType.TinyInt Then
                    If Value = 0 Then Value = Nothing
                End If

                If IsNothing(Value) Then
                    res.Value = DBNull.Value
                Else
                    res.Value = Value
                End If
            Else
                ' In non-null mode, only VarChar and NVarChar text passes through
                ' ConvertCharArabicToPersian, and a Nothing result becomes an empty string instead
                ' of DBNull. Char, NChar and all other types are sent unchanged.
                If DataType = SqlDbType.VarChar Or DataType = SqlDbType.NVarChar Then
                    res.Value = AppGlobals2.PublicTools.ConvertCharArabicToPersian(Value)
                    If res.Value = Nothing Then
                        res.Value = ""
                    End If
                Else
                    res.Value = Value
                End If
            End If

            Return res
        End Function

    End Class

    ''' <summary>
    ''' Set by the constructor and recomputed by Dir_Server. It is True when the server's host part
    ''' names this machine or the local loopback.
    ''' </summary>
    Public IS_Server As Boolean
    ''' <summary>
    ''' Application folder with a trailing backslash. The DB.DB and DB2.DB settings files are read
    ''' and written here.
    ''' </summary>
    Dim Dir_Database As String = My.Application.Info.DirectoryPath + "\"
    ''' <summary>
    ''' Applied as CommandTimeout, in seconds, to every command and adapter built in this class.
    ''' </summary>
    Public ConectionTimeOut As Integer = 300
    Public db_Name As String
    Public db_UserName As String
    Public db_Password As String
    Public db_ServerName As String
    ''' <summary>
    ''' Path prefix read from the fourth DB.DB field and passed on to the attach dialog.
    ''' </summary>
    Public db_Patch As String
    ''' <summary>
    ''' File name from the last successful Database_Open. The error handlers reopen with it.
    ''' </summary>
    Public Db_FileName As String

    ''' <summary>
    ''' The single connection shared by all methods. Each successful Database_Open replaces it and
    ''' also publishes it to PublicTools.Connection.
    ''' </summary>
    Public Con As SqlClient.SqlConnection
    ''' <summary>
    ''' Credential tail of the connection string. Database_Open builds it and hands it to the attach
    ''' dialog.
    ''' </summary>
    Dim SqlString_1 As String

    ''' <summary>
    ''' Must run before any other member, because it stores the tools, error handler, colours and
    ''' credentials in AppGlobals2, which every query method reads. Database_Name is stored in both
    ''' AppGlobals2.ServerName and db_Name.
    ''' </summary>
    Sub New(ByVal Database_Name As String, ByVal Database_UserName As String, ByVal Database_Password As String, ByVal RALVELIN_Public As Poblic, ByVal RALVELIN_Error_obj As RALVELIN_Error, Optional ByVal ConectionTimeOut As Integer = 300, Optional ByVal IS_Server As Boolean = False)
        MyBase.New()
        AppGlobals2.PublicTools = RALVELIN_Public
        AppGlobals2.ErrorHandler = RALVELIN_Error_obj
        AppGlobals2.PrimaryColor = RALVELIN_Public.Form_Back_Color
        AppGlobals2.SecondaryColor = RALVELIN_Public.CMD_Back_Color
        AppGlobals2.ErrorDirectory = RALVELIN_Public.Dir_Error
        AppGlobals2.ServerName = Database_Name
        AppGlobals2.DatabaseUser = Database_UserName
        AppGlobals2.DatabasePassword = Database_Password

        Me.db_Name = Database_Name
        Me.db_UserName = Database_UserName
        Me.db_Password = Database_Password
        Me.IS_Server = IS_Server
        Me.ConectionTimeOut = ConectionTimeOut
    End Sub

    ''' <summary>
    ''' Delegates opening to the frm_ST_Open form. res starts False and is returned as it stands
    ''' once the form's constructor returns, so a True result can only come through that
    ''' constructor's argument. HandleDataError and Error_Data_SQL call this overload to reconnect,
    ''' and its result decides whether they retry.
    ''' </summary>
    Public Function Database_Open(ByVal dbDataBase As String, ByVal xDbs_File As String, ByVal xDbs_Dir As String) As Boolean
        Dim res As Boolean
        Dim Frm As Form = New frm_ST_Open(Me, dbDataBase, xDbs_File, xDbs_Dir, res)
        Return res
    End Function
    ''' <summary>
    ''' Opens Con on db_ServerName and dbDataBase with SQL authentication and pooling. The loop
    ''' retries after a successful attach or after a new server is chosen. An empty or Nothing
    ''' database name returns False at once. Only SqlException is caught, so any other exception
    ''' reaches the caller.
    ''' </summary>
    Public Function Database_Open(ByVal dbDataBase As String, ByVal xDbs_File As String, ByVal xDbs_Dir As String, ByVal IS_Form As Boolean, Optional ByVal MeForm As Form = Nothing) As Boolean
        If dbDataBase = Nothing Then Return False
        Dim is_Insert As Boolean
        Do
            Try
                Dim Dir_DB_REFR As String = db_Patch + xDbs_Dir + xDbs_File + ".DB"
                SqlString_1 = ";Pooling=True;User ID=" + db_UserName + ";Password=" + db_Password + ";"
                ' The same string is kept in AppGlobals2.DefaultServer. For example, server SRV,
                ' database Acc, user u and password p give "Data Source=SRV;Initial
                ' Catalog=Acc;Pooling=True;User ID=u;Password=p;".
                AppGlobals2.DefaultServer = "Data Source=" & db_ServerName & ";Initial Catalog=" & dbDataBase & SqlString_1
                Con = New SqlClient.SqlConnection(AppGlobals2.DefaultServer)
                Con.Open()
                AppGlobals2.PublicTools.Connection = Con
                Db_FileName = xDbs_File
                db_Name = dbDataBase
                ' is_Insert is set only after an attach in an earlier pass, so KBDFA maintenance
                ' runs once on a freshly attached database and never on ordinary opens.
                If is_Insert Then KBDFA()
                Return True
            Catch ex As SqlException
                ' When the database cannot be opened, the attach dialog gets one chance. On
                ' success the loop opens again with is_Insert set; otherwise the open fails.
                If ex.Number = 4060 And Left(ex.Message, 20) = "Cannot open database" Then
                    If MDL_Atach_DataBase(dbDataBase, xDbs_File, xDbs_Dir) Then
                        is_Insert = True
                        Continue Do
                    Else
                        Return False
                    End If
                ElseIf Left(ex.Message, 50) = Left("an error has occurred while establishing a connection to the SQL Server", 50) Then
                    ' When the connection cannot be established, the user is asked and the server
                    ' dialog must return OK. The AppGlobals2 settings are then written to DB.DB in
                    ' the order server, user, encrypted password, path, database name, which is
                    ' the order Dir_Server splits back. Dir_Server(-1) reloads the db_ fields
                    ' before the loop retries. An empty ReportTemplate ends with False instead.
                    If AppGlobals2.ErrorHandler.MDL_MsgBox("قادر به اتصال به سرور نیستم ؟ آیا امکان انتخاب سرور جدید میباشد ؟ ", RALVELIN_Error.Noe_Msgbox.Question, "", RALVELIN_Error.Noe_Button.Yes_No) <> MsgBoxResult.Yes Then
                        Return False
                    End If
                    Dim Frm_Server_ As New frm_ST_Server
                    If Not Frm_Server_.ShowDialog = System.Windows.Forms.DialogResult.OK Then Return False
                    Dim tmpENDB As String = AppGlobals2.PublicTools.Mdl_EncryptStr(AppGlobals2.DatabasePassword, AppGlobals2.RegistryKeyName)
                    If Not AppGlobals2.ReportTemplate = "" Then
                        FileOpen(50, Dir_Database & "DB.DB", OpenMode.Output)
                        WriteLine(50, AppGlobals2.ReportTemplate, AppGlobals2.DatabaseUser, tmpENDB, AppGlobals2.DefaultTable, Trim(AppGlobals2.ServerName))
                        FileClose(50)
                        Dim ID_Server As Integer = -1
                        Dir_Server(ID_Server)
                        Continue Do
                    Else
                        Return False
                    End If
                Else
                    ' Any other SQL error is shown through Error_Box_SQL and ends the attempt with
                    ' False.
                    AppGlobals2.ErrorHandler.Error_Box_SQL(ex, MeForm, True, "DB", Nothing)
                    Return False
                End If
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Returns True only when the attach dialog closes with DialogResult.Yes. The dialog receives
    ''' the server, path and credential suffix it needs to build its own connection.
    ''' </summary>
    Public Function MDL_Atach_DataBase(ByVal aDbName As String, ByVal xDbs_File As String, ByVal xDbs_Dir As String) As Boolean
        Dim Frm_Atch As New frm_ST_Atach(Me, aDbName, xDbs_File, xDbs_Dir, db_Patch, db_ServerName, Me.SqlString_1)
        Dim s As DialogResult = Frm_Atch.ShowDialog
        If s = Windows.Forms.DialogResult.Yes Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Fills db_dataSet under the table name Name_Adabtor, which defaults to "DB". The command is
    ''' rebuilt inside the loop so that a retry after a reconnect uses the new Con. The loop repeats
    ''' for as long as HandleDataError returns True.
    ''' </summary>
    Public Function Open_Data(ByVal Meform As System.Windows.Forms.Form, ByVal db_dataSet As System.Data.DataSet, ByVal queryString As String, Optional ByRef db_Adaptor As SqlDataAdapter = Nothing, Optional ByVal Name_Adabtor As String = "DB") As Boolean
        Do
            Dim dbAdaptor As New SqlDataAdapter
            dbAdaptor.SelectCommand = New SqlClient.SqlCommand(AppGlobals2.PublicTools.ConvertCharArabicToPersian(queryString), Con)
            dbAdaptor.SelectCommand.CommandTimeout = ConectionTimeOut
            Try
                dbAdaptor.Fill(db_dataSet, Name_Adabtor)
                dbAdaptor.Dispose()
                Return True
            Catch ex As Exception
                If HandleDataError(Meform, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

    ''' <summary>
    ''' Returns Nothing on failure and a possibly empty table on success, so callers can tell "no
    ''' rows" from an error. Passing True selects the DataTable overload with the error box switched
    ''' on.
    ''' </summary>
    Public Function ExecuteDataTable(ByVal SqlString As String) As DataTable
        Dim dt As New DataTable
        If Open_Data(Nothing, dt, SqlString, True) Then Return dt
        Return Nothing
    End Function
    ''' <summary>
    ''' Same flow as the DataSet overload, but it fills db_Table directly, adding rows to whatever
    ''' the table already holds. IS_Error_Box is forwarded so callers can silence the message.
    ''' </summary>
    Public Function Open_Data(ByVal Meform As System.Windows.Forms.Form, ByVal db_Table As System.Data.DataTable, ByVal queryString As String, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Do
            Dim dbAdaptor As New SqlDataAdapter
            dbAdaptor.SelectCommand = New SqlClient.SqlCommand(AppGlobals2.PublicTools.ConvertCharArabicToPersian(queryString), Con)
            dbAdaptor.SelectCommand.CommandTimeout = ConectionTimeOut
            Try
                dbAdaptor.Fill(db_Table)
                dbAdaptor.Dispose()
                Return True
            Catch ex As Exception
                If HandleDataError(Meform, ex, IS_Error_Box) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Parameterised variant used by Find_Data, Find_Dual_Data_Param and Find_Trkrari; Params may
    ''' be Nothing. Each failed pass first appends the query and parameters to the debug files
    ''' through Debug_SQL, then lets HandleDataError decide on a retry, so a retried failure is
    ''' logged once per pass.
    ''' </summary>
    Public Function Open_Data(ByVal MeForm As Form, ByVal db_Table As DataTable, ByVal queryString As String, ByVal Params() As RALVELIN_Parametr, Optional ByVal IS_Error_Box As Boolean = True) As Boolean

        Do
            Try
                Dim MyComm As New SqlClient.SqlCommand
                MyComm.CommandType = CommandType.Text
                MyComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian(queryString)
                Dim Adp As SqlDataAdapter
                If Params IsNot Nothing Then
                    For Each exPc As RALVELIN_Parametr In Params
                        MyComm.Parameters.Add(exPc.To_SQL_Paramter)
                    Next
                End If
                MyComm.Connection = Con
                Adp = New SqlDataAdapter(MyComm)
                Adp.SelectCommand.CommandTimeout = ConectionTimeOut
                Adp.Fill(db_Table)
                Adp.Dispose()
                Return True
            Catch ex As Exception
                Debug_SQL(queryString, Params)
                If HandleDataError(MeForm, ex, IS_Error_Box) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Generic DataSet version. Unlike the DataTable overload, it needs a non-Nothing Params array
    ''' because the For Each runs without a check; a Nothing array lands in the Catch, is reported,
    ''' and returns False. Errors always use the default message-box setting.
    ''' </summary>
    Public Function Open_Data(Of T As RALVELIN_Parametr)(ByVal MeForm As Form, ByVal db_Table As DataSet, ByVal queryString As String, ByVal Params() As T, Optional ByVal Name_Adabtor As String = "DB") As Boolean

        Do
            Try
                Dim MyComm As New SqlClient.SqlCommand
                MyComm.CommandType = CommandType.Text
                MyComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian(queryString)
                For Each exPc As RALVELIN_Parametr In Params
                    MyComm.Parameters.Add(exPc.To_SQL_Paramter)
                Next
                MyComm.Connection = Con
                Dim Adp As New SqlDataAdapter(MyComm)
                Adp.SelectCommand.CommandTimeout = ConectionTimeOut
                Adp.Fill(db_Table, Name_Adabtor)
                Return True
            Catch ex As Exception
                Debug_SQL(queryString, Params)
                If HandleDataError(MeForm, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

    ''' <summary>
    ''' Deletes rows of NameTable whose NameField equals Val_Data, after an optional confirmation.
    ''' When Matn is empty, a default prompt containing Val_Data is used. A No answer returns False
    ''' before any SQL runs, and because the prompt sits inside the loop, a retry after a reconnect
    ''' asks again.
    ''' </summary>
    Public Function MsgBox_Delete(ByVal MeForm As System.Windows.Forms.Form, ByVal NameTable As String, ByVal NameField As String, ByVal Val_Data As String, Optional ByVal AndSql As String = "", Optional ByVal Matn As String = "", Optional ByVal is_MsgBox As Boolean = True, Optional ByVal IS_IN_SQL As Boolean = False) As Boolean
        Do
            If Matn = Nothing Then Matn = "آیا از حذف رکورد با کد -" & Val_Data & "-  مطمئن هستید"
            If is_MsgBox Then If AppGlobals2.ErrorHandler.MDL_MsgBox(Matn, RALVELIN_Error.Noe_Msgbox.Warning, "", RALVELIN_Error.Noe_Button.Yes_No) <> MsgBoxResult.Yes Then Return False
            Try
                Dim myComm As New SqlCommand
                ' With IS_IN_SQL False, the value travels as the string parameter @Val_Data; with
                ' True, it is written into the SQL text as is. AndSql is appended right after the
                ' condition and must start with its own operator. For example, table "tblA", field
                ' "Code" and AndSql " and Kind=2" give "delete from tblA where Code = @Val_Data
                ' and Kind=2".
                If IS_IN_SQL = False Then
                    myComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian("delete from " & NameTable & " where " & NameField & " = @Val_Data" & AndSql)
                    myComm.Parameters.AddWithValue("@Val_Data", If(AppGlobals2.PublicTools.ConvertCharArabicToPersian(If(Val_Data, "")), ""))
                Else
                    myComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian("delete from " & NameTable & " where " & NameField & " = " & Val_Data & AndSql)
                End If
                myComm.Connection = Con
                myComm.CommandTimeout = ConectionTimeOut
                myComm.ExecuteNonQuery()
                ' The log entry reads MeForm.Text, so MeForm must not be Nothing; the delete has
                ' already run when this line executes.
                AppGlobals2.PublicTools.User_Log(User.ZS_User_Log.Delete, Val_Data, MeForm.Text & "," & NameTable)
                Return True
            Catch ex As Exception
                If HandleDataError(MeForm, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Runs strSql as a non-query with the standard reconnect-and-retry handling; only the success
    ''' flag comes back.
    ''' </summary>
    Public Function SaveNewData(ByVal MeForm As System.Windows.Forms.Form, ByVal strSql As String, ByVal Mode_New As Boolean) As Boolean
        Do
            Dim myComm As New SqlCommand
            Try
                myComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian(strSql)
                myComm.Connection = Con
                myComm.CommandTimeout = ConectionTimeOut
                myComm.ExecuteNonQuery()
                Mode_New = True
                Return True
            Catch ex As Exception
                If HandleDataError(MeForm, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Column 0 of each row becomes an item. When a second column exists, its values are chained
    ''' into Tag: rows (Red,3) and (Blue,7) give items Red and Blue with Tag "3,7,". Tag is reset on
    ''' every call, so it lines up with item positions only when Cleare_All clears the list or the
    ''' box starts empty.
    ''' </summary>
    Public Function FillComboBox(ByVal Meform As Form, ByVal Combox As System.Windows.Forms.ComboBox, ByVal Sqlcom As String, Optional ByVal Cleare_All As Boolean = False, Optional ByVal Selectd_Index As Integer = -1) As Boolean
        Do
            Try
                Dim myDataSet1 As New DataSet
                Dim i As Integer
                ' The return value is not checked. A failed load leaves the DataSet with no
                ' tables, and Tables(0) then throws into the Catch below.
                Open_Data(Meform, myDataSet1, Sqlcom)
                Combox.Tag = Nothing
                If Cleare_All Then Combox.Items.Clear()
                For i = 0 To myDataSet1.Tables(0).Rows.Count - 1
                    Combox.Items.Add(myDataSet1.Tables(0).Rows(i).Item(0).ToString())
                    If myDataSet1.Tables(0).Columns.Count > 1 Then Combox.Tag &= myDataSet1.Tables(0).Rows(i).Item(1).ToString & ","
                Next i
                ' The selection is applied only when the index exists. For example, 2 with three
                ' items selects the third item, while 2 with two items changes nothing.
                If Selectd_Index > -1 AndAlso Combox.Items.Count > Selectd_Index Then Combox.SelectedIndex = Selectd_Index
                Return True
            Catch ex As Exception
                If HandleDataError(Meform, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Runs a statement on Con, or on _Con when one is supplied, with the shared retry handling.
    ''' isMSGError is forwarded as the error-box switch. The transaction helpers and the maintenance
    ''' routines below all go through this method.
    ''' </summary>
    Public Function Sql_Command(ByVal MeForm As System.Windows.Forms.Form, ByVal strSql As String, Optional ByVal isMSGError As Boolean = True, Optional ByRef xError As String = "", Optional ByVal _Con As SqlClient.SqlConnection = Nothing) As Boolean

        Do
            Dim myComm As New SqlCommand

            myComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian(strSql)
            myComm.CommandTimeout = ConectionTimeOut
            If _Con Is Nothing Then
                myComm.Connection = Con
            Else
                myComm.Connection = _Con
            End If
            Try
                myComm.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                If HandleDataError(MeForm, ex, isMSGError) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

    ''' <summary>
    ''' The transaction helpers send T-SQL to the session behind Con, so begin, save, commit and
    ''' rollback must all run on that same open connection. A reconnect that replaces Con starts a
    ''' new session with no open transaction. Each helper uses the name BT unless another is given.
    ''' </summary>
    Public Function Begin_Transaction(Optional ByVal Name_Trans As String = "BT") As Boolean
        Return Sql_Command(Nothing, "BEGIN TRANSACTION " & Name_Trans)
    End Function

    Public Function Commit_Transaction(Optional ByVal Name_Trans As String = "BT") As Boolean
        Return Sql_Command(Nothing, "COMMIT TRANSACTION " & Name_Trans)
    End Function

    Public Function Save_Transaction(Optional ByVal Name_Trans As String = "BT") As Boolean
        Return Sql_Command(Nothing, "SAVE TRANSACTION " & Name_Trans)
    End Function

    ''' <summary>
    ''' Logs the rollback through Error_Log before sending it. A savepoint name created by
    ''' Save_Transaction rolls back only to that point.
    ''' </summary>
    Public Function RollBack_Transaction(ByVal Meform As Object, ByVal Name_Trans As String) As Boolean
        AppGlobals2.ErrorHandler.Error_Log(Meform, "RollBack_Transaction", Name_Trans)
        Return Sql_Command(Nothing, "ROLLBACK TRANSACTION " & Name_Trans)
    End Function

    ''' <summary>
    ''' Without a name, the rollback undoes the whole open transaction.
    ''' </summary>
    Public Function RollBack_Transaction() As Boolean
        AppGlobals2.ErrorHandler.Error_Log(Nothing, "RollBack_Transaction", "RollBack_Transaction")
        Return Sql_Command(Nothing, "ROLLBACK TRANSACTION ")
    End Function

    ''' <summary>
    ''' Turns a SqlException into a retry decision for HandleDataError, where True means a reconnect
    ''' succeeded and the operation should repeat. Matching first uses the upper-cased message text,
    ''' then falls back to the error number. Every Return Nothing yields False, because Nothing
    ''' converts to False for Boolean.
    ''' </summary>
    Public Function Error_Data_SQL(ByVal Meform As Object, ByVal ErrorObj As SqlException, Optional ByVal isMSGError As Boolean = True, Optional ByVal ErrorSender As String = Nothing) As Boolean
        Select Case ErrorObj.Message.ToUpper
            ' Timeouts arrive in three message spellings. They are logged, and the result of
            ' reopening with the three-argument Database_Open becomes the retry flag.
            Case "ERROR [HY010] [MICROSOFT][SQLNCLI10]QUERY TIMEOUT EXPIRED", "QUERY TIMEOUT EXPIRED", "ERROR [01000] [MICROSOFT][SQLNCLI10]KILLED BY SERVER DUE TO QUERY TIMEOUT"
                AppGlobals2.ErrorHandler.Error_Log(ErrorObj, Meform, "sql error " & ErrorSender)
                Return Database_Open(db_Name, Db_FileName, "\")
            ' For a conflict between the two named collations, the user may choose to reconnect;
            ' declining returns False.
            Case "CANNOT RESOLVE THE COLLATION CONFLICT BETWEEN ""PERSIAN_100_CI_AI"" AND ""LATIN1_GENERAL_CI_AI"" IN THE EQUAL TO OPERATION."
                AppGlobals2.ErrorHandler.Error_Log(ErrorObj, Meform, "sql error " & ErrorSender)
                If AppGlobals2.ErrorHandler.MDL_MsgBox("مشکل در فونت سرور. آیا میخواهید در مجدد ارتباط شود.", RALVELIN_Error.Noe_Msgbox.Question, "", RALVELIN_Error.Noe_Button.Yes_No) = MsgBoxResult.Yes Then
                    Return Database_Open(db_Name, Db_FileName, "\")
                Else
                    Return Nothing
                End If
            Case Else
                Dim Str_ As String = ErrorObj.Message
                Select Case ErrorObj.Number
                    ' Shows the text between the first "(" and the next ")" of the message. Mid is
                    ' 1-based, so Mid_Ms + 2 is the character after "(". For "key (15).", Mid_Ms
                    ' is 4 and ")" is at 7, so Mid(Str_, 6, 2) gives "15". Without a "(", the
                    ' whole message is shown.
                    Case 2601, 2627
                        AppGlobals2.ErrorHandler.Error_Log(ErrorObj, Meform, "sql excute delete error " & ErrorSender)
                        Dim Re_Mesg As String = "عملیات مورد نظر غیر مجاز است.زیرا رکورد انتخاب شده در جای دیگری استفاده شده است." & vbCrLf
                        Dim Mid_Ms As Integer = Str_.IndexOf("(")
                        Dim Mid_Max As String = Str_
                        If Mid_Ms <> -1 And Len(Mid_Max) > Mid_Ms + 2 Then
                            Mid_Max = Mid(Str_, Mid_Ms + 2, Str_.IndexOf(")") - Mid_Ms - 1)
                        End If
                        Re_Mesg &= " کد اشاره شده در سطر :" & Mid_Max
                        AppGlobals2.ErrorHandler.MDL_MsgBox("مشکل تکرار کد در بانک اطلاعاتی " & " " & Re_Mesg, RALVELIN_Error.Noe_Msgbox.Error, "", RALVELIN_Error.Noe_Button.Yes_No)
                    ' Shows the sixth piece of the message split on double quotes; for example, 'a
                    ' "b" c "d" e "f"' gives f. This relies on the message holding at least five
                    ' quotes.
                    Case 547
                        AppGlobals2.ErrorHandler.Error_Log(ErrorObj, Meform, "sql delete error " & ErrorSender)
                        Dim Re_Mesg As String = "عملیات مورد نظر غیر مجاز است.زیرا رکورد انتخاب شده در جای دیگری استفاده شده است." & vbCrLf
                        Re_Mesg &= " آیتم انتخاب شده در بانک:" & Split(Str_, """")(5)
                        AppGlobals2.ErrorHandler.MDL_MsgBox("مشکل در استفاده مجدد نام  در بانک اطلاعاتی " & " " & Re_Mesg, RALVELIN_Error.Noe_Msgbox.Error, "", RALVELIN_Error.Noe_Button.Yes_No)
                    ' Yes runs the KBDFA maintenance. Either answer returns False, so the failed
                    ' operation is not repeated.
                    Case 9002
                        If AppGlobals2.ErrorHandler.MDL_MsgBox("خطا در گزارش کیری بانک در حال انجام میباشد. آیا میخواهید مجدد ارتباط شود.", RALVELIN_Error.Noe_Msgbox.Warning, "", RALVELIN_Error.Noe_Button.Yes_No) = MsgBoxResult.Yes Then
                            KBDFA()
                            Return Nothing
                        End If
                    Case Else
                        AppGlobals2.ErrorHandler.Error_Box_SQL(ErrorObj, Meform, isMSGError, "", ErrorSender)
                End Select

                If ErrorObj Is Nothing Then AppGlobals2.ErrorHandler.Error_Box_SQL(ErrorObj, Meform, isMSGError, "", ErrorSender)
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' Central error router for the loops in this class. It returns True only when a reconnect
    ''' through Database_Open succeeded, which tells the caller to repeat; every other path shows or
    ''' logs the error and returns False.
    ''' </summary>
    Private Function HandleDataError(ByVal Meform As Object, ByVal Err_Obj As Exception, Optional ByVal IS_Error_Box As Boolean = True, Optional ErrorSender As String = Nothing) As Boolean
        If Err_Obj Is Nothing Then
            AppGlobals2.ErrorHandler.Error_Box(Err_Obj, Meform, IS_Error_Box, "", ErrorSender)
        ElseIf TypeOf Err_Obj Is SqlException Then
            Return Error_Data_SQL(Meform, Err_Obj, IS_Error_Box, ErrorSender)
        ElseIf Err_Obj.Message.ToUpper = "QUERY TIMEOUT EXPIRED" Then
            AppGlobals2.ErrorHandler.Error_Log(Err_Obj, Meform, "sql error " & ErrorSender)
            Return Database_Open(db_Name, Db_FileName, "\")
        Else
            AppGlobals2.ErrorHandler.Error_Box(Err_Obj, Meform, IS_Error_Box, "", ErrorSender)
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the first cell of the first row as an Integer. No row gives 0, and after a failure
    ''' the False return also converts to 0. A NULL cell fails the Integer conversion and goes
    ''' through HandleDataError. The text is sent without ConvertCharArabicToPersian.
    ''' </summary>
    Public Function ExecuteScalar(ByVal MeForm As System.Windows.Forms.Form, ByVal SqlString As String) As Integer
        Do
            Try
                Dim C As New SqlCommand
                C.CommandType = CommandType.Text
                C.CommandText = SqlString
                C.CommandTimeout = ConectionTimeOut
                C.Connection = Con
                Return C.ExecuteScalar
            Catch ex As Exception
                If HandleDataError(MeForm, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Any error, including a closed connection, jumps to L0 and returns Nothing with no message
    ''' and no reconnect. The value passes through Null_Load, and the SQL is sent without
    ''' ConvertCharArabicToPersian.
    ''' </summary>
    Public Function Find_Data(ByVal Meform As System.Windows.Forms.Form, ByVal SqlString As String) As Object
        On Error GoTo L0
        Dim C As New SqlCommand
        C.CommandType = CommandType.Text
        C.CommandText = SqlString
        C.CommandTimeout = ConectionTimeOut
        C.Connection = Con
        Return AppGlobals2.PublicTools.Null_Load(C.ExecuteScalar)
L0:
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the first cell of the first row via Null_Load, or Nothing when the query fails or
    ''' returns no rows. Open_Data has already reported query errors with its retry handling; L0
    ''' only catches errors raised in this method.
    ''' </summary>
    Public Function Find_Data(ByVal Meform As System.Windows.Forms.Form, ByVal SqlString As String, ByVal Params() As RALVELIN_Parametr) As Object
        On Error GoTo L0
        Find_Data = Nothing
        Dim dt As New DataTable
        If Open_Data(Meform, dt, SqlString, Params, True) Then
            If dt Is Nothing Then Return Nothing
            If dt.Rows.Count > 0 Then Return AppGlobals2.PublicTools.Null_Load(dt.Rows(0)(0))
            Return Nothing
        End If
        Return Find_Data
L0:
        AppGlobals2.ErrorHandler.Error_Box(Err, Meform, "sql find error ", True, "")
        Return Find_Data
    End Function
    ''' <summary>
    ''' Returns column 0 of the first row and copies columns 1 to 5 into fld1 to fld5 when they
    ''' exist; arguments for missing columns stay as passed. For "select Name, Price, Qty", the
    ''' result is Name, fld1 is Price, fld2 is Qty, and fld3 to fld5 are untouched. With no rows,
    ''' nothing is assigned and Nothing is returned.
    ''' </summary>
    Public Function Find_Dual_Data_Param(ByVal Meform As System.Windows.Forms.Form, ByVal Params() As RALVELIN_Parametr, ByVal SqlString As String, Optional ByRef fld1 As Object = Nothing, Optional ByRef fld2 As Object = Nothing, Optional ByRef fld3 As Object = Nothing, Optional ByRef fld4 As Object = Nothing, Optional ByRef fld5 As Object = Nothing) As Object
        On Error GoTo L0
        Find_Dual_Data_Param = Nothing
        Dim dt As New DataTable
        If Open_Data(Meform, dt, SqlString, Params, True) Then
            With dt
                If .Rows.Count > 0 Then
                    Find_Dual_Data_Param = AppGlobals2.PublicTools.Null_Load(.Rows(0)(0))
                    If .Rows(0).Table.Columns.Count > 1 Then fld1 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(1))
                    If .Rows(0).Table.Columns.Count > 2 Then fld2 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(2))
                    If .Rows(0).Table.Columns.Count > 3 Then fld3 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(3))
                    If .Rows(0).Table.Columns.Count > 4 Then fld4 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(4))
                    If .Rows(0).Table.Columns.Count > 5 Then fld5 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(5))
                End If
            End With
        End If
        Return Find_Dual_Data_Param
L0:
        AppGlobals2.ErrorHandler.Error_Box(Err, Meform, "sql select error ", True, "")
        Return Find_Dual_Data_Param
    End Function
    ''' <summary>
    ''' Same as Find_Dual_Data_Param without parameters, loading through the DataTable Open_Data
    ''' overload with the error box on.
    ''' </summary>
    Public Function Find_Dual_Data(ByVal Meform As System.Windows.Forms.Form, ByVal SqlString As String, Optional ByRef fld1 As Object = Nothing, Optional ByRef fld2 As Object = Nothing, Optional ByRef fld3 As Object = Nothing, Optional ByRef fld4 As Object = Nothing, Optional ByRef fld5 As Object = Nothing) As Object
        On Error GoTo L0
        Find_Dual_Data = Nothing
        Dim dt As New DataTable
        If Open_Data(Meform, dt, SqlString, True) Then
            With dt
                If .Rows.Count > 0 Then
                    Find_Dual_Data = AppGlobals2.PublicTools.Null_Load(.Rows(0)(0))
                    If .Rows(0).Table.Columns.Count > 1 Then fld1 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(1))
                    If .Rows(0).Table.Columns.Count > 2 Then fld2 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(2))
                    If .Rows(0).Table.Columns.Count > 3 Then fld3 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(3))
                    If .Rows(0).Table.Columns.Count > 4 Then fld4 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(4))
                    If .Rows(0).Table.Columns.Count > 5 Then fld5 = AppGlobals2.PublicTools.Null_Load(.Rows(0)(5))
                End If
            End With
        End If
        Return Find_Dual_Data
L0:
        AppGlobals2.ErrorHandler.Error_Box(Err, Meform, "sql select error ", True, "")
        Return Find_Dual_Data
    End Function

    ''' <summary>
    ''' Returns the next free number: the maximum of Sql_Filde plus one, so a maximum of 41 gives
    ''' 42. When Val of the lookup is 0 (no rows or a maximum of 0), the sum is 1 and isMin replaces
    ''' it. A Sql_Table containing a space, such as "tblA where Kind=2", is used as written;
    ''' otherwise it is bracketed.
    ''' </summary>
    Public Function Max_Data(ByVal Meform As System.Windows.Forms.Form, ByVal Sql_Table As String, ByVal Sql_Filde As String, Optional ByVal isMin As Integer = 1) As Double

        Max_Data = Val(Find_Data(Meform, "select data = max([" & Sql_Filde & "] ) from " & If(Sql_Table.Contains(" "), Sql_Table, "[" & Sql_Table & "]")))
        Max_Data += 1
        If Max_Data = 1 Then Max_Data = isMin
    End Function
    ''' <summary>
    ''' Checks whether the number in TXT already exists in Name_Code. If it exists and the user
    ''' accepts, TXT gets Max_Data's next free code and the method returns False. If the user
    ''' declines, it returns True. Not found returns False. A code of 0 never reads as taken,
    ''' because a maximum of 0 looks like no match.
    ''' </summary>
    Public Function New_Find_Code(ByVal Meform As System.Windows.Forms.Form, ByRef TXT As TextBox, ByVal Name_Table As String, ByVal Name_Code As String) As Boolean

        If Val(Find_Data(Meform, "select max([" & Name_Code & "]) from [" & Name_Table & "] where [" & Name_Code & "] =" & Val(TXT.Text))) <> 0 Then
            If AppGlobals2.ErrorHandler.MDL_MsgBox("کد وارد شده قبلاً استفاده شده است. آیا کد مجاز میخواهید", RALVELIN_Error.Noe_Msgbox.Question, "هشدار", RALVELIN_Error.Noe_Button.Yes_No) = MsgBoxResult.Yes Then
                TXT.Text = Max_Data(Meform, Name_Table, Name_Code)
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Binds the query result to DGW and formats the optional cBed and cBes columns with thousands
    ''' separators, 0 for nulls, and fixed colours. DataSource is set to Nothing before the new
    ''' table is attached. The column indexes count the columns the grid generated from the table;
    ''' an index out of range ends in the Catch and returns False.
    ''' </summary>
    Public Function RENMENO(ByVal MeForm As System.Windows.Forms.Form, ByRef DGW As System.Windows.Forms.DataGridView, ByVal SqlStr_RENMENO As String, Optional ByVal cBed As Integer = -1, Optional ByVal cBes As Integer = -1) As Boolean
        Try
            Dim xTmp As New DataTable
            If Not Open_Data(MeForm, xTmp, AppGlobals2.PublicTools.ConvertCharArabicToPersian(SqlStr_RENMENO), True) Then Return False
            DGW.DataSource = Nothing
            DGW.DataSource = xTmp
            If cBed <> -1 Then
                DGW.Columns(cBed).DefaultCellStyle.NullValue = 0
                DGW.Columns(cBed).DefaultCellStyle.Format = "###,#0"
                DGW.Columns(cBed).DefaultCellStyle.ForeColor = Drawing.ColorTranslator.FromWin32(10030603)
            End If
            If cBes <> -1 Then
                DGW.Columns(cBes).DefaultCellStyle.NullValue = 0
                DGW.Columns(cBes).DefaultCellStyle.Format = "###,#0"
                DGW.Columns(cBes).DefaultCellStyle.ForeColor = Drawing.ColorTranslator.FromWin32(164)
            End If
            Return True
        Catch ex As Exception
            AppGlobals2.ErrorHandler.Error_Box(ex, MeForm, True, "sql excute RENMENO error ", Nothing)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads connection settings from DB.DB into the db_ fields and AppGlobals2. Each line holds
    ''' server, user, encrypted password, path and database name, separated by commas, with quotes
    ''' stripped, so a field must not contain a comma. With several lines and ID_Server -1,
    ''' frm_Select_Server is created with the lines and ID_Server; if ID_Server is still -1
    ''' afterwards, the first line is used.
    ''' </summary>
    Public Function Dir_Server(Optional ByRef ID_Server As Integer = -1) As Boolean
        Dim ln As Integer
        Dim str() As String
        Dim ServerName As String
        Dim txt() As String
        On Error GoTo L1
L0:
        FileOpen(100, Dir_Database & "DB.DB", OpenMode.Input)
        ReDim txt(0)
        Do While Not EOF(100)
            ReDim Preserve txt(ln)
            txt(ln) = Replace(LineInput(100), """", "")
            ln += 1
        Loop
        FileClose(100)
        If ln > 1 And ID_Server = -1 Then
            Dim Frm_Select As New frm_Select_Server(txt, ID_Server)
        End If
        If ID_Server = -1 Then
            str = Split(txt(0), ",")
        Else
            str = Split(txt(ID_Server), ",")
        End If

        ServerName = str(0)
        db_UserName = str(1)
        db_Password = str(2)
        db_Patch = str(3)
        db_Name = str(4)
        ' The stored password is decrypted with RegistryKeyName, the same key used when DB.DB is
        ' written.
        db_Password = AppGlobals2.PublicTools.Mdl_DecryptStr(db_Password, AppGlobals2.RegistryKeyName)
        db_ServerName = Trim(ServerName)
        AppGlobals2.ReportTemplate = db_ServerName
        AppGlobals2.DatabaseUser = db_UserName
        AppGlobals2.DatabasePassword = db_Password
        AppGlobals2.ReportTemplate = db_ServerName
        AppGlobals2.DefaultTable = db_Patch
        AppGlobals2.ServerName = db_Name

        ' Only the host part before "\" is compared. ".\SRV" and "(local)" count as local, while
        ' "HOST2\SRV" counts as local only on a machine named HOST2, compared without case.
        Dim tmpSer() As String = Split(Trim(ServerName), "\", -1)

        IS_Server = False
        If tmpSer(0).ToUpper = My.Computer.Name.ToUpper Or tmpSer(0) = "." Or tmpSer(0) = "(local)" Or tmpSer(0) = "127.0.0.1" Then IS_Server = True
        Return True
L1:
        ' Only error numbers 53 and 62 lead to recovery; any other error is shown and returns
        ' False. Recovery takes settings from DB2.DB, which holds server, user, password and path
        ' but no database name, so db_Name keeps its current value. When DB2.DB is missing, the
        ' settings come from the server dialog. They are then rewritten to DB.DB and read again
        ' from L0.
        If Err.Number = 53 Or Err.Number = 62 Then
            If My.Computer.FileSystem.FileExists(Dir_Database & "DB2.DB") Then
                FileOpen(200, Dir_Database & "DB2.DB", OpenMode.Input)
                Input(200, ServerName)
                Input(200, db_UserName)
                Input(200, db_Password)
                Input(200, db_Patch)
                FileClose(200)
                db_Password = AppGlobals2.PublicTools.Mdl_DecryptStr(db_Password, AppGlobals2.RegistryKeyName)
                db_ServerName = Trim(ServerName)
                AppGlobals2.ReportTemplate = db_ServerName
                AppGlobals2.DatabaseUser = db_UserName
                AppGlobals2.DatabasePassword = db_Password
                AppGlobals2.ReportTemplate = db_ServerName
                AppGlobals2.DefaultTable = db_Patch
                AppGlobals2.ServerName = db_Name
            Else
                Dim Frm_Server_ As New frm_ST_Server
                If Frm_Server_.ShowDialog <> Windows.Forms.DialogResult.OK Then Return False
            End If

            Dim tmpENDB As String = AppGlobals2.PublicTools.Mdl_EncryptStr(AppGlobals2.DatabasePassword, AppGlobals2.RegistryKeyName)
            If Not AppGlobals2.ReportTemplate = "" Then
                FileOpen(50, Dir_Database & "DB.DB", OpenMode.Output)
                WriteLine(50, AppGlobals2.ReportTemplate, AppGlobals2.DatabaseUser, tmpENDB, AppGlobals2.DefaultTable, Trim(AppGlobals2.ServerName))
                FileClose(50)
                GoTo L0
            End If

            Return False
        End If
        AppGlobals2.ErrorHandler.Error_Box(Err, Nothing, "", True, "")
        Return False
    End Function
    ''' <summary>
    ''' Maintenance that runs after a database is attached and from the error-9002 branch. The order
    ''' matters. Temporary views and tables are removed while the session is still in the
    ''' application database. FORCED then moves the session to master. SHIRINK brings the database
    ''' back online and returns to it. Only SHIRINK's result is returned, because the earlier
    ''' results are overwritten.
    ''' </summary>
    Public Function KBDFA() As Boolean
        KBDFA = Delete_TMP_View()
        KBDFA = Delete_TMP_Table()
        KBDFA = FORCED()
        KBDFA = SHIRINK()
        Return KBDFA
    End Function
    Public Function Delete_TMP_View() As Boolean
        Return Sql_Command(Nothing, "Exec prc_DelTmpViews")
    End Function
    Public Function Delete_TMP_Table() As Boolean
        Return Sql_Command(Nothing, "Exec prc_DelTmpTbl")
    End Function
    Public Function FORCED() As Boolean
        ' USE master in this batch keeps the session in master for the next two calls, which is
        ' where sp_procoption registers startup procedures. The database goes offline with open
        ' transactions rolled back.
        FORCED = Sql_Command(Nothing, "USE master ALTER DATABASE " & db_Name & " SET OFFLINE WITH ROLLBACK IMMEDIATE")
        FORCED = Sql_Command(Nothing, "exec sp_procoption prc_restart_tbl_Identity, 'startup', 'true'")
        FORCED = Sql_Command(Nothing, "exec sp_procoption prc_refresh_DB, 'startup', 'true'")
        Return FORCED
    End Function
    ''' <summary>
    ''' Single batch that runs in master after FORCED. It brings db_Name online, switches to it,
    ''' shrinks the database and files 1 and 2, clears clean buffers, and reopens the database to
    ''' multiple users.
    ''' </summary>
    Public Function SHIRINK() As Boolean
        Dim sSql As String = ""
        sSql &= "ALTER DATABASE " & db_Name & " SET ONLINE USE " & db_Name & " "
        sSql &= "dbcc shrinkdatabase(0) "
        sSql &= "DBCC DROPCLEANBUFFERS WITH NO_INFOMSGS "
        sSql &= "dbcc shrinkfile (1) "
        sSql &= "dbcc shrinkfile (2) "
        sSql &= "ALTER DATABASE " & db_Name & " SET MULTI_USER WITH ROLLBACK IMMEDIATE"
        Return Sql_Command(Nothing, sSql)
    End Function
    ''' <summary>
    ''' Builds a fixed showplan-shaped XML document and opens it with sp_xml_preparedocument. It
    ''' then selects the distinct Index attributes under RelOp/IndexScan nodes and releases the
    ''' handle in the same batch. Because it runs through Sql_Command's ExecuteNonQuery, the
    ''' selected rows are discarded and only success or failure is returned.
    ''' </summary>
    Public Function ExecuteSetupScript() As Boolean
        Dim Str As String = ""
        Str &= " Declare @queryPlanXml XML"
        Str &= " Declare @xmlhandle Int"
        Str &= " SET @queryPlanXml = CONVERT(XML,'<ShowPlanXML xmlns=""http://schemas.microsoft.com/sqlserver/2004/07/showplan"" Version=""0.2"" Build=""8.00.2305"">"
        Str &= "				<BatchSequence><Batch><Statements>"
        Str &= "					<QueryPlan Reason =""Cost"">"
        Str &= "						<RelOp><Hash>"
        Str &= "								<RelOp><Concat>"
        Str &= "										<RelOp><Top>"
        Str &= "												<RelOp><IndexScan>"
        Str &= "														<NestedLoop>"
        Str &= "														</NestedLoop>"
        Str &= "												</IndexScan></RelOp>"
        Str &= "										</Top></RelOp>"
        Str &= "										<RelOp><Sort>"
        Str &= "												<RelOp><IndexScan>"
        Str &= "														<NestedLoop>"
        Str &= "														</NestedLoop>"
        Str &= "												</IndexScan></RelOp>"
        Str &= "										</Sort></RelOp>"
        Str &= "							</Concat></RelOp>"
        Str &= "								<RelOp><Concat>"
        Str &= "										<RelOp><Top>"
        Str &= "												<RelOp><IndexScan>"
        Str &= "														<NestedLoop>"
        Str &= "														</NestedLoop>"
        Str &= "												</IndexScan></RelOp>"
        Str &= "										</Top></RelOp>"
        Str &= "										<RelOp><Sort>"
        Str &= "												<RelOp><IndexScan>"
        Str &= "														<NestedLoop>"
        Str &= "														</NestedLoop>"
        Str &= "												</IndexScan></RelOp>"
        Str &= "										</Sort></RelOp>"
        Str &= "				</Concat></RelOp></Hash></RelOp>"
        Str &= "				</QueryPlan>"
        Str &= "				</Statements></Batch></BatchSequence></ShowPlanXML>')"

        Str &= "				exec sp_xml_preparedocument @xmlhandle output, @queryPlanXml"
        Str &= "				SELECT DISTINCT	"
        Str &= "		object = x.QueryPlan.value('(RelOp/IndexScan/Object)[1]/@Index','SysName') "
        Str &= "	FROM		@queryPlanXml.nodes('//RelOp/IndexScan') as x(QueryPlan) "
        Str &= "	ORDER BY 	object asc "
        Str &= "		exec sp_xml_removedocument @xmlhandle"
        Return Sql_Command(Nothing, Str)

    End Function
    ''' <summary>
    ''' Executes a command the caller prepared, including its connection and timeout. A retry after
    ''' a reconnect reuses the same command object, so its Connection stays whatever the caller set.
    ''' </summary>
    Public Function _Save_Command(ByVal MeForm As System.Windows.Forms.Form, ByRef myComm As SqlClient.SqlCommand) As Boolean
        Do
            Try
                myComm.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                If HandleDataError(MeForm, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Drops Name_Table only when sysobjects lists a user table (xtype 'u') with that name, so a
    ''' missing table is not an error.
    ''' </summary>
    Public Function Delete_Table_TMP(ByVal MeForm As System.Windows.Forms.Form, ByVal Name_Table As String) As Boolean
        Return ExecuteNonquery(MeForm, "If exists (select * from sysobjects where name='" & Name_Table & "' and xtype='u' )" & " Drop Table " & Name_Table)
    End Function

    Public Function ExecuteNonquery(ByVal MeForm As System.Windows.Forms.Form, ByVal CommandText As String) As Boolean
        Do
            Try
                Dim myComm As New SqlClient.SqlCommand
                myComm.CommandType = CommandType.Text
                myComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian(CommandText)
                myComm.CommandTimeout = ConectionTimeOut
                myComm.Connection = Con
                myComm.ExecuteNonQuery()
                Return True
            Catch ex As Exception

                If HandleDataError(MeForm, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    ''' <summary>
    ''' Each SqlParameter is cloned because a parameter can belong to only one
    ''' SqlParameterCollection. Adding the caller's objects directly would throw, since they already
    ''' belong to Params.
    ''' </summary>
    Public Function ExecuteNonquery(ByVal MeForm As System.Windows.Forms.Form, ByVal CommandText As String, ByVal CommandType As CommandType, ByVal Params As SqlParameterCollection) As Boolean
        Do
            Try
                Dim myComm As New SqlCommand
                myComm.CommandType = CommandType
                myComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian(CommandText)
                For Each exSpc As SqlParameter In Params
                    myComm.Parameters.Add(CType(exSpc, ICloneable).Clone())
                Next
                myComm.CommandTimeout = ConectionTimeOut
                myComm.Connection = Con

                myComm.ExecuteNonQuery()
                Return True
            Catch ex As Exception

                If HandleDataError(MeForm, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function
    Public Function ExecuteNonquery(ByVal MeForm As System.Windows.Forms.Form, ByVal CommandText As String, ByVal CommandType As CommandType, ByVal Params() As RALVELIN_Parametr, Optional ByVal IS_Error_Box As Boolean = True, Optional ByRef ID_IDENTITY As Long = Nothing) As Boolean
        Do
            Try
                Dim myComm As New SqlCommand
                myComm.CommandType = CommandType
                myComm.CommandText = AppGlobals2.PublicTools.ConvertCharArabicToPersian(CommandText) & If(CommandType = CommandType.Text, vbCrLf & "SELECT SCOPE_IDENTITY();", "")
                If Params IsNot Nothing Then
                    For Each exSpc As RALVELIN_Parametr In Params
                        myComm.Parameters.Add(exSpc.To_SQL_Paramter)
                    Next
                End If

                myComm.CommandTimeout = ConectionTimeOut
                myComm.Connection = Con
                ID_IDENTITY = AppGlobals2.PublicTools.Null_Load(myComm.ExecuteScalar)
                Return True
            Catch ex As Exception
                Debug_SQL(CommandText, Params)
                If HandleDataError(MeForm, ex, IS_Error_Box) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

    ''' <summary>
    ''' xPa itself must not be Nothing, because its Params are read before the Try; an empty
    ''' collection sends no parameters. The SQL text skips ConvertCharArabicToPersian, but VarChar
    ''' and NVarChar values are still converted in To_SQL_Paramter.
    ''' </summary>
    Public Function ExecuteNonquery(ByVal MeForm As Form, ByVal CommandText As String, ByVal xPa As RALVELIN_ParametrCollection, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Do
            Dim Params() As RALVELIN_Parametr = xPa.Params
            Try
                Dim myComm As New SqlCommand
                myComm.CommandType = CommandType.Text
                myComm.CommandText = CommandText
                If Params IsNot Nothing Then
                    For Each exSpc As RALVELIN_Parametr In Params
                        myComm.Parameters.Add(exSpc.To_SQL_Paramter)
                    Next
                End If

                myComm.CommandTimeout = ConectionTimeOut
                myComm.Connection = Con
                myComm.ExecuteNonQuery()
                Return True
            Catch ex As Exception
                Debug_SQL(CommandText, Params)
                If HandleDataError(MeForm, ex, IS_Error_Box) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

    Public Sub Debug_SQL(ByVal CommandText As String, ByVal Params() As RALVELIN_Parametr)
        Try
            If Params Is Nothing Then Exit Sub
            Dim Dir_DB_Com As String = My.Application.Info.DirectoryPath & "\" & "Debug_DB_COM.TXT"
            Dim Dir_DB_Com_str As String = My.Application.Info.DirectoryPath & "\" & "Debug_DB_COM_str.TXT"

            FileOpen(98, Dir_DB_Com_str, OpenMode.Append)
            FileOpen(99, Dir_DB_Com, OpenMode.Append)
            WriteLine(99, DateAndTime.Now)
            WriteLine(98, CommandText)
            WriteLine(99, CommandText)
            For Each Prm As RALVELIN_Parametr In Params
                Dim Val As Object = AppGlobals2.PublicTools.Null_Load(Prm.Value)
                If Val Is Nothing Then Val = ""
                WriteLine(99, Prm.DataType & "---" & Prm.ParametrName & "->" & Val.ToString)
                WriteLine(98, "set @" & Prm.ParametrName & " = " & Prm.DataType.ToString & "('" & Val.ToString & "')")
            Next
        Catch ex As Exception
            FileClose(98)
            FileClose(99)
        Finally
            FileClose(98)
            FileClose(99)
        End Try
    End Sub
        

    ''' <summary>
    ''' Checks whether Txt is used by a row other than the one whose code is Value. If unused, it
    ''' returns True. If used, it offers Max_Data's next code: Yes replaces Txt and returns True, No
    ''' returns False. For example, Txt "15", Value 12, an existing 15 and a maximum of 40 proposes
    ''' 41. When Txt equals Value, the condition cannot match and True is returned.
    ''' </summary>
    Public Function Get_Code_Tekrar(ByVal Meform As Form, ByRef Txt As String, ByVal Name_Table As String, ByVal Name_Column As String, ByVal Value As Long) As Boolean
        Dim Vll As Long = Val(Find_Data(Meform, "select max([" & Name_Column & "]) from [" & Name_Table & "] where [" & Name_Column & "] =" & Val(Txt) & " and [" & Name_Column & "] <> " & Value))
        If Vll = 0 Then Return True
        Vll = Max_Data(Meform, Name_Table, Name_Column)
        If AppGlobals2.ErrorHandler.MDL_MsgBox("کد وارد شده '" & Txt & "' قبلاً استفاده شده است. آیا کد مجاز '" & Vll & "' میخواهید", RALVELIN_Error.Noe_Msgbox.Question, Meform.Text, RALVELIN_Error.Noe_Button.Yes_No) = MsgBoxResult.Yes Then
            Txt = Vll
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Warns when Fild_Data already appears in Fild_Name on rows whose Name_Code differs from
    ''' Code_Data. A True result means stop and False means continue. Blank text skips the check and
    ''' returns False, and a failed query returns True.
    ''' </summary>
    Public Function Find_Trkrari(ByVal Meform As System.Windows.Forms.Form, ByVal Name_Table As String, ByVal Name_Code As String, ByVal Code_Data As Long, ByVal Fild_Name As String, ByVal Fild_Data As String) As Boolean
        If Trim(Fild_Data) = "" Then Return False
        If Fild_Data = " " Then Return False
        Dim data_Tbl As New DataTable
        Dim Params() As RALVELIN_Parametr = {New RALVELIN_Parametr("@Fild_Data", SqlDbType.NVarChar, Fild_Data)}
        If Not Open_Data(Meform, data_Tbl, "select " & Name_Code & "," & Fild_Name & " from [" & Name_Table & "] where [" & Fild_Name & "] = @Fild_Data and [" & Name_Code & "] <> " & Code_Data, Params, True) Then Return True
        If data_Tbl.Rows.Count > 0 Then
            Dim Matn As String = Nothing
            ' Lists the matches as ",code-value " pairs, for example ",7-Red ,9-Red ". Yes
            ' continues (False) and No stops (True).
            For I As Integer = 0 To data_Tbl.Rows.Count - 1
                Matn &= "," & data_Tbl.Rows(I)(0) & "-" & data_Tbl.Rows(I)(1) & " "
            Next
            If AppGlobals2.ErrorHandler.MDL_MsgBox("نام وارد شده با عنوان '" & Fild_Data & "'" & " قبلاً استفاده شده است." & data_Tbl.Rows.Count & " عدد و کد آنها  " & Matn & " " & "میباشد. آیا میخواهید با ذخیره بین کد ببری؟", RALVELIN_Error.Noe_Msgbox.Question, Meform.Text, RALVELIN_Error.Noe_Button.Yes_No) = MsgBoxResult.Yes Then
                Return False
            Else
                Return True
            End If
        Else
            Return False
        End If
    End Function

    Public Function Table_To_SQL(ByVal Meform As System.Windows.Forms.Form, ByVal TableName As String, ByVal MyTable As DataTable, ByVal List_Select As String, ByVal IS_Date_Check As Boolean, Optional ByVal DatabaseName As String = Nothing, Optional ByVal IS_Ident As Boolean = True, Optional ByVal IS_Delete As Boolean = True, Optional ByRef Error_Back As String = Nothing, Optional ByVal PR_Merg_Sync As String = "PR_Merg_Sync", Optional ByVal Column2 As String = Nothing, Optional ByVal ExtraCommand As String = Nothing) As Boolean
        Randomize()



        ' The name is "##", the table name and a random number from 0 to 100000, for example
        ' "##tblA48213". The ## prefix makes the table visible to other sessions and to the
        ' procedure. Randomize seeds Rnd from the timer.
        Dim Tmp_Table_Name As String = "##" & TableName & Math.Round(Rnd() * 100000, 0)
        Dim Params As New RALVELIN_ParametrCollection
        Dim Exp As Exception = New Exception

        Params.Add("Table_Name", SqlDbType.VarChar, TableName)
        Params.Add("Table_NameTmp", SqlDbType.VarChar, Tmp_Table_Name)
        Params.Add("Is_Date_Check", SqlDbType.Bit, IS_Date_Check)
        Params.Add("Is_Ident", SqlDbType.Bit, IS_Ident)
        Params.Add("Is_Delete", SqlDbType.Bit, IS_Delete)
        Params.Add("Column2", SqlDbType.VarChar, Column2)

        Do
            Try
                If ExecuteNonquery(Meform, String.Format("Select {0} Into {1} From {2} {3}", List_Select, Tmp_Table_Name, TableName, DatabaseName), CommandType.Text, Params.Params) Then
                    ' Without column mappings, SqlBulkCopy matches columns by ordinal, so
                    ' MyTable's columns must follow the order of List_Select.
                    Using cpy_sql As New System.Data.SqlClient.SqlBulkCopy(Con)
                        cpy_sql.DestinationTableName = Tmp_Table_Name
                        cpy_sql.WriteToServer(MyTable)
                    End Using
                    If ExtraCommand <> Nothing Then ExecuteNonquery(Meform, ExtraCommand.Replace("@number", Tmp_Table_Name), CommandType.Text, Params.Params)
                    If ExecuteNonquery(Meform, DatabaseName & PR_Merg_Sync, CommandType.StoredProcedure, Params.Params) Then
                        Return True
                    Else
                        ' Error_Back receives only the message of the plain Exception created
                        ' above. ExecuteNonquery has already reported the SQL error itself.
                        Error_Back = Exp.Message
                        Return False
                    End If
                Else
                    Error_Back = Exp.Message
                    Return False
                End If
            Catch ex As Exception
                Error_Back = ex.Message
                If HandleDataError(Meform, ex, True, TableName & Tmp_Table_Name) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

    ''' <summary>
    ''' Replaces TableName with a table built from MyTable's schema. Any existing table is dropped,
    ''' and the TRY/CATCH swallows errors, so a missing table is fine. GetCreateTableSql creates the
    ''' table again, and the rows are bulk-copied with KeepIdentity so MyTable's identity values are
    ''' kept.
    ''' </summary>
    Public Function Table_To_SQL(ByVal Meform As System.Windows.Forms.Form, ByVal TableName As String, ByVal MyTable As DataTable, Optional ByRef Error_Back As String = Nothing) As Boolean

        Randomize()


        Dim Params As New RALVELIN_ParametrCollection
        Dim Exp As Exception = New Exception
        Do
            Try
                Dim V_Query As String = GetCreateTableSql(MyTable, TableName)
                If Not ExecuteNonquery(Meform, "BEGIN TRY DROP Table [" & TableName & "] DROP Table " & TableName & " END TRY BEGIN CATCH END CATCH") Then Return False
                If ExecuteNonquery(Meform, V_Query) Then
                    Using cpy_sql As New System.Data.SqlClient.SqlBulkCopy(Con, SqlBulkCopyOptions.KeepIdentity, Nothing)
                        cpy_sql.DestinationTableName = TableName
                        cpy_sql.WriteToServer(MyTable)
                    End Using
                    Return True
                Else
                    Error_Back = Exp.Message
                    Return False
                End If
            Catch ex As Exception
                Error_Back = ex.Message
                If HandleDataError(Meform, ex, True) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

    ''' <summary>
    ''' Builds a CREATE TABLE batch from the DataTable schema, followed by sp_addextendedproperty
    ''' calls for column descriptions. The descriptions come after the CREATE in the same batch, so
    ''' the table exists by the time they run.
    ''' </summary>
    Public Function GetCreateTableSql(ByVal table As DataTable, ByVal TableName As String) As String

        Dim sqlsc As New StringBuilder, Sql_Caption As New StringBuilder
        sqlsc.AppendFormat("CREATE TABLE [{0}] (", TableName)
        Dim i As Integer = 0
        Do While (i < table.Columns.Count)

            Dim IS_Date As Boolean = False
            Dim Is_Defult_Value As Boolean = True
            sqlsc.AppendFormat(vbTab & "[{0}] ", table.Columns(i).ColumnName)



            ' Type map: Int32 to INT, Decimal to Decimal(38,10), DateTime to DateTime, Int64 to
            ' BigInt, Char to CHAR, Boolean to Bit, and Byte[] to VARBINARY(MAX). String and any
            ' other type become NVARCHAR of MaxLength, or 4000 when MaxLength is -1. IS_Date marks
            ' the non-text, non-Boolean types, which get an empty description.
            Select Case table.Columns(i).DataType.ToString().ToUpper()

                Case "SYSTEM.INT32"
                    sqlsc.Append(" [INT] ")
                    IS_Date = True
                Case "SYSTEM.STRING"
                    sqlsc.AppendFormat(" [NVARCHAR]({0}) ", IIf(table.Columns(i).MaxLength = -1, 4000, table.Columns(i).MaxLength))
                Case "SYSTEM.DECIMAL"
                    sqlsc.Append(" [Decimal](38, 10) ")
                    IS_Date = True
                Case "SYSTEM.DATETIME"
                    sqlsc.Append(" [DateTime] ")
                    IS_Date = True
                Case "SYSTEM.INT64"
                    sqlsc.Append(" [BigInt] ")
                    IS_Date = True
                Case "SYSTEM.CHAR"
                    sqlsc.Append(" [CHAR] ")
                    IS_Date = True
                Case "SYSTEM.BOOLEAN"
                    sqlsc.Append(" [Bit] ")
                    Is_Defult_Value = False
                Case "SYSTEM.BYTE[]"
                    sqlsc.AppendFormat(" [VARBINARY](MAX) ")
                    IS_Date = True
                Case Else
                    sqlsc.AppendFormat(" [NVARCHAR]({0}) ", IIf(table.Columns(i).MaxLength = -1, 4000, table.Columns(i).MaxLength))

            End Select

            ' Auto-increment columns get IDENTITY(seed,step) and no description.
            ' DataColumn.DefaultValue is DBNull.Value unless set, and that is not Nothing, so
            ' every other column gets a description. It is empty for IS_Date types and the
            ' default-value text for string types. For Boolean it is the first ShortcutKey
            ' element's text when the Caption parses as XML; a parse or lookup failure simply
            ' omits it.
            If table.Columns(i).AutoIncrement Then
                sqlsc.AppendFormat("IDENTITY({0},{1}) ", table.Columns(i).AutoIncrementSeed, table.Columns(i).AutoIncrementStep)
            Else
                If Not (table.Columns(i).DefaultValue Is Nothing) Then
                    If (Is_Defult_Value) Then
                        If (IS_Date) Then
                            Sql_Caption.AppendFormat("EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N''  , @level0type=N'SCHEMA',@level0name=N'dbo', @level1type=N'TABLE',@level1name=N'{0}', @level2type=N'COLUMN',@level2name=N'{1}'; ", TableName, table.Columns(i).ColumnName, 0)
                        Else

                            Sql_Caption.AppendFormat("EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'{2}'  , @level0type=N'SCHEMA',@level0name=N'dbo',@level1type=N'TABLE',@level1name=N'{0}', @level2type=N'COLUMN',@level2name=N'{1}';", TableName, table.Columns(i).ColumnName, table.Columns(i).DefaultValue)

                        End If
                    Else
                        Try
                            Dim myxml As New XmlDocument
                            ' Clearing XmlResolver keeps LoadXml from fetching external DTDs or
                            ' entities that the caption refers to.
                            myxml.XmlResolver = Nothing
                            myxml.LoadXml(table.Columns(i).Caption)
                            Sql_Caption.AppendFormat("EXEC sys.sp_addextendedproperty @name=N'MS_Description', @value=N'{2}'  , @level0type=N'SCHEMA',@level0name=N'dbo',@level1type=N'TABLE',@level1name=N'{0}', @level2type=N'COLUMN',@level2name=N'{1}';", TableName, table.Columns(i).ColumnName, myxml.GetElementsByTagName("ShortcutKey")(0).InnerText)
                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If
            If Not table.Columns(i).AllowDBNull Then
                sqlsc.Append(" NOT NULL")
            End If
            ' Every column ends with a comma. A primary-key constraint is appended after the last
            ' one; otherwise the final comma is removed.
            sqlsc.Append(",")
            i = i + 1
        Loop

        ' Example: table T with Id (Int32, auto-increment 1,1, not null, key) and Name (String,
        ' MaxLength -1) yields roughly "CREATE TABLE [T] ( [Id] [INT] IDENTITY(1,1) NOT NULL,
        ' [Name] [NVARCHAR](4000) ,CONSTRAINT [PK_T] PRIMARY KEY NONCLUSTERED ([Id] ASC))",
        ' followed by one description call for Name.
        If table.PrimaryKey.Length > 0 Then
            Dim sqlpk As New StringBuilder
            sqlpk.AppendFormat("CONSTRAINT [PK_{0}] PRIMARY KEY NONCLUSTERED (", TableName)
            i = 0
            Do While (i < table.PrimaryKey.Length)
                sqlpk.AppendFormat("[{0}] ASC,", table.PrimaryKey(i).ColumnName)
                i = (i + 1)
            Loop
            sqlpk.Remove((sqlpk.Length - 1), 1)
            sqlpk.Append(")")
            sqlsc.Append(sqlpk)
        Else
            sqlsc.Remove((sqlsc.Length - 1), 1)
        End If
        sqlsc.AppendFormat(") {0}", Sql_Caption.ToString)
        Return sqlsc.ToString

    End Function
    ''' <summary>
    ''' On each pass, points the caller's adapter at a new SELECT on the current Con and fills DBS
    ''' under Name_Table; the adapter stays with the caller through ByRef. SQLString is sent without
    ''' ConvertCharArabicToPersian.
    ''' </summary>
    Public Function Fill_Adapter(ByVal Meform As Form, ByRef db_adapter As System.Data.SqlClient.SqlDataAdapter, ByRef DBS As DataSet, ByVal SQLString As String, ByVal Name_Table As String) As Boolean
        Do
            Try
                db_adapter.SelectCommand = New SqlClient.SqlCommand(SQLString, Con)
                db_adapter.SelectCommand.CommandTimeout = ConectionTimeOut
                db_adapter.Fill(DBS, Name_Table)
                Return True
            Catch ex As Exception
                If HandleDataError(Meform, ex) Then Continue Do
                Return False
            End Try
            Exit Do
        Loop
    End Function

End Class
End Namespace
