' Builds SQL Server parameters from plain parameter records and keeps numbered ODBC connections to
' FoxPro DBF folders. Data_ParametrCollection grows an array of Data_Parametr records, and each
' record turns itself into a SqlParameter on request, choosing between DBNull, a SqlGuid, cleaned
' text or the raw value. FoxPro stores ConnectionInfo entries under increasing ids.
' GetFoxProConnection must run first to get the id that the query, load and close methods look up.
' The My namespace part exposes one shared settings instance.
Imports System.Data.SqlClient
Imports RALVELIN.Public

Namespace RALVELIN.Data
Public Class Data_ParametrCollection
    Public Params As Data_Parametr()
    ''' <summary>
    ''' The array grows by one slot per call and the new record always goes last: the first Add
    ''' creates a one-element array, so after three Adds Params.Length is 3 and the newest record
    ''' sits at index 2. Params stays Nothing until the first Add.
    ''' </summary>
    Public Sub Add(ParametrName As String, DataType As SqlDbType, Value As Object, Optional ISNull As Boolean = False, Optional Size As Integer = 0)
        If Params Is Nothing Then
            ReDim Params(0)
        Else
            ReDim Preserve Params(Params.Length)
        End If
        Params(Params.Length - 1) = New RALVELIN.Data.Data_Parametr(ParametrName, DataType, Value, ISNull, Size)
    End Sub
End Class
Public Class Data_Parametr
    Public ParametrName As String
    Public DataType As SqlDbType
    Public Value As Object
    Public ISNull As Boolean
    Public Size As Integer
    Public Sub New(ParametrName As String, DataType As SqlDbType, Value As Object, Optional ISNull As Boolean = False, Optional Size As Integer = 0)
        Me.ParametrName = ParametrName
        Me.DataType = DataType
        Me.Value = Value
        Me.ISNull = ISNull
        Me.Size = Size
    End Sub
    Public Sub New()
    End Sub
    Public Function To_SQL_Paramter() As System.Data.SqlClient.SqlParameter

        To_SQL_Paramter = New System.Data.SqlClient.SqlParameter()

        With To_SQL_Paramter
            .ParameterName = ParametrName
            .SqlDbType = DataType
            ' Every Udt parameter gets the type name "Point", whatever its value holds.
            If .SqlDbType = SqlDbType.Udt Then .UdtTypeName = "Point"
            Select Case .SqlDbType
                Case System.Data.SqlDbType.NChar, System.Data.SqlDbType.NVarChar, System.Data.SqlDbType.VarChar, System.Data.SqlDbType.Char

                    ' Size is applied only to the four character types and only when positive, so
                    ' a Size of 0 leaves the size to the provider.
                    If Size > 0 Then
                        .Size = Size
                    End If
            End Select

            ' Inside the With block, Value is this record's own field, so the line below clears
            ' the field itself and later calls see Nothing. Example: an Int parameter with Value
            ' "0" gives Val 0, becomes Nothing, and is sent as DBNull.
            If ISNull Then
                Select Case .SqlDbType
                    Case SqlDbType.BigInt, SqlDbType.Int, SqlDbType.SmallInt, SqlDbType.TinyInt
                        If Val(CDN(Value)) = 0 Then Value = Nothing
                End Select
                ' With ISNull set, a Nothing value of any type becomes DBNull and the method
                ' returns before any other conversion.
                If IsNothing(Value) Then
                    .Value = DBNull.Value
                    Exit Function
                End If
            End If


            .Value = Value
            ' With ISNull set and a non-null value, only the guid conversion runs and the text
            ' cleaning below is skipped.
            If ISNull Then
                If .SqlDbType = SqlDbType.UniqueIdentifier Then .Value = New System.Data.SqlTypes.SqlGuid(Value.ToString)
                Exit Function
            End If

            ' Without ISNull, VarChar and NVarChar text goes through ST2blac, and an empty or
            ' Nothing result is stored as an empty string, so these two types are not sent as null
            ' on this path.
            If DataType = SqlDbType.VarChar Or DataType = SqlDbType.NVarChar Then
                .Value = ST2blac(CStr(Value))
                If .Value = Nothing Then
                    .Value = ""
                End If
            Else
                If .SqlDbType = SqlDbType.UniqueIdentifier Then .Value = New System.Data.SqlTypes.SqlGuid(Value.ToString) Else .Value = Value
            End If

        End With
    End Function

    ''' <summary>
    ''' Maps DBNull to Nothing so the integer check above can treat it like a missing value.
    ''' Anything else passes through unchanged.
    ''' </summary>
    Private Function CDN(e As Object)
        If Convert.IsDBNull(e) Then Return Nothing
        Return e
    End Function
    Private Function ST(e As String) As String
        Return e
    End Function
    Private Function ST2blac(e As String) As String
        ' Both Nothing and "" fail the test, because VB compares an empty string as equal to
        ' Nothing, so either one returns Nothing.
        If Not Convert.IsDBNull(e) AndAlso e <> Nothing Then
            Return e.Replace("'", "'").Replace("‘", "‘")
        Else
            Return Nothing
        End If
    End Function
End Class
Public Class ErrorObjects
    Public Code_Error As Int64
    Public Text_Error As String
    Public FullText As String
    Public Sub New(Code_Error As Int64, Text_Error As String, FullText As String)
        Me.Code_Error = Code_Error
        Me.Text_Error = Text_Error
        Me.FullText = FullText
    End Sub
End Class
Public Class FoxPro

    ''' <summary>
    ''' Holds boxed ConnectionInfo structures. AI_Connect_no is the next id to hand out. It starts
    ''' at 1 and only grows, so ids are not reused.
    ''' </summary>
    Dim FoxProConnections As New ArrayList
    Dim AI_Connect_no As Int32 = 1
    Private Structure ConnectionInfo
        Dim ConnectionId As Int32
        Dim _oleDbConnection As System.Data.OleDb.OleDbConnection
        Dim _odbcConnection As System.Data.Odbc.OdbcConnection
        Dim _oleDbTransaction As System.Data.OleDb.OleDbTransaction
        Dim _odbcTransaction As System.Data.Odbc.OdbcTransaction
    End Structure
    Public Function ExecuteNonQueryToFoxPro(SqlString As String, ConnectionIndex As Integer) As Integer
        Try


            ' The connection opens on its first use. The method returns 1 on success and -1 after
            ' a message box for any error, including an id that matches no entry.
            Dim Con As System.Data.Odbc.OdbcConnection = FindFoxProConnection(ConnectionIndex)._odbcConnection
            Dim Com As New System.Data.Odbc.OdbcCommand
            With Com
                .Connection = Con
                .CommandType = CommandType.Text
            End With
            If Con.State = ConnectionState.Closed Then Con.Open()
            Com.CommandText = SqlString
            Com.ExecuteNonQuery()
            ExecuteNonQueryToFoxPro = 1
        Catch ex As Exception
            MsgBox(ex.Message)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Unlike ExecuteNonQueryToFoxPro, errors here are thrown back to the caller.
    ''' </summary>
    Public Function LoadFromFoxPro(SqlString As String, ConnectionIndex As Integer) As System.Data.DataTable

        Try


            Dim Con As System.Data.Odbc.OdbcConnection = FindFoxProConnection(ConnectionIndex)._odbcConnection
            If Con.State = ConnectionState.Closed Then Con.Open()
            Dim Ad As New System.Data.Odbc.OdbcDataAdapter(SqlString, Con)
            Dim tb As New DataTable
            Ad.Fill(tb)
            Return tb
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Linear search. When no id matches, it returns a default structure whose ConnectionId is 0
    ''' and whose connection is Nothing.
    ''' </summary>
    Private Function FindFoxProConnection(ByVal Index As Integer) As ConnectionInfo
        For I As Integer = 0 To FoxProConnections.Count - 1
            If CType(FoxProConnections(I), ConnectionInfo).ConnectionId = Index Then
                Return CType(FoxProConnections(I), ConnectionInfo)
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' The connection is only built here, not opened, and Path is the DBF folder. The first call
    ''' returns 1, the second returns 2.
    ''' </summary>
    Public Function GetFoxProConnection(ByVal Path As String) As Integer

        Dim WorkConnect_ODBC As New System.Data.Odbc.OdbcConnection("Driver={Microsoft Visual FoxPro Driver};SourceType=DBF;SourceDB=" & Path)
        Dim CurFoxPro As New ConnectionInfo
        CurFoxPro._odbcConnection = WorkConnect_ODBC
        CurFoxPro._odbcTransaction = Nothing
        CurFoxPro.ConnectionId = AI_Connect_no
        FoxProConnections.Add(CurFoxPro)
        AI_Connect_no = AI_Connect_no + 1
        Return AI_Connect_no - 1

    End Function
    ''' <summary>
    ''' Closes the connection but keeps its entry, so the id still resolves and a later query
    ''' reopens it.
    ''' </summary>
    Public Function Close_Conection(ConID As Int32) As Boolean
        Dim c As System.Data.Odbc.OdbcConnection = FindFoxProConnection(ConID)._odbcConnection
        c.Close()
        Return True
    End Function
End Class
End Namespace

Namespace My
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the single shared instance so threads can use it together.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
