Imports System.Threading
Imports CallerID
Imports Xunit

' The CallerID tests run alone: the program's globals, its default frm_Main and the answer of the
' message boxes (RALVELIN_Error.Answer) are shared by the whole process.
<CollectionDefinition("CallerID", DisableParallelization:=True)>
Public Class CallerCollection
End Class

''' <summary>
''' Sets up what CallerID's subMain.Main leaves after its licence check (globals, open database on the
''' SQL Server stand-in, user 1 logged in, Setting row brought up to date) on a thread of its own that
''' runs the message loop, and starts the caller-ID server stand-in on a free port that the Setting row
''' points the program at. The default frm_Main is shown there, as Main runs it.
''' </summary>
Public Class CallerHarness
    Public Shared Server As CallerIdServer.Server
    Private Shared UI_Form As Form

    Public Const Tel1 As String = "02144556677", Tel2 As String = "09121234567"
    ''' <summary>Two contacts of "other software" that List_Tel (frm_T_Soft's view) lists.</summary>
    Public Const Contacts As String = "Select 7 as Code_T, N'CRM' as Soft, N'' as Onvan, N'Ali' as Name_T, N'Rezaei' as Fame_T, N'Sina' as Company, N'" & Tel1 & "' as Tel " &
                                      "Union All Select 8, N'CRM', N'', N'Reza', N'Karimi', N'Nima', N'" & Tel2 & "'"

    Public Shared Sub Start()
        UiThread.Collect()
        If UI_Form IsNot Nothing Then Return
        UI_Form = UiThread.Form()
        UI(Sub() Behind_Lock())
    End Sub

    ''' <summary>Runs Work on the program's thread and waits for it.</summary>
    Public Shared Sub UI(ByVal Work As Action)
        UI_Form.Invoke(Work)
    End Sub
    Public Shared Function UI(Of T)(ByVal Work As Func(Of T)) As T
        Return CType(UI_Form.Invoke(Work), T)
    End Function
    ''' <summary>Starts Work on the program's thread without waiting (for a modal dialog).</summary>
    Public Shared Sub UI_Post(ByVal Work As Action)
        UI_Form.BeginInvoke(Work)
    End Sub
    ''' <summary>Waits (up to Seconds) until Check, run on the program's thread, holds.</summary>
    Public Shared Function Wait(ByVal Check As Func(Of Boolean), Optional ByVal Seconds As Integer = 10) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do
            If UI(Check) Then Return True
            Thread.Sleep(100)
        Loop While Now < Until
        Return False
    End Function
    ''' <summary>The open form of type F (a dialog the program opened), once it is shown.</summary>
    Public Shared Function Opened(Of F As Form)(Optional ByVal Which As Func(Of F, Boolean) = Nothing) As F
        Dim Found As F = Nothing
        Wait(Function()
                 Found = Application.OpenForms.OfType(Of F).LastOrDefault(Function(X) X.Visible AndAlso (Which Is Nothing OrElse Which(X)))
                 Return Found IsNot Nothing
             End Function)
        Return Found
    End Function
    ''' <summary>Every control inside Parent, nested ones too.</summary>
    Public Shared Function All_Controls(ByVal Parent As Control) As List(Of Control)
        Dim L As New List(Of Control)
        For Each C As Control In Parent.Controls
            L.Add(C)
            L.AddRange(All_Controls(C))
        Next
        Return L
    End Function

    ''' <summary>The default frm_Main of the program's thread (My.Forms keeps one per thread).</summary>
    Public Shared Function Main_Form() As frm_Main
        Return UI(Function() CallerID.My.MyProject.Forms.frm_Main)
    End Function
    Public Shared Function Line_Form() As frm_Line
        Return CType(GetType(frm_Main).GetField("xFrm_Line", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Main_Form), frm_Line)
    End Function
    ''' <summary>The text of the control named Name on MeForm (a private one of the designer).</summary>
    Public Shared Function Text_Of(ByVal MeForm As Control, ByVal Name As String) As String
        Return UI(Function() MeForm.Controls.Find(Name, True)(0).Text)
    End Function
    Public Shared Function Scalar(ByVal SQL As String) As Object
        Return UI(Function() RALVELIN_Data.Find_Data(Nothing, SQL))
    End Function

    Private Shared Sub Behind_Lock()
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Yes
        RALVELIN_Public = New RALVELIN.Public.Poblic(G_Form_BackColor, G_Cmd_BackColor)
        RALVELIN_Error = New RALVELIN.Error.RALVELIN_Error(RALVELIN_Public, IO.Path.GetTempPath())
        RALVELIN_Date = New RALVELIN.Public._Date
        RALVELIN_User = New RALVELIN.Public.User
        RALVELIN_Public.User = RALVELIN_User
        Mdl_Setting_File_Load()
        RALVELIN_Data = New RALVELIN.Data.Databank(Nothing, Nothing, Nothing, RALVELIN_Public, RALVELIN_Error)
        RALVELIN_Data.db_ServerName = "127.0.0.1" : RALVELIN_Data.db_UserName = "sa" : RALVELIN_Data.db_Password = "x" : RALVELIN_Data.db_Patch = ""
        ' As Dir_Server finds it for the DB.DB server 127.0.0.1.
        RALVELIN_Data.IS_Server = True
        If Not RALVELIN_Data.Database_Open("RALVELIN_CallerID", "RALVELIN_CallerID", "", True) Then Throw New Exception("RALVELIN_CallerID does not open")
        RALVELIN_Back = New RALVELIN.Data.BackUP(RALVELIN_Data.Con, RALVELIN_Data.IS_Server)
        Dim Tools As New RALVELIN.Tools.Set_New(RALVELIN_Data, RALVELIN_Public, RALVELIN_Error, RALVELIN_User)
        ' Rows of earlier runs go; two lines and the contacts of the other software.
        For Each Cmd In {"Delete From Call_Event", "Delete From Lines Where Code_Line > 1", "Delete From User_Setting Where Code_User > 1",
                         "Delete From ST_Taghvim", "Insert into Lines (Code_Line, Name_Line) Values (2, N'خط 2')",
                         "Alter View List_Tel as " & vbCrLf & Contacts,
                         "Exec Del_Filde " & RALVELIN_Public.Get_TMP_Name("C_Rpt_", False), "Exec Del_Filde " & RALVELIN_Public.Get_TMP_Name("ST_Rpt_", False)}
            RALVELIN_Data.Sql_Command(Nothing, Cmd)
        Next
        MDL_Short_Load()
        If Not Mdl_UserCheck(Nothing, 1, "1234") Then Throw New Exception("user 1 does not log in")
        Mdl_Setting_Update_Master()
        Mdl_Setting_Data_load()
        MDL_Back_UP_Setting()
        RALVELIN.Chat.State.AppState.CurrentUser = RALVELIN_User
        RALVELIN.Chat.State.AppState.ProfileData = RALVELIN_Public

        Server = New CallerIdServer.Server With {.Port = 0, .Gap_Ms = 50}
        Dim Port As Integer = Server.Start()
        Dim Params() As RALVELIN.Data.Databank.RALVELIN_Parametr = {New RALVELIN.Data.Databank.RALVELIN_Parametr("@Port", SqlDbType.Int, Port)}
        RALVELIN_Data.ExecuteNonquery(Nothing, "Update Setting Set Port_Server = @Port Where Code_Set = 1", CommandType.Text, Params)
        CallerID.My.MyProject.Forms.frm_Main.Show()
        ' The bar has read the port: the setting goes back to the program's default.
        RALVELIN_Data.Sql_Command(Nothing, "Update Setting Set Port_Server = 2356 Where Code_Set = 1")
    End Sub
End Class
