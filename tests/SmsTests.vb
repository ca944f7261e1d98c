Imports System.Net
Imports Xunit
Imports RALVELIN.Public
Imports RALVELIN.Data
Imports RALVELIN.SMS

''' <summary>
''' The SMS jobs (RALVELIN.SMS) through the providers' stand-in (stubs/SmsProviders, started here on
''' a free 127.0.0.1 port; the web-service URL settings point at it) and the SQL Server stand-in
''' (127.0.0.1, port STANDIN_PORT or 1433, with db/CRM.sql loaded), after the start's set-up: database
''' open, user 1 logged in, panels 1-3 (SmsApp, Sepahan, PayamKotah) with panel 1 the default.
''' </summary>
Public Class SmsTests
    Friend Shared Server As SmsProviders.SmsServer
    Private Shared Data As Databank
    Private Shared Z As Z_SMS
    Private Shared ReadOnly Lines() As String = {"", "3000101", "3000102", "3000103"}
    Private Shared Pub As Poblic, Err As RALVELIN.Error.RALVELIN_Error, U As User

    ''' <summary>RALVELIN.SMS keeps one database, user and settings per process: a CRM main window made
    ''' since (other tests) handed it the CRM's, so each test hands it these again.</summary>
    Public Sub New()
        Start()
        Z._New(Data, Err, Pub, U, New _Date)
    End Sub

    Friend Shared Sub Start()
        If Z IsNot Nothing Then Exit Sub
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Ok
        Server = New SmsProviders.SmsServer
        For i As Integer = 1 To 3
            Server.AddAccount("crm" & i, "secret", Lines(i), 1000)
        Next
        Dim Url As String = "http://127.0.0.1:" & Server.Start(IPAddress.Loopback, 0) & "/webservice/"
        ' My.MySettings of RALVELIN.SMS: the URL settings the generated clients read.
        Dim Settings As System.Configuration.ApplicationSettingsBase = Type.GetType("My.MySettings, RALVELIN.SMS").GetProperty("Default").GetValue(Nothing)
        Settings("RALVELIN_SMS_WS_SmsApp_v2") = Url & "v2.asmx"
        Settings("RALVELIN_SMS_WS_Sepahan_smsSendWebServiceforPHP") = Url & "smsSendWebServiceforphp.asmx"
        Settings("RALVELIN_SMS_WS_PayamKotah_SMSPanel") = Url & "service.asmx"

        Pub = New Poblic(Color.White, Color.Gray)
        Err = New RALVELIN.Error.RALVELIN_Error(Pub)
        Data = New Databank("RALVELIN_CRM", "standin", "standin", Pub, Err)
        Data.db_ServerName = "127.0.0.1," & If(Environment.GetEnvironmentVariable("STANDIN_PORT"), "1433")
        Assert.True(Data.Database_Open("RALVELIN_CRM", "", "", True))
        Run("Delete From SMS_Panel Where Code_Namad In (1, 2, 3)")
        For i As Integer = 1 To 3
            Run("Insert Into SMS_Panel (Code_Namad, Name_____Namad, User_____Namad, Pass_____Namad, GID_IP, Length_IPn______) Values (" & i & ", N'panel', 'crm" & i & "', 'secret', '" & Lines(i) & "', 0)")
        Next
        Run("Delete From SMS_I_Setting Where Code_I_Setting = 1")
        Run("Insert Into SMS_I_Setting (Code_I_Setting, Code_IPn, Timer, IS_I_Def, IS_I_GSM, IS_Timer) Values (1, 1, 60, 1, 0, 0)")
        U = New User
        U.z_User.Code_User = 1
        Z = New Z_SMS
        Z._New(Data, Err, Pub, U, New _Date)
    End Sub

    Private Shared Sub Run(SQL As String)
        Assert.True(Data.Sql_Command(Nothing, SQL))
    End Sub

    ''' <summary>BGN and Refrence of the last message kept for the mobile.</summary>
    Private Shared Function Last_Send(Mobile As String, ByRef Refrence As Object) As Integer
        Return Data.Find_Dual_Data(Nothing, "Select BGN, Refrence From Tbl_SMS_Send Where ID_Send = (Select Max(ID_Send) From Tbl_SMS_Send Where Mobile = '" & Mobile & "')", Refrence)
    End Function

    <Fact>
    Public Sub One_send_goes_out_through_each_provider_and_is_kept_with_its_id()
        Start()
        For P As Integer = 1 To 3
            Dim Mobile As String = "0912000000" & P, Matn As String = "سلام " & Guid.NewGuid.ToString("N")
            Assert.True(Z.One_Send(Nothing, Nothing, 0, Mobile, Matn, 2, P))
            Dim M As SmsProviders.Message = Server.Sent.Last
            Assert.Equal({Mobile, Matn, Lines(P)}, {M.To, M.Text, M.From})
            Dim Refrence As Object = Nothing
            Assert.Equal(CInt(SMS_INT.SMS_Status_Delivery.Send), Last_Send(Mobile, Refrence))
            Assert.Equal(M.Id, CLng(Refrence))
        Next
    End Sub

    <Fact>
    Public Sub Bulk_send_reaches_each_number_of_the_view_once()
        Start()
        Dim View As String = "TMP_SMS_" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Run("Create View " & View & " AS Select 0 AS Code_SMS, N'' AS Onvan, N'a' AS Name_SMS, '09120000011' AS Mobile" &
            " Union All Select 0, N'', N'b', '989120000011' Union All Select 0, N'', N'c', '09120000012'")
        Try
            Dim Before As Integer = Server.Sent.Count
            Dim F As New frm_SMS_All(View, Z, Nothing, "پیام گروهی", Nothing)
            F.Show()
            CType(F.Controls.Find("cmd_Send", True)(0), Button).PerformClick()
            Assert.Equal(DialogResult.Yes, F.DialogResult)
            F.Close()
            Assert.Equal({"09120000011", "09120000012"}, Server.Sent.Skip(Before).Select(Function(m) m.To).OrderBy(Function(m) m).ToArray)
            ' Both forms read as the whole number.
            Dim Format_Mobile = GetType(frm_SMS_All).Assembly.GetType("RALVELIN.SMS.Mdl_SMS").GetMethod("Format_Mobile")
            Assert.Equal({"+989120000011", "+989120000011"}, {Format_Mobile.Invoke(Nothing, {"989120000011"}), Format_Mobile.Invoke(Nothing, {"09120000011"})})
        Finally
            Run("Drop View " & View)
        End Try
    End Sub

    <Fact>
    Public Sub Delivery_status_is_read_back_for_sent_messages()
        Start()
        Z.One_Send(Nothing, Nothing, 0, "09120000021", "تحویل", 2)
        Z.One_Send(Nothing, Nothing, 0, "12345", "نرسیده", 2)
        Assert.True(Z.Check_Delivery() >= 2)
        Assert.Equal(CInt(SMS_INT.SMS_Status_Delivery.OK), Last_Send("09120000021", Nothing))
        Assert.Equal(CInt(SMS_INT.SMS_Status_Delivery.Not_Delivered), Last_Send("12345", Nothing))
    End Sub

    <Fact>
    Public Sub Inbox_messages_of_the_line_are_kept_once()
        Start()
        Dim Matn As String = "ورودی " & Guid.NewGuid.ToString("N")
        Server.Deliver(Lines(1), "09121234567", Matn)
        Assert.True(Z.Recive_SMS() >= 1)
        Z.Recive_SMS()
        Assert.Equal(1, CInt(Data.Find_Data(Nothing, "Select Count(*) From SMS_Receive Where Matn_Receiv_____ = N'" & Matn & "' And Mobile_______ = '09121234567' And Code_Namad = 1")))
    End Sub

    <Fact>
    Public Sub Credit_is_the_default_panels_account_credit()
        Start()
        Assert.Equal(Server.Accounts(0).Credit, Z.Get_Credit())
    End Sub

    <Fact>
    Public Sub Placeholders_take_the_records_values_or_their_captions_in_a_preview()
        Start()
        Run("Delete From SMS_Template Where Code_SMS_Template = 9001")
        Run("Insert Into SMS_Template (Code_SMS_Template, Name_SMS_Template, Matn_SMS_Template) Values (9001, N'علی', Null)")
        Dim M As New Magic_SMS(505, "الگو", "SMS_Template", "Code_SMS_Template")
        M.Add("@NAME@", "SMS_Template.Name_SMS_Template", "نام", " ")
        M.Add("@MATN@", "SMS_Template.Matn_SMS_Template", "متن", "-")
        Assert.Equal("سلام علی -", Z.Replcae_SMS_Find({M}, "سلام @NAME@ @MATN@", 9001))
        Assert.Equal("سلام «نام» «متن»", Z.Replcae_SMS_Find({M}, "سلام @NAME@ @MATN@"))
    End Sub

    <Fact>
    Public Sub Long_text_is_split_at_spaces_within_the_panels_length()
        Assert.Equal({"aaaa bbbb", "cccc dddd"}, SMS_INT.Split_Matn("aaaa bbbb cccc dddd", 10))
        Assert.Equal({"abcde", "fghij", "kl"}, SMS_INT.Split_Matn("abcdefghijkl", 5))
        Assert.Equal({"aaaa bbbb cccc"}, SMS_INT.Split_Matn("aaaa bbbb cccc", 0))
    End Sub
End Class
