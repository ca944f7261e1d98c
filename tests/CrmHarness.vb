Imports System.IO
Imports System.Threading
Imports CRM
Imports Xunit

' The CRM tests run alone: the program's globals, its default MdiMainForm and the answer of the
' message boxes (RALVELIN_Error.Answer) are shared by the whole process.
<CollectionDefinition("CRM", DisableParallelization:=True)>
Public Class CrmCollection
End Class

''' <summary>
''' Sets up what the CRM's subMain.Main leaves after its licence check — folders, globals, the
''' database RALVELIN_CRM opened on the SQL Server stand-in through DB.DB, the update gate, settings,
''' the rights catalogue and user 1 logged in — on a thread of its own that runs the message loop,
''' and shows the default main window there, as Main runs it.
''' </summary>
Public Class CrmHarness
    Private Shared UI_Form As Form

    Public Shared Sub Start()
        UiThread.Collect()
        ' RALVELIN.Tools keeps one set of globals per process: other programs' tests hand it theirs.
        If UI_Form IsNot Nothing Then
            UI(Sub()
                   Dim Tools As New RALVELIN.Tools.Set_New(E_Data, E_Public, E_Error, E_User)
               End Sub)
            Return
        End If
        UI_Form = UiThread.Form()
        UI(Sub() Behind_Lock())
    End Sub

    Public Shared Sub UI(ByVal Work As Action)
        UI_Form.Invoke(Sub() In_Own_Context(Work))
    End Sub
    Public Shared Function UI(Of T)(ByVal Work As Func(Of T)) As T
        Dim R As T
        UI_Form.Invoke(Sub() In_Own_Context(Sub() R = Work()))
        Return R
    End Function
    ''' <summary>
    ''' Mono's WindowsFormsSynchronizationContext posts to the first UI thread of the process, in a
    ''' full run another program's harness: a worker that ends its dialog through it (frm_ST_Open,
    ''' which the restore and Databank's reconnect show) would end it there, and this thread would
    ''' wait for ever. Work runs with a context that posts to this thread, kept while forms are made.
    ''' </summary>
    Private Shared Sub In_Own_Context(ByVal Work As Action)
        Dim Before As SynchronizationContext = SynchronizationContext.Current
        WindowsFormsSynchronizationContext.AutoInstall = False
        SynchronizationContext.SetSynchronizationContext(New Own_Context)
        Try
            Work()
        Finally
            WindowsFormsSynchronizationContext.AutoInstall = True
            SynchronizationContext.SetSynchronizationContext(Before)
        End Try
    End Sub
    Private Class Own_Context
        Inherits SynchronizationContext
        Public Overrides Sub Post(ByVal D As SendOrPostCallback, ByVal State As Object)
            UI_Form.BeginInvoke(D, State)
        End Sub
        Public Overrides Sub Send(ByVal D As SendOrPostCallback, ByVal State As Object)
            UI_Form.Invoke(D, State)
        End Sub
    End Class
    ''' <summary>Waits (up to Seconds) until Check, run on the program's thread, holds.</summary>
    Public Shared Function Wait(ByVal Check As Func(Of Boolean), Optional ByVal Seconds As Integer = 10) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do
            If UI(Check) Then Return True
            Thread.Sleep(100)
        Loop While Now < Until
        Return False
    End Function

    Public Shared Function Main_Form() As MdiMainForm
        Return UI(Function() CRM.My.MyProject.Forms.MdiMainForm)
    End Function
    Public Shared Function Scalar(ByVal SQL As String) As Object
        Return UI(Function() E_Data.Find_Data(Nothing, SQL))
    End Function
    Public Shared Sub Exec(ByVal SQL As String)
        UI(Sub() E_Data.Sql_Command(Nothing, SQL, False))
    End Sub

    Private Shared Sub Behind_Lock()
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Yes
        ' DB.DB beside the program names the stand-in: server, user, password (encrypted), path, database.
        ' Databank reads it beside its own assembly, which the runner may load from a copy elsewhere;
        ' the other programs' DB.DB land in the same test folder, so the CRM's is written here.
        Dim Pass As String = New RALVELIN.Public.Poblic(Color.White, Color.White).Mdl_EncryptStr("standin", "Log_Setting.RALVELIN")
        For Each Dir As String In {Path.GetDirectoryName(GetType(RALVELIN.Data.Databank).Assembly.Location), Path.GetDirectoryName(GetType(MdiMainForm).Assembly.Location)}
            File.WriteAllText(Path.Combine(Dir, "DB.DB"), """127.0.0.1"",""standin"",""" & Pass & ""","""",""RALVELIN_CRM""" & vbCrLf)
        Next
        If Not subMain.Start_Globals() Then Throw New Exception("RALVELIN_CRM does not open")
        Seed_Stamp()
        MdlsDate.MDL_Date_Sync()
        Mdls_Update.Mdl_Setting_Update_Master()
        Mdls_Amval.Mdl_Setting_Data_load()
        MdlsBackUP.MDL_Back_UP_Setting()
        Mdls_Amval.MDL_Short_Load()
        Seed_Rights()
        Login_1()
        CRM.My.MyProject.Forms.MdiMainForm.Show()
    End Sub

    Public Shared Sub Login_1()
        If MdlUser.Mdl_UserCheck(Nothing, 1, "1234") Then Return
        ' frm_S_User hashes Pass + password as nvarchar (its columns' parameter type): a seed hashed
        ' over varchar text is hashed again the way the program stores it.
        Exec_Param("Update User_Setting Set ID_S = HASHBYTES('SHA1', Pass + @A) Where Code_User = 1", "1234")
        If Not MdlUser.Mdl_UserCheck(Nothing, 1, "1234") Then Throw New Exception("user 1 does not log in")
    End Sub

    ''' <summary>
    ''' The seed's fields that db/CRM.sql marks for the product's cipher, under the keys this program
    ''' uses, when the loaded schema still carries the marks. The update stamp goes first: without it
    ''' the update gate would run every upgrade step.
    ''' </summary>
    Private Shared Sub Seed_Stamp()
        If CStr(E_Data.Find_Data(Nothing, "Select UPD11 From S_Setting Where Code_Set = 1")).StartsWith("<<") Then
            Exec_Param("Update S_Setting Set UPD11 = @A, UPV12 = @B Where Code_Set = 1",
                       E_Public.Mdl_EncryptStr("1397/05/21", Mdls_Update.Update_Enc), E_Public.Mdl_EncryptStr("0", Mdls_Update.Update_Enc))
        End If
    End Sub
    ''' <summary>
    ''' User 1: every registered right, grouped as frm_S_User saves them (En_C1..En_C4, PLW), and level 1.
    ''' Once seeded, the rights held stay and rights registered since are added.
    ''' </summary>
    Private Shared Sub Seed_Rights()
        Dim Seeded As Boolean = Not CStr(E_Data.Find_Data(Nothing, "Select LVU From User_Setting Where Code_User = 1")).StartsWith("<<")
        Dim Key As String = MdlsLock.Encript_Level & E_Data.Find_Data(Nothing, "Select Pass From User_Setting Where Code_User = 1") & "1"
        Dim Tabs(,) As Integer = {{1, 300}, {400, 449}, {450, 479}, {480, 499}, {500, 549}}
        Dim En(4) As String
        For T As Integer = 0 To 4
            If Seeded Then En(T) = Trim(E_Public.Mdl_DecryptStr(E_Public.Null_Load(E_Data.Find_Data(Nothing, "Select " & {"En_C1", "En_C2", "En_C3", "En_C4", "PLW"}(T) & " From User_Setting Where Code_User = 1")), Key)) & " "
            For I As Integer = Tabs(T, 0) To Tabs(T, 1)
                If E_User.Short_z_Obj(I).zName <> Nothing AndAlso Not (" " & En(T)).Contains(" " & I & " ") Then En(T) &= I & " "
            Next
            En(T) = E_Public.Mdl_EncryptStr(En(T), Key)
        Next
        Exec_Param("Update User_Setting Set En_C1 = @A, En_C2 = @B, En_C3 = @C, En_C4 = @D, PLW = @E, LVU = @F Where Code_User = 1",
                   En(0), En(1), En(2), En(3), En(4), E_Public.Mdl_EncryptStr("1", Key))
    End Sub
    ''' <summary>Runs SQL with the values as nvarchar parameters @A, @B ...</summary>
    Public Shared Sub Exec_Param(ByVal SQL As String, ByVal ParamArray Values() As String)
        Dim P As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        For I As Integer = 0 To Values.Length - 1
            P.Add("@" & ChrW(AscW("A"c) + I), SqlDbType.NVarChar, Values(I))
        Next
        E_Data.ExecuteNonquery(Nothing, SQL, CommandType.Text, P.Params, False)
    End Sub
End Class
