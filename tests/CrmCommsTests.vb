Imports System.Net
Imports System.Reflection
Imports CRM
Imports Xunit

''' <summary>
''' The CRM main window's SMS, phone line and e-mail joins behind its licence check (CrmHarness):
''' its menus and timer against the SMS providers' stand-in (the one SmsTests starts, panel 1 the
''' default), the Asterisk stand-in and the mail stand-in.
''' </summary>
<Collection("CRM")>
Public Class CrmCommsTests
    Private Const Mobile As String = "09123009301"

    Public Sub New()
        SmsTests.Start()
        CrmHarness.Start()
        For Each SQL As String In {
            "Delete From C_Contacts Where Code_Contacts = 9301",
            "Insert Into C_Contacts (Code_Contacts, Onvan, Name_Contacts, Fame_Contacts, Mobile, Tel1, Stars) Values (9301, N'آقای', N'رضا', N'پیامکی', '" & Mobile & "', '22334455', 3)",
            "Delete From SMS_Setting_Send Where ID_SSS = 9301"}
            CrmHarness.Exec(SQL)
        Next
    End Sub

    ''' <summary>A control of a 005/010 form (their fields are Friend to their own assembly).</summary>
    Private Shared Function Part(Of T)(ByVal Owner As Object, ByVal Name As String) As T
        Return CType(Owner.GetType.GetProperty(Name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(Owner), T)
    End Function
    ''' <summary>Clicks a main-window menu item without waiting: the item may open a modal dialog.</summary>
    Private Shared Sub Menu_Click(ByVal Item As Func(Of MdiMainForm, ToolStripItem))
        Dim Main As MdiMainForm = CrmHarness.Main_Form()
        Main.BeginInvoke(New Action(Sub() Item(Main).PerformClick()))
    End Sub
    Private Shared Function Open_Form(Of F As Form)() As F
        Assert.True(CrmHarness.Wait(Function() Application.OpenForms.OfType(Of F).Any))
        Return CrmHarness.UI(Function() Application.OpenForms.OfType(Of F).First)
    End Function
    ''' <summary>Clicks a list item of the main menu and gives the rows of the list it opens (cells joined by "|"), closing it.</summary>
    Private Shared Function List_Rows(ByVal Item As ToolStripMenuItem) As String()
        Dim Lists = Function() CrmHarness.Main_Form().Controls.OfType(Of frm_MSH).ToList
        Dim Before = CrmHarness.UI(Lists)
        CrmHarness.UI(Sub() Item.PerformClick())
        Return CrmHarness.UI(Function()
                                 Dim F As frm_MSH = Lists().Except(Before).Single
                                 Dim R = F.MSH.Rows.Select(Function(x) String.Join("|", x.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value & "")))).ToArray
                                 F.Close()
                                 Return R
                             End Function)
    End Function
    Private Shared Function Sent(ByVal Matn As String) As SmsProviders.Message
        Dim Until As Date = Now.AddSeconds(10)
        Do
            SyncLock SmsTests.Server.Sent
                Dim M = SmsTests.Server.Sent.FirstOrDefault(Function(x) x.Text = Matn)
                If M IsNot Nothing Then Return M
            End SyncLock
            Threading.Thread.Sleep(100)
        Loop While Now < Until
        Return Nothing
    End Function

    <Fact>
    Public Sub Send_one_from_the_SMS_menu_reaches_the_provider_and_is_kept_for_the_contact()
        Dim Matn As String = "منو " & Guid.NewGuid.ToString("N")
        Menu_Click(Function(M) M.Mt_SMS_SendOne)
        Dim Frm As RALVELIN.SMS.frm_SMS_Event = Open_Form(Of RALVELIN.SMS.frm_SMS_Event)()
        CrmHarness.UI(Sub()
                          Part(Of TextBox)(Frm, "txt_Mobile").Text = Mobile
                          Part(Of TextBox)(Frm, "txt_Matn").Text = Matn
                          Part(Of System.Windows.Forms.Button)(Frm, "cmd_OK").PerformClick()
                      End Sub)
        Dim Msg As SmsProviders.Message = Sent(Matn)
        Assert.NotNull(Msg)
        Assert.Equal(Mobile, Msg.To)
        Assert.True(CrmHarness.Wait(Function() CInt(CrmHarness.Scalar("Select Count(*) From Tbl_SMS_Send Where Code_SMS = 9301 And BGN = 4 And Refrence = " & Msg.Id & " And Matn_Send = N'" & Matn & "'")) = 1))
    End Sub

    <Fact>
    Public Sub Receive_menu_lists_an_incoming_message_under_the_contacts_name()
        Dim Matn As String = "ورودی " & Guid.NewGuid.ToString("N")
        SmsTests.Server.Deliver("3000101", Mobile, Matn)
        ' One from an unknown number, read right after it, stays without a contact.
        SmsTests.Server.Deliver("3000101", "09129999301", Matn & "?")
        CrmHarness.UI(Sub() CrmHarness.Main_Form().Mt_SMS_Recive.PerformClick())
        Dim Items As String() = CrmHarness.UI(Function() Part(Of ListBox)(CrmHarness.Main_Form().Z_SMS1, "lst_SMS").Items.Cast(Of Object).Take(2).Select(Function(X) X.ToString).ToArray)
        Assert.Equal({"09129999301: " & Matn & "?", "آقای رضا پیامکی: " & Matn}, Items)
        Assert.Equal(1, CInt(CrmHarness.Scalar("Select Count(*) From SMS_Receive Where Matn_Receiv_____ = N'" & Matn & "?' And IsNull(Code_______SMS, 0) = 0")))
    End Sub

    <Fact>
    Public Sub The_main_windows_timer_sends_the_queued_message_once_the_settings_ask_for_it()
        Dim Matn As String = "صف " & Guid.NewGuid.ToString("N")
        Dim Save_Setting = Sub(Timer As Boolean)
                               CrmHarness.UI(Sub()
                                                 Using F As New RALVELIN.SMS.frm_SMS_Internet(CrmHarness.Main_Form().Z_SMS1)
                                                     F.Show()
                                                     Part(Of System.Windows.Forms.CheckBox)(F, "chk_Timer").Checked = Timer
                                                     Part(Of NumericUpDown)(F, "num_Timer").Value = 1
                                                     Part(Of System.Windows.Forms.Button)(F, "cmd_Save").PerformClick()
                                                 End Using
                                             End Sub)
                           End Sub
        CrmHarness.Exec("Insert Into SMS_Send (Code_SMS, Mobile, Matn_Send, Code_IPn, BGN) Values (9301, '" & Mobile & "', N'" & Matn & "', 1, 0)")
        Save_Setting(True)
        Try
            Assert.NotNull(Sent(Matn))
            Assert.True(CrmHarness.Wait(Function() CInt(CrmHarness.Scalar("Select BGN From SMS_Send Where Matn_Send = N'" & Matn & "'")) <> 0))
        Finally
            Save_Setting(False)
        End Try
    End Sub

    <Fact>
    Public Sub The_outbox_menu_lists_the_queued_messages_only()
        Dim Matn As String = "صندوق " & Guid.NewGuid.ToString("N")
        CrmHarness.Exec("Insert Into SMS_Send (Code_SMS, Mobile, Matn_Send, Code_IPn, BGN) Values (9301, '" & Mobile & "', N'" & Matn & "', 1, 0)")
        Try
            Dim Texts As String() = List_Rows(CrmHarness.Main_Form().Mt_SMS_SendList)
            Assert.Single(Texts, Function(x) x.Contains(Matn))
            Assert.DoesNotContain(Texts, Function(x) x.Contains("منو "))
        Finally
            CrmHarness.Exec("Delete From SMS_Send Where Matn_Send = N'" & Matn & "'")
        End Try
    End Sub

    <Fact>
    Public Sub Saving_a_new_meeting_sends_the_meeting_rule_text_to_its_contact()
        Dim Key As String = Guid.NewGuid.ToString("N").Substring(0, 8)
        For Each SQL As String In {
            "Delete From SUB_Child Where ID_SC = 1003001",
            "Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1003001, 1, 1003, N'حضوری')",
            "Insert Into SMS_Setting_Send (ID_SSS, Noe_Form, Name_SS, IS_SMS, Noe_Send, Matn_SMS, BGN, Code_User) Values (9301, 108, N'جلسه', 1, 2, N'جلسه @Matn_C_Meeting@', 1, 1)"}
            CrmHarness.Exec(SQL)
        Next
        Try
            CrmHarness.UI(Sub()
                              Using F As New frm_C_Meeting
                                  F.Show()
                                  F.Code_Contacts.Value = 9301
                                  F.Code_User_Meeting.Value = 1
                                  F.Code_SL_Meeting.ID = 1003001
                                  F.Matn_C_Meeting.Text = Key
                                  F.CmdSave.PerformClick()
                                  Assert.Equal(DialogResult.Yes, F.DialogResult)
                              End Using
                          End Sub)
            Dim Msg As SmsProviders.Message = Sent("جلسه " & Key)
            Assert.NotNull(Msg)
            Assert.Equal(Mobile, Msg.To)
        Finally
            CrmHarness.Exec("Delete From SMS_Setting_Send Where ID_SSS = 9301")
            CrmHarness.Exec("Delete From MA_C_Meeting Where Code_Contacts = 9301")
        End Try
    End Sub

    <Fact>
    Public Sub The_birthday_label_sends_to_the_contact_whose_birthday_is_today()
        Dim Matn As String = "تولد " & Guid.NewGuid.ToString("N")
        ' A contact report closed before its timer's first tick (frm_RPT_S) makes its view, of the same name, after it.
        CrmHarness.Exec("Exec Del_Filde " & MdlsPoblic.E_Public.Get_TMP_Name("C_Rpt_", False))
        CrmHarness.Exec("Update C_Contacts Set Date_Tavalod = '1360/" & Strings.Right(MeDate, 5) & "' Where Code_Contacts = 9301")
        Try
            CrmHarness.UI(Sub() MdiMainForm_Events.Main_SMS_Date(CrmHarness.Main_Form().Tsl_Tavalod_KH))
            Menu_Click(Function(M) M.Tsl_Tavalod_KH)
            Dim All As RALVELIN.SMS.frm_SMS_All = Open_Form(Of RALVELIN.SMS.frm_SMS_All)()
            CrmHarness.UI(Sub()
                              Part(Of TextBox)(All, "txt_Matn").Text = Matn
                              Part(Of System.Windows.Forms.Button)(All, "cmd_Send").PerformClick()
                          End Sub)
            Dim Msg As SmsProviders.Message = Sent(Matn)
            Assert.NotNull(Msg)
            Assert.Equal(Mobile, Msg.To)
        Finally
            CrmHarness.Exec("Update C_Contacts Set Date_Tavalod = Null Where Code_Contacts = 9301")
        End Try
    End Sub

    <Fact>
    Public Sub The_modem_settings_menu_lists_the_modem_settings()
        CrmHarness.Exec("Insert Into SMS_Setting (ID_Setting, SendTimeout, CM_Protocol, CM_Port, PINCode) Values (9301, 30, 1, 7, '4321')")
        Try
            Dim Texts As String() = List_Rows(CrmHarness.Main_Form().Mt_SMS_Modem_Setting)
            Assert.Single(Texts, Function(x) x.Contains("4321"))
        Finally
            CrmHarness.Exec("Delete From SMS_Setting Where ID_Setting = 9301")
        End Try
    End Sub

    <Fact>
    Public Sub The_excel_menu_sends_to_the_numbers_of_the_file_and_refuses_a_file_without_one()
        Dim Matn As String = "اکسل " & Guid.NewGuid.ToString("N")
        Dim Empty_File As String = IO.Path.Combine(IO.Path.GetTempPath(), "sms_empty.xlsx"), Full_File As String = IO.Path.Combine(IO.Path.GetTempPath(), "sms_full.xlsx")
        ToolsScreensTests.Write_Sheet(Empty_File, "Sheet1", {"شماره", "نام"})
        ToolsScreensTests.Write_Sheet(Full_File, "Sheet1", {"شماره", "نام"}, {"09123009311", "علی"}, {"09123009312"})
        Dim Log As String = CrmHarness.UI(Function() MdlsPoblic.E_Public.Dir_Error)
        Dim Before As Integer = If(IO.File.Exists(Log), IO.File.ReadAllLines(Log).Length, 0)
        Menu_Click(Function(M) M.Mt_SMS_Send_All)
        Dim Frm As frm_SMS_Send_Excell = Open_Form(Of frm_SMS_Send_Excell)()
        CrmHarness.UI(Sub()
                          Frm.txt_File.Text = Empty_File
                          Frm.cmd_Send.PerformClick()
                      End Sub)
        Assert.Contains(IO.File.ReadAllLines(Log).Skip(Before), Function(L) L.Contains("فایل اکسلی با شماره همراه برگزینید"))
        Frm.BeginInvoke(New Action(Sub()
                                       Frm.txt_File.Text = Full_File
                                       Frm.cmd_Send.PerformClick()
                                   End Sub))
        Dim All As RALVELIN.SMS.frm_SMS_All = Open_Form(Of RALVELIN.SMS.frm_SMS_All)()
        CrmHarness.UI(Sub()
                          Part(Of TextBox)(All, "txt_Matn").Text = Matn
                          Part(Of System.Windows.Forms.Button)(All, "cmd_Send").PerformClick()
                      End Sub)
        Assert.True(CrmHarness.Wait(Function() Frm.DialogResult = DialogResult.Yes))
        Assert.Equal({"09123009311", "09123009312"}, SmsTests.Server.Sent.Where(Function(m) m.Text = Matn).Select(Function(m) m.To).OrderBy(Function(m) m).ToArray)
    End Sub

    <Fact>
    Public Sub A_ringing_call_on_the_main_windows_line_shows_the_contacts_name()
        Dim Ami As New Asterisk.AmiServer("crm", "secret")
        Dim Port As Integer = Ami.Start(IPAddress.Loopback, 0)
        Dim Old_Ext As Integer = CrmHarness.UI(Function() E_User.z_User.Extention)
        Dim Line As RALVELIN.VOIP.CallLine = CrmHarness.UI(Function() CrmHarness.Main_Form().CallLine1)
        ' The settings row as the screen's save writes it, put back afterwards.
        Dim Old As DataRow = UiThread.Setting_Row(E_Data, "S_Setting", "Titr_Report, Company_Desc, Company_ADD, Code_F_Dore, Voip_hostname, Voip_port, Voip_username, Voip_password, Voip_City, Company_Logo")
        Try
            ' The line settings as the settings screen keeps them (password encrypted); with an
            ' extension its save connects the main window's line.
            CrmHarness.UI(Sub()
                              E_User.z_User.Extention = 201
                              Using F As New frm_ST_Setting
                                  F.Show()
                                  If F.txtname.Text = "" Then F.txtname.Text = "شرکت آزمون"
                                  F.Voip_hostname.Text = "127.0.0.1"
                                  F.Voip_port.Text = Port
                                  F.Voip_username.Text = "crm"
                                  F.Voip_password.Text = "secret"
                                  F.CmdSave.PerformClick()
                              End Using
                          End Sub)
            Ami.SendEvent("Event: Newstate" & vbLf & "ChannelState: 5" & vbLf & "CallerIDNum: 201" & vbLf &
                          "ConnectedLineNum: 22334455" & vbLf & "Uniqueid: 1700000000.9" & vbLf)
            Assert.True(CrmHarness.Wait(Function() Line.Status = RALVELIN.VOIP.Z_Asterisk.Status_Line.RingIN))
            Assert.Contains("رضا پیامکی", CrmHarness.UI(Function() Part(Of Label)(Line, "lblName").Text))
        Finally
            CrmHarness.UI(Sub()
                              Line.Logoff()
                              E_User.z_User.Extention = Old_Ext
                              For Each F As Form In Application.OpenForms.OfType(Of RALVELIN.VOIP.Notification).ToList
                                  F.Close()
                              Next
                          End Sub)
            UiThread.Put_Back(E_Data, "S_Setting", Old)
            Ami.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub An_e_mail_sent_from_the_menu_reaches_the_mail_server_and_shows_in_the_sent_list()
        Dim Server As New MailServer.MailServer
        Server.Start(IPAddress.Loopback, 0, 0)
        Try
            CrmHarness.UI(Sub()
                              Using F As New RALVELIN.Email.frm_ST_User_Email(CrmHarness.Main_Form().Z_Email1)
                                  F.Show()
                                  For Each V In {({"Email_Add", "crm@test.local"}), ({"Email_Server", "127.0.0.1"}), ({"Email_Port", CStr(Server.SmtpPort)}),
                                                 ({"Email_Server_pop3", "127.0.0.1"}), ({"Email_Port_pop3", CStr(Server.Pop3Port)})}
                                      F.Controls.Find(V(0), True)(0).Text = V(1)
                                  Next
                                  F.CmdSave_Click(Nothing, EventArgs.Empty)
                              End Using
                          End Sub)
            Menu_Click(Function(M) M.Mt_Email_Send)
            Dim Frm As RALVELIN.Email.frm_Email_Send = Open_Form(Of RALVELIN.Email.frm_Email_Send)()
            CrmHarness.UI(Sub()
                              Frm.Controls.Find("txtTo", True)(0).Text = "customer@test.local"
                              Frm.Controls.Find("txtSubject", True)(0).Text = "از منو"
                              Frm.cmdSend_Click(Nothing, EventArgs.Empty)
                          End Sub)
            Assert.Single(Server.Mailbox("customer@test.local"))
            Menu_Click(Function(M) M.Mt_Email_Send_List)
            Dim List As RALVELIN.Email.frm_Email_Recive_List = Open_Form(Of RALVELIN.Email.frm_Email_Recive_List)()
            Dim Subjects As String() = CrmHarness.UI(Function()
                                                         Dim R = CType(List.Controls.Find("DGW", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells("موضوع").Value)).ToArray
                                                         List.Close()
                                                         Return R
                                                     End Function)
            Assert.Equal({"از منو"}, Subjects)
        Finally
            CrmHarness.Exec("Delete From Email_User Where Code_User = 1")
            CrmHarness.Exec("Delete From Email_Send Where Mail_Copy = '1'")
            Server.Stop()
        End Try
    End Sub
End Class
