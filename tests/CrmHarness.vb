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
        If UI_Form IsNot Nothing Then Return
        Dim Made As New ManualResetEvent(False)
        Dim T As New Thread(Sub()
                                UI_Form = New Form
                                UI_Form.CreateControl()
                                Dim H = UI_Form.Handle
                                Made.Set()
                                Application.Run()
                            End Sub) With {.IsBackground = True}
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        Made.WaitOne()
        UI(Sub() Behind_Lock())
    End Sub

    Public Shared Sub UI(ByVal Work As Action)
        UI_Form.Invoke(Work)
    End Sub
    Public Shared Function UI(Of T)(ByVal Work As Func(Of T)) As T
        Return CType(UI_Form.Invoke(Work), T)
    End Function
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
        Dim DB_File As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DB.DB")
        If Not File.Exists(DB_File) Then File.Copy(Path.Combine(Path.GetDirectoryName(GetType(MdiMainForm).Assembly.Location), "DB.DB"), DB_File)
        If Not subMain.Start_Globals() Then Throw New Exception("RALVELIN_CRM does not open")
        Seed_Keys()
        MdlsDate.MDL_Date_Sync()
        Mdls_Update.Mdl_Setting_Update_Master()
        Mdls_Amval.Mdl_Setting_Data_load()
        MdlsBackUP.MDL_Back_UP_Setting()
        Mdls_Amval.MDL_Short_Load()
        Login_1()
        CRM.My.MyProject.Forms.MdiMainForm.Show()
    End Sub

    Public Shared Sub Login_1()
        If Not MdlUser.Mdl_UserCheck(Nothing, 1, "1234") Then Throw New Exception("user 1 does not log in")
    End Sub

    ''' <summary>
    ''' The seed's fields that db/CRM.sql marks for the product's cipher (update stamp and user 1's
    ''' rights, under the keys this program uses), when the loaded schema still carries the marks.
    ''' </summary>
    Private Shared Sub Seed_Keys()
        If CStr(E_Data.Find_Data(Nothing, "Select UPD11 From S_Setting Where Code_Set = 1")).StartsWith("<<") Then
            Exec_Param("Update S_Setting Set UPD11 = @A, UPV12 = @B Where Code_Set = 1",
                       E_Public.Mdl_EncryptStr("1397/05/21", Mdls_Update.Update_Enc), E_Public.Mdl_EncryptStr("0", Mdls_Update.Update_Enc))
        End If
        If CStr(E_Data.Find_Data(Nothing, "Select LVU From User_Setting Where Code_User = 1")).StartsWith("<<") Then
            Dim Key As String = MdlsLock.Encript_Level & E_Data.Find_Data(Nothing, "Select Pass From User_Setting Where Code_User = 1") & "1"
            Dim All As String = ""
            For I As Integer = 1 To 549
                All &= I & " "
            Next
            Exec_Param("Update User_Setting Set En_C1 = @A, En_C2 = @A, En_C3 = @A, En_C4 = @A, PLW = @A, LVU = @B Where Code_User = 1",
                       E_Public.Mdl_EncryptStr(All, Key), E_Public.Mdl_EncryptStr("1", Key))
        End If
    End Sub
    Private Shared Sub Exec_Param(ByVal SQL As String, ByVal A As String, ByVal B As String)
        Dim P As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        P.Add("@A", SqlDbType.NVarChar, A)
        P.Add("@B", SqlDbType.NVarChar, B)
        E_Data.ExecuteNonquery(Nothing, SQL, CommandType.Text, P.Params, False)
    End Sub
End Class
