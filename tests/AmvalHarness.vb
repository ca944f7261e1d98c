Imports System.Data.SqlClient
Imports System.Threading
Imports Amval
Imports Xunit

' The Amval tests run alone: the program's globals, its default forms and the answer of the message
' boxes (RALVELIN_Error.Answer) are shared by the whole process.
<CollectionDefinition("Amval", DisableParallelization:=True)>
Public Class AmvalCollection
End Class

''' <summary>
''' Sets up what Amval's subMain.Main leaves after its licence check (globals, RALVELIN_Amval open on
''' the SQL Server stand-in, user 1 logged in, schema and settings loaded) on a thread of its own that
''' runs the message loop. The documents and definitions of earlier runs are cleared first, and the
''' accounting stand-in (stubs/Accounting) is loaded when it is missing.
''' </summary>
Public Class AmvalHarness
    Private Shared UI_Form As Form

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
    ''' <summary>Starts Work on the program's thread without waiting (it opens a modal dialog); the result tells when it is done.</summary>
    Public Shared Function UI_Post(ByVal Work As Action) As IAsyncResult
        Return UI_Form.BeginInvoke(Work)
    End Function
    ''' <summary>The form of type F the program opened, once it is shown (Nothing after 10 s).</summary>
    Public Shared Function Opened(Of F As Form)() As F
        Dim Found As F = Nothing
        Dim Until As Date = Now.AddSeconds(10)
        Do
            Found = UI(Function() Application.OpenForms.OfType(Of F).LastOrDefault(Function(X) X.Visible))
            If Found IsNot Nothing Then Return Found
            Thread.Sleep(100)
        Loop While Now < Until
        Return Nothing
    End Function
    ''' <summary>Makes form F on the program's thread and shows it (its Load runs), not modal.</summary>
    Public Shared Function Show(Of F As Form)(ByVal Make As Func(Of F)) As F
        Return UI(Function()
                      Dim Frm As F = Make()
                      Frm.Show()
                      Return Frm
                  End Function)
    End Function

    ''' <summary>Closes the forms a test left open, but not the windows the other programs' harnesses
    ''' keep open on the same thread (the CRM's and CallerID's).</summary>
    Public Shared Sub Close_All()
        Dim Others = {GetType(CRM.MdiMainForm).Assembly, GetType(CallerID.frm_Main).Assembly}
        UI(Sub()
               For Each Frm As Form In Application.OpenForms.Cast(Of Form).Where(Function(X) X IsNot UI_Form AndAlso Not Others.Contains(X.GetType.Assembly)).ToList
                   Frm.Dispose()
               Next
           End Sub)
    End Sub
    Public Shared Function Scalar(ByVal SQL As String) As Object
        Return UI(Function() RALVELIN_Data.Find_Data(Nothing, SQL))
    End Function
    Public Shared Sub Exec(ByVal SQL As String)
        If Not UI(Function() RALVELIN_Data.Sql_Command(Nothing, SQL)) Then Throw New Exception("failed: " & SQL)
    End Sub
    ''' <summary>Book value of an asset (dbo.Get_Price_END).</summary>
    Public Shared Function Book(ByVal Code_Amval As Long) As Long
        Return CLng(Scalar("Select dbo.Get_Price_END(" & Code_Amval & ")"))
    End Function

    ''' <summary>
    ''' Definitions the documents need: methods 1 straight-line, 2 declining 25%, 3 fixed 1,200,000 a
    ''' year; an accounting link; goods 1..3 with these methods; custodians 1 and 2 of the head office.
    ''' </summary>
    Public Shared Sub Base()
        If CLng(Scalar("Select Count(*) From AT_Hesab Where Code_Hesab = 1")) > 0 Then Return
        For Each Cmd In {"Insert into AT_Ravesh (Code_Ravesh, Name_Ravesh, Noe_Ravesh, Vahed_Ravesh, BGN, Date_Update) Values (1, N'مستقیم', 1, 0, 1, GETDATE())",
                         "Insert into AT_Ravesh (Code_Ravesh, Name_Ravesh, Noe_Ravesh, Vahed_Ravesh, BGN, Date_Update) Values (2, N'نزولی', 2, 25, 1, GETDATE())",
                         "Insert into AT_Ravesh (Code_Ravesh, Name_Ravesh, Noe_Ravesh, Vahed_Ravesh, BGN, Date_Update) Values (3, N'ثابت', 4, 1200000, 1, GETDATE())",
                         "Insert into AT_Hesab (Code_Hesab, Name_Hesab, ACC_M, ACC_E, ACC_A, ACC_T, ACC_F, Code_User, Date_Update, BGN, ACC_D, ACC_H, ACC_Z) Values (1, N'اثاثیه', '1202', '8103', '1209', '8102', '1201', 1, GETDATE(), 1, '6101', '8101', '8103')",
                         "Update AT_Forosh Set ACC_M = '2101' Where Code_Forosh = 1",
                         "Insert into AT_Kala (Code_Kala, Name_Kala, Name_Latin, Code_AT_Vahed, Code_AT_Groh, Code_Ravesh, Code_User, Date_Update, BGN) Values (1, N'میز', '', 1001, 1, 1, 1, GETDATE(), 1)",
                         "Insert into AT_Kala (Code_Kala, Name_Kala, Name_Latin, Code_AT_Vahed, Code_AT_Groh, Code_Ravesh, Code_User, Date_Update, BGN) Values (2, N'رایانه', '', 1002, 2, 2, 1, GETDATE(), 1)",
                         "Insert into AT_Kala (Code_Kala, Name_Kala, Name_Latin, Code_AT_Vahed, Code_AT_Groh, Code_Ravesh, Code_User, Date_Update, BGN) Values (3, N'خودرو', '', 1002, 3, 3, 1, GETDATE(), 1)",
                         "Insert into AT_Personel (Code_Personel, Name_Personel, BGN, Code_Shobe, Code_ACC, Code_User) Values (1, N'احمدی', 1, 100, '', 1)",
                         "Insert into AT_Personel (Code_Personel, Name_Personel, BGN, Code_Shobe, Code_ACC, Code_User) Values (2, N'کریمی', 1, 100, '', 1)"}
            Exec(Cmd)
        Next
    End Sub
    ''' <summary>
    ''' Asset Code of goods Kala, in use since Date_B with a five-year life and scrap value ES, bought
    ''' for Price on invoice Code (warehouse 100), as frm_T_Amval and frm_K_Faktor leave it.
    ''' </summary>
    Public Shared Sub Bought(ByVal Code As Long, ByVal Kala As Integer, ByVal Price As Long, Optional ByVal ES As Long = 0, Optional ByVal Date_B As String = "1405/01/10")
        Base()
        Exec("Insert into AT_Amval (Code_Amval, Code_Kala, Name_Amval, Code_Hesab, Pelak, Date_B, Price_ES, Price_Amval, Code_User, BGN, Omr_Amval, Code_AT_Vaziat, Price_First, Level_U, Omr_Mah) Values (" &
             Code & ", " & Kala & ", N'اموال " & Code & "', 1, '" & Code & "', '" & Date_B & "', " & ES & ", " & Price & ", 1, 1, 5, 1, " & Price & ", 1, 0)")
        Exec("Insert into AT_Faktor (Code_F, Date_F, SN_F, Code_Forosh, Code_Anbar, Sharh_F, Takhfif_F, Price_Kol, IS_Mal, Price_Mal, Price_Avarez, Code_User, Level_U, ID_SYS, BGN, Date_Update, Dore) Values (" &
             Code & ", '1405/01/05', '" & Code & "', 1, 100, N'', 0, " & Price & ", 0, 0, 0, 1, 1, 1, 1, GETDATE(), 1405)")
        Exec("Insert into AT_Faktor_DTL (Code_F, Code_Amval, Price, Takhfif) Values (" & Code & ", " & Code & ", " & Price & ", 0)")
    End Sub
    ''' <summary>Asset Code handed over (handover Code) to custodian Personel.</summary>
    Public Shared Sub Handed(ByVal Code As Long, Optional ByVal Personel As Integer = 1)
        Exec("Insert into A_Tahvil (Code_Tahvil, Date_Tahvil, SN_Tahvil, Code_AT_Hazine, Code_Anbar, Sharh_Tahvil, Code_Personel, Code_AT_Makan, Matn_Tahvil, Price_Kol, Level_U, Code_User, BGN) Values (" &
             Code & ", '1405/01/20', '', 1021, 100, N'', " & Personel & ", 1, N'', 0, 1, 1, 1)")
        Exec("Insert into A_Tahvil_Dtl (Code_Tahvil, Code_Amval, Price, SN1, SN2) Values (" & Code & ", " & Code & ", 0, '', '')")
    End Sub

    Private Shared Sub Behind_Lock()
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Yes
        RALVELIN_Public = New RALVELIN.Public.Poblic(Amval.My.MySettings.Default.Form_BackColor, Amval.My.MySettings.Default.cmd_BackColor)
        RALVELIN_Error = New RALVELIN.Error.RALVELIN_Error(RALVELIN_Public, IO.Path.Combine(IO.Path.GetTempPath(), "Amval_Tests"))
        RALVELIN_Date = New RALVELIN.Public._Date
        RALVELIN_User = New RALVELIN.Public.User
        RALVELIN_Public.User = RALVELIN_User
        ID_SYS_TMP = 7
        Mdl_Setting_File_Load()
        RALVELIN_Data = New RALVELIN.Data.Databank(Nothing, Nothing, Nothing, RALVELIN_Public, RALVELIN_Error)
        RALVELIN_Data.db_ServerName = "127.0.0.1" : RALVELIN_Data.db_UserName = "sa" : RALVELIN_Data.db_Password = "x" : RALVELIN_Data.db_Patch = ""
        Accounting()
        If Not RALVELIN_Data.Database_Open("RALVELIN_Amval", "RALVELIN_Amval", "", True) Then Throw New Exception("RALVELIN_Amval does not open")
        Dim Tools As New RALVELIN.Tools.Set_New(RALVELIN_Data, RALVELIN_Public, RALVELIN_Error, RALVELIN_User)
        For Each Table In {"A_Estehlak", "A_Zayeat", "A_Forosh", "A_Afzayesh", "A_Tamir", "A_Enteghal_Dtl", "A_Enteghal", "A_Tahvil_Dtl", "A_Tahvil", "AT_Faktor_DTL", "AT_Faktor",
                           "AT_Amval_Dtl", "AT_Amval", "AT_Kala", "AT_Hesab", "AT_Ravesh", "AT_Personel", "User_Opr", "RENBEBEX_Maly_1_1405.dbo.HS_Sanad_Dtl", "RENBEBEX_Maly_1_1405.dbo.HS_Sanad"}
            RALVELIN_Data.Sql_Command(Nothing, "Delete From " & Table)
        Next
        For Each Cmd In {"Delete From AT_Anbar Where Code_Anbar <> 100", "Delete From AT_Shobe Where Code_Shobe <> 100", "Delete From AT_Forosh Where Code_Forosh <> 1",
                         "Delete From AT_Dore Where Code_Dore Not In (1392, 1405)", "Delete From User_Setting Where Code_User > 1"}
            RALVELIN_Data.Sql_Command(Nothing, Cmd)
        Next
        MDL_Short_Load()
        If Not Mdl_UserCheck(Nothing, 1, "1234") Then Throw New Exception("user 1 does not log in")
        Mdl_Setting_Update_Master()
        Mdl_Setting_Data_load()
    End Sub

    ''' <summary>Loads stubs/Accounting/Accounting.sql (GO batches) when its databases are missing.</summary>
    Private Shared Sub Accounting()
        Using Con As New SqlConnection("Data Source=127.0.0.1;Initial Catalog=master;User ID=sa;Password=x;Pooling=False")
            Con.Open()
            Using Cmd As New SqlCommand("Select Count(*) From sys.databases Where name = 'RENBEBEX_Maly_1_1405'", Con)
                If CInt(Cmd.ExecuteScalar()) > 0 Then Return
            End Using
            Dim Dir As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            Do Until IO.File.Exists(IO.Path.Combine(Dir.FullName, "stubs", "Accounting", "Accounting.sql"))
                Dir = Dir.Parent
            Loop
            Dim Script As String = IO.File.ReadAllText(IO.Path.Combine(Dir.FullName, "stubs", "Accounting", "Accounting.sql"))
            For Each Batch In Text.RegularExpressions.Regex.Split(Script, "^\s*GO\s*$", Text.RegularExpressions.RegexOptions.Multiline)
                If Batch.Trim = "" Then Continue For
                Using Cmd As New SqlCommand(Batch, Con)
                    Cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
End Class
