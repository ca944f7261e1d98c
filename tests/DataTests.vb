Imports System.Data
Imports RALVELIN.Data
Imports Xunit

' Databank hands its error handler to shared globals and the message answer is shared: these tests run alone.
<CollectionDefinition("Data", DisableParallelization:=True)>
Public Class DataCollection
End Class

''' <summary>Databank against the SQL Server stand-in: queries with parameters, identities, duplicate keys, transactions, codes, table copies, backup.</summary>
<Collection("Data")>
Public Class DataTests
    Implements IDisposable

    Private ReadOnly Old_Answer As MsgBoxResult = RALVELIN.Error.RALVELIN_Error.Answer
    Private ReadOnly E_Public As RALVELIN.Public.Poblic
    Private ReadOnly E_Error As RALVELIN.Error.RALVELIN_Error
    Private ReadOnly E_Data As Databank
    Private ReadOnly Dir_Log As String = IO.Path.Combine(IO.Path.GetTempPath(), "DataTests_" & Guid.NewGuid().ToString("N"))
    ' A scratch table of this run: Code is the primary key, ID the identity.
    Private ReadOnly Table As String = "T_DataTest_" & Guid.NewGuid().ToString("N").Substring(0, 8)

    Public Sub New()
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Ok
        E_Public = New RALVELIN.Public.Poblic(Color.White, Color.Gray)
        E_Error = New RALVELIN.Error.RALVELIN_Error(E_Public, Dir_Log)
        E_Data = New Databank("RALVELIN_CRM", "crm", "secret", E_Public, E_Error)
        E_Data.db_ServerName = "127.0.0.1"
        Assert.True(E_Data.Database_Open("RALVELIN_CRM", "", "", True))
        Assert.True(E_Data.Sql_Command(Nothing, "CREATE TABLE " & Table & " (ID int IDENTITY(1,1) NOT NULL UNIQUE, Code int NOT NULL PRIMARY KEY, Name nvarchar(50) NULL)"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        E_Data.Sql_Command(Nothing, "DROP TABLE " & Table, False)
        E_Data.Con.Close()
        RALVELIN.Error.RALVELIN_Error.Answer = Old_Answer
        Try
            IO.Directory.Delete(Dir_Log, True)
        Catch
        End Try
    End Sub

    Private Function Insert(ByVal Code As Integer, ByVal Name As String, Optional ByRef ID As Long = 0) As Boolean
        Return E_Data.ExecuteNonquery(Nothing, "INSERT INTO " & Table & " (Code, Name) VALUES (@Code, @Name)", CommandType.Text,
            {New Databank.RALVELIN_Parametr("@Code", SqlDbType.Int, Code), New Databank.RALVELIN_Parametr("@Name", SqlDbType.NVarChar, Name, False, 50)}, False, ID)
    End Function

    Private Function Count_Rows() As Integer
        Return CInt(E_Data.Find_Data(Nothing, "SELECT COUNT(*) FROM " & Table))
    End Function

    Private Function Log_Text() As String
        Dim F As String = IO.Path.Combine(Dir_Log, "Error.log")
        Return If(IO.File.Exists(F), IO.File.ReadAllText(F), "")
    End Function

    <Fact>
    Public Sub Open_Connects_To_The_Database()
        Assert.Equal(ConnectionState.Open, E_Data.Con.State)
        Assert.Equal("RALVELIN_CRM", E_Data.db_Name)
        Assert.Equal("RALVELIN_CRM", CStr(E_Data.Find_Data(Nothing, "SELECT DB_NAME()")), ignoreCase:=True)
    End Sub

    <Fact>
    Public Sub Query_Takes_Parameters()
        Assert.True(Insert(1, "Ali"))
        Assert.True(Insert(2, "Reza"))
        Dim P() As Databank.RALVELIN_Parametr = {New Databank.RALVELIN_Parametr("@Code", SqlDbType.Int, 2)}
        Dim Dt As New DataTable
        Assert.True(E_Data.Open_Data(Nothing, Dt, "SELECT Code, Name FROM " & Table & " WHERE Code >= @Code", P, False))
        Assert.Equal(1, Dt.Rows.Count)
        Assert.Equal("Reza", CStr(Dt.Rows(0)("Name")))
        Assert.Equal("Ali", CStr(E_Data.Find_Data(Nothing, "SELECT Name FROM " & Table & " WHERE Name = @Name",
            {New Databank.RALVELIN_Parametr("@Name", SqlDbType.NVarChar, "Ali", False, 50)})))
        ' No row found gives Nothing.
        Assert.Null(E_Data.Find_Data(Nothing, "SELECT Name FROM " & Table & " WHERE Code = @Code", {New Databank.RALVELIN_Parametr("@Code", SqlDbType.Int, 99)}))
    End Sub

    <Fact>
    Public Sub Insert_Returns_Its_Identity()
        Dim ID1, ID2 As Long
        Assert.True(Insert(10, "A", ID1))
        Assert.True(Insert(11, "B", ID2))
        Assert.True(ID1 > 0)
        Assert.Equal(ID1 + 1, ID2)
        Assert.Equal(11, CInt(E_Data.Find_Data(Nothing, "SELECT Code FROM " & Table & " WHERE ID = @ID", {New Databank.RALVELIN_Parametr("@ID", SqlDbType.Int, ID2)})))
    End Sub

    <Fact>
    Public Sub Duplicate_Key_Is_Reported_And_Logged()
        Assert.True(Insert(7, "First"))
        Assert.False(Insert(7, "Second"))
        Assert.Equal(1, Count_Rows())
        Dim Log As String = Log_Text()
        ' 2627 is logged, then the repeated-code message names the key taken from the server's "(...)".
        Assert.Contains("sql excute delete error", Log)
        Assert.Contains("مشکل تکرار کد در بانک اطلاعاتی", Log)
        Assert.Contains("کد اشاره شده در سطر :7", Log)
    End Sub

    <Fact>
    Public Sub Rolled_Back_Transaction_Leaves_No_Row()
        Assert.True(E_Data.Begin_Transaction("T_Data"))
        Assert.True(Insert(20, "Gone"))
        Assert.Equal(1, Count_Rows())
        Assert.True(E_Data.RollBack_Transaction(Nothing, "T_Data"))
        Assert.Equal(0, Count_Rows())
        Assert.Contains("RollBack_Transaction", Log_Text())
    End Sub

    <Fact>
    Public Sub Max_Data_Gives_The_Next_Code()
        ' An empty table gives the least code asked for.
        Assert.Equal(100.0, E_Data.Max_Data(Nothing, Table, "Code", 100))
        Assert.True(Insert(5, "A"))
        Assert.True(Insert(9, "B"))
        Assert.Equal(10.0, E_Data.Max_Data(Nothing, Table, "Code"))
    End Sub

    <Fact>
    Public Sub Table_To_SQL_Keeps_The_Fraction_Of_A_Decimal()
        Dim Dt As New DataTable
        Dt.Columns.Add("Price", GetType(Decimal))
        Dt.Rows.Add(12.5D)
        Try
            Assert.True(E_Data.Table_To_SQL(Nothing, Table & "_Copy", Dt))
            Assert.Equal(12.5D, CDec(E_Data.Find_Data(Nothing, "SELECT Price FROM " & Table & "_Copy")))
        Finally
            E_Data.Sql_Command(Nothing, "DROP TABLE " & Table & "_Copy", False)
        End Try
    End Sub

    <Fact>
    Public Sub Table_To_SQL_Hands_The_Copy_To_The_Merge_Procedure()
        ' A merge procedure of this run that stores the table name it is given.
        Dim Proc As String = "PR_Merg_" & Table
        Assert.True(E_Data.Sql_Command(Nothing, "CREATE PROCEDURE " & Proc & " @Table_Name VARCHAR(100), @Table_NameTmp VARCHAR(100), @Is_Date_Check BIT, @Is_Ident BIT, @Is_Delete BIT, @Column2 VARCHAR(100) AS INSERT INTO " & Table & " (Code, Name) VALUES (1, @Table_Name)"))
        Dim Dt As New DataTable
        Dt.Columns.Add("Code", GetType(Integer))
        Dt.Columns.Add("Name", GetType(String))
        Dt.Rows.Add(5, "A")
        Try
            Assert.True(E_Data.Table_To_SQL(Nothing, Table, Dt, "Code, Name", False, PR_Merg_Sync:=Proc))
            Assert.Equal(Table, CStr(E_Data.Find_Data(Nothing, "SELECT Name FROM " & Table & " WHERE Code = 1")))
        Finally
            E_Data.Sql_Command(Nothing, "DROP PROCEDURE " & Proc, False)
        End Try
    End Sub

    <Fact>
    Public Sub Backup_Then_Restore_Brings_The_Row_Back()
        ' A scratch database, so the shared CRM database is never replaced.
        Dim Db As String = "RALVELIN_DataTest_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim Bak As String = IO.Path.Combine(IO.Path.GetTempPath(), Db & ".bak")
        Assert.True(E_Data.Sql_Command(Nothing, "CREATE DATABASE " & Db))
        Dim X As New Databank(Db, "crm", "secret", E_Public, E_Error)
        Try
            X.db_ServerName = "127.0.0.1"
            Assert.True(X.Database_Open(Db, "", "", True))
            Assert.True(X.Sql_Command(Nothing, "CREATE TABLE T_Back (Code int NOT NULL PRIMARY KEY, Name nvarchar(50) NULL)"))
            Assert.True(X.Sql_Command(Nothing, "INSERT INTO T_Back (Code, Name) VALUES (1, 'Before')"))

            Dim B As New BackUP(X.Con, True)
            Assert.True(B.BackUp_Dir(Nothing, Db, Bak))
            Assert.True(IO.File.Exists(Bak))

            Assert.True(X.Sql_Command(Nothing, "UPDATE T_Back SET Name = 'After' WHERE Code = 1"))
            Assert.Equal("After", CStr(X.Find_Data(Nothing, "SELECT Name FROM T_Back WHERE Code = 1")))

            ' BackUP.Restore_Database and frm_ST_Restore both reopen through Dir_Server (DB.DB or the
            ' server dialog), so the restore statement they send is sent here through Sql_Command.
            Assert.True(X.Sql_Command(Nothing, "RESTORE DATABASE [" & Db & "] FROM DISK='" & Replace(Bak, "'", "''") & "' WITH REPLACE"))
            Assert.Equal("Before", CStr(X.Find_Data(Nothing, "SELECT Name FROM T_Back WHERE Code = 1")))
        Finally
            If X.Con IsNot Nothing Then X.Con.Close()
            E_Data.Sql_Command(Nothing, "DROP DATABASE " & Db, False)
            If IO.File.Exists(Bak) Then IO.File.Delete(Bak)
        End Try
    End Sub
End Class
