Imports CallerID
Imports Xunit
Imports H = Tests.CallerHarness

' CallerID behind its licence check (CallerHarness), with the caller-ID server stand-in sending calls
' on two lines and the other jobs on the SQL Server stand-in.
<Collection("CallerID")>
Public Class CallerTests
    Public Sub New()
        H.Start()
    End Sub

    <Fact>
    Public Sub Incoming_call_shows_on_its_line_with_the_contacts_name_and_opens_the_line_window()
        Dim Line = H.Line_Form
        H.UI(Sub()
                 Line.Hide()
                 Line.Z_CHB_Auto.Checked = True
             End Sub)
        Dim ID As String = H.Server.Feed("IN 1 " & H.Tel1).Split(vbTab(0))(4)
        Assert.True(H.Wait(Function() Line.CallLine1.lblNumber.Text = H.Tel1))
        Assert.Equal("Ali Rezaei - Sina - CRM", H.UI(Function() Line.CallLine1.lblName.Text))
        Assert.True(H.UI(Function() Line.Visible))
        ' Picked up and put down: the talk timer runs in between and the call gets its end time.
        H.Server.Feed("OF 1")
        Assert.True(H.Wait(Function() Line.CallLine1.Status = CallerEventArgs.Status_Line.Offhook AndAlso Line.CallLine1.Timer1.Enabled))
        H.Server.Feed("ON 1")
        Assert.True(H.Wait(Function() Line.CallLine1.Status = CallerEventArgs.Status_Line.Onhook AndAlso Not Line.CallLine1.Timer1.Enabled))
        Assert.NotNull(H.Scalar("Select Time_Call_E From Call_Event Where ID_Call = " & ID))
    End Sub

    <Fact>
    Public Sub Outgoing_call_shows_on_the_second_line_and_in_the_log()
        Dim Line = H.Line_Form
        H.Server.Feed("OF 2")
        H.Server.Feed("OU 2 " & H.Tel2)
        Assert.True(H.Wait(Function() Line.CallLine2.Status = CallerEventArgs.Status_Line.Call_Out))
        Assert.Equal("Reza Karimi - Nima - CRM", H.UI(Function() Line.CallLine2.lblName.Text))
        Assert.StartsWith("2:" & H.Tel2 & ":Reza Karimi", H.Text_Of(Line, "txt_Revice"))
        H.Server.Feed("ON 2")
    End Sub

    <Fact>
    Public Sub A_dropped_link_comes_back_and_asks_the_device_state_again()
        Dim Line = H.Line_Form
        Assert.Contains("اتصال به دستگاه انجام شد", H.Text_Of(Line, "txt_Revice"))
        Dim Port As Integer = H.Server.Port
        H.Server.Stop()
        H.Server = New CallerIdServer.Server With {.Port = Port, .Gap_Ms = 50}
        H.Server.Start()
        ' The bar reconnects on its 5 s timer and sends CI CON again, which the server answers with OK.
        Assert.True(H.Wait(Function() H.Server.Connected = 1, 20))
        Assert.True(H.Wait(Function() H.Text_Of(Line, "txt_Revice").StartsWith("اتصال به دستگاه انجام شد")))
    End Sub

    <Fact>
    Public Sub The_bar_counts_todays_calls_and_lists_the_missed_ones()
        H.Server.Feed("IN 1 " & H.Tel2)
        H.Server.Feed("ON 1")
        Dim Missed As Integer = CInt(H.Scalar("Select Count(*) From Call_Event Where IS_In = 1 AND Time_Call_E IS NULL"))
        Dim Main = H.Main_Form
        Assert.True(H.Wait(Function() Main.lblAbort.Text = CStr(Missed), 15))
        H.UI_Post(Sub() Main.cmdAbort.PerformClick())
        Dim Prv = H.Opened(Of frm_Prv)()
        Assert.Equal(Missed, H.UI(Function() Prv.MSH.RowCount))
        H.UI_Post(Sub() Prv.cmdPrint_Click(Nothing, Nothing))
        Dim Rpt = H.Opened(Of Form)(Function(F) F.GetType.Name = "frm_Report")
        Assert.Contains(Prv.Text, H.UI(Function() Rpt.Text))
        H.UI(Sub()
                 Rpt.Close()
                 Prv.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub A_line_opens_the_history_of_its_number()
        H.Server.Feed("IN 2 " & H.Tel1)
        Dim Line = H.Line_Form
        Assert.True(H.Wait(Function() Line.CallLine2.Number = H.Tel1))
        H.UI_Post(Sub() Line.CallLine2.Button1.PerformClick())
        Dim Prv = H.Opened(Of frm_Prv)()
        Assert.Equal(CInt(H.Scalar("Select Count(*) From Call_Event Where IS_In = 1 AND Tel = '" & H.Tel1 & "'")), H.UI(Function() Prv.MSH.RowCount))
        H.UI(Sub() Prv.Close())
        H.Server.Feed("ON 2")
    End Sub

    <Fact>
    Public Sub Contacts_are_found_by_name_and_open_their_calls()
        H.Server.Feed("OU 1 " & H.Tel2)
        H.Server.Feed("ON 1")
        Dim Main = H.Main_Form
        H.UI(Sub() Main.cmdFind.PerformClick())
        Dim Find = H.Opened(Of frm_Find)()
        H.UI(Sub()
                 Find.txtCode.Text = "Karimi"
                 Find.cmdFind_Click(Nothing, Nothing)
             End Sub)
        Assert.Equal(1, H.UI(Function() Find.MSH.RowCount))
        H.UI_Post(Sub() Find.cmdSelect_Click(Nothing, Nothing))
        Dim Prv = H.Opened(Of frm_Prv)()
        Assert.Equal(CInt(H.Scalar("Select Count(*) From Call_Event Where Tel = '" & H.Tel2 & "'")), H.UI(Function() Prv.MSH.RowCount))
        H.UI(Sub()
                 Prv.Close()
                 Find.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub The_call_report_filters_by_contact_and_kind_and_drops_its_view()
        H.Server.Feed("IN 1 " & H.Tel1)
        H.Server.Feed("OF 1")
        H.Server.Feed("ON 1")
        Dim G = H.UI(Function() New frm_G_Contact)
        H.UI(Sub()
                 G.Show()
                 G.CHB_Contact.Checked = True
                 G.Z_Contact1.ID = "7"
                 G.CHB_Reval.Checked = True
                 G.CMB_Noe.SelectedIndex = 1
             End Sub)
        H.UI_Post(Sub() G.CmdReport_Click(G.CmdReport, Nothing))
        Dim Prv = H.Opened(Of frm_Prv)()
        Assert.Equal(CInt(H.Scalar("Select Count(*) From Call_Event Where IS_In = 1 AND Tel = '" & H.Tel1 & "'")), H.UI(Function() Prv.MSH.RowCount))
        H.UI(Sub() Prv.Close())
        Assert.True(H.Wait(Function() CInt(RALVELIN_Data.Find_Data(Nothing, "Select Count(*) From INFORMATION_SCHEMA.VIEWS Where TABLE_NAME Like 'C_Rpt_%'")) = 0))
        H.UI(Sub() G.Close())
    End Sub

    <Fact>
    Public Sub Lines_are_added_from_the_settings_window_and_fill_the_line_panel()
        H.UI(Sub() H.Main_Form.cmdMain.PerformClick())
        Dim Mdi = H.Opened(Of MdiMainForm)()
        H.UI_Post(Sub() Mdi.MDL_Short_Run("CI_Line"))
        Dim List = H.Opened(Of frm_MSH)()
        Assert.Equal(H.UI(Function() Mdi.Mt_T_Lines.Text), H.UI(Function() List.Text))
        Dim Count As Integer = H.UI(Function() List.MSH.RowCount)
        H.UI_Post(Sub() List.CmdNew_Click(Nothing, Nothing))
        Dim Entry = H.Opened(Of frm_T_Lines)()
        Dim Code As String = H.UI(Function() Entry.txtCode.Text)
        H.UI(Sub()
                 Entry.txtName.Text = "خط " & Code
                 Entry.CmdSave_Click(Nothing, Nothing)
             End Sub)
        Assert.True(H.Wait(Function() List.MSH.RowCount = Count + 1))
        H.UI(Sub()
                 List.Close()
                 Mdi.Close()
             End Sub)
        Dim Line = H.Line_Form
        H.UI(Sub()
                 Line.Show()
                 Line.RENMENO()
             End Sub)
        Assert.Equal("خط 3", H.UI(Function() Line.CallLine3.Line_Number))
        Assert.True(H.UI(Function() Line.CallLine3.Visible))
    End Sub

    <Fact>
    Public Sub The_bar_stays_usable_after_the_settings_windows_backup_and_restore_dialogs_exit()
        H.UI(Sub() H.Main_Form.cmdMain.PerformClick())
        Dim Mdi = H.Opened(Of MdiMainForm)()
        ' Both dispose of themselves from their exit buttons: a RALVELIN.Tools.Form and a WinForms Form.
        H.UI_Post(Sub() Mdi.MDL_Short_Run("frm_ST_Back_Up"))
        Dim Back = H.Opened(Of frm_ST_Back_Up)()
        H.UI(Sub() Back.CmdExit_Click(Nothing, Nothing))
        Assert.True(H.Wait(Function() H.Main_Form.Enabled AndAlso Mdi.Enabled), "the backup dialog left the bar disabled")
        H.UI_Post(Sub() Mdi.MDL_Short_Run("MD_Restore_Data"))
        Dim Restore = H.Opened(Of RALVELIN.Data.frm_ST_Restore)()
        H.UI(Sub() Restore.CmdExit_Click(Nothing, Nothing))
        Assert.True(H.Wait(Function() H.Main_Form.Enabled AndAlso Mdi.Enabled), "the restore dialog left the bar disabled")
        H.UI(Sub() Mdi.Close())
    End Sub

    <Fact>
    Public Sub The_phone_book_of_the_other_software_is_shown_and_changed()
        H.UI(Sub() H.Main_Form.cmdMain.PerformClick())
        Dim Mdi = H.Opened(Of MdiMainForm)()
        H.UI_Post(Sub() Mdi.MDL_Short_Run("frm_T_Soft"))
        Dim Soft = H.Opened(Of frm_T_Soft)()
        ' The screen shows the view's SELECT alone (the harness's ALTER, given back as its CREATE); a row added to it is saved.
        Assert.Equal(H.Contacts, H.UI(Function() Soft.txtName.Text))
        Const Row As String = " Union All Select 9, N'CRM', N'', N'Sara', N'Ahmadi', N'Pars', N'0311'"
        H.UI(Sub()
                 Soft.txtName.Text &= Row
                 Soft.CmdSave_Click(Nothing, Nothing)
             End Sub)
        Assert.True(H.Wait(Function() Not Soft.Visible), "the saved screen stays open")
        Assert.Equal("Sara Ahmadi - Pars - CRM", H.Scalar("Select dbo.Get_Name('0311')"))
        H.UI_Post(Sub() Mdi.MDL_Short_Run("frm_T_Soft"))
        Dim Again = H.Opened(Of frm_T_Soft)(Function(F) F IsNot Soft)
        Assert.Equal(H.Contacts & Row, H.UI(Function() Again.txtName.Text))
        H.UI(Sub()
                 Again.Close()
                 Mdi.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub A_new_user_gets_only_the_rights_ticked_for_him()
        Dim List = H.UI(Function() New frm_MSH(Z_SH.Noe_RENMENO.User_Setting, False, Nothing))
        H.UI_Post(Sub() List.ShowDialog())
        H.Opened(Of frm_MSH)()
        H.UI_Post(Sub() List.CmdNew_Click(Nothing, Nothing))
        Dim U = H.Opened(Of frm_ST_User)()
        Dim Code As String = H.UI(Function() U.TextBox1.Text)
        H.UI(Sub()
                 U.TextBox2.Text = "Operator"
                 U.txtPass.Text = "pw" : U.txtPass2.Text = "pw"
                 CType(U.TP_Modir.Controls("C107"), CheckBox).Checked = True
                 U.CmdSave_Click(Nothing, Nothing)
             End Sub)
        Assert.True(H.Wait(Function() List.MSH.RowCount = 2))
        H.UI(Sub() List.Close())
        Try
            Assert.False(H.UI(Function() Mdl_UserCheck(Nothing, CLng(Code), "wrong")))
            Assert.True(H.UI(Function() Mdl_UserCheck(Nothing, CLng(Code), "pw")))
            Assert.True(H.UI(Function() RALVELIN_User.Mdl_User_FormS("frm_G_Contact", False)))
            Assert.False(H.UI(Function() RALVELIN_User.Mdl_User_FormS("frm_T_Soft", False)))
            Assert.False(H.UI(Function() MDL_Form_Load(Nothing, New frm_T_Soft, True, True)) = DialogResult.OK)
        Finally
            H.UI(Function() Mdl_UserCheck(Nothing, 1, "1234"))
            H.UI(Function() RALVELIN_Data.Sql_Command(Nothing, "Delete From User_Setting Where Code_User > 1"))
        End Try
    End Sub

    <Fact>
    Public Sub The_users_report_lists_the_logins()
        Dim G = H.UI(Function() New frm_ST_G_User)
        H.UI(Sub()
                 G.Show()
                 G.CHB_Noe.Checked = True
                 G.CMB_Report.SelectedIndex = 0
             End Sub)
        H.UI_Post(Sub() G.CmdReport_Click(G.CmdReport, Nothing))
        Dim Prv = H.Opened(Of frm_Prv)()
        Assert.Equal(CInt(H.Scalar("Select Count(*) From User_Opr O Inner Join User_Setting U On O.Code_User = U.Code_User Where Noe_SU = 0")), H.UI(Function() Prv.MSH.RowCount))
        H.UI(Sub()
                 Prv.Close()
                 G.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Backup_settings_are_kept_and_the_backup_is_written_there()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & "/"
        IO.Directory.CreateDirectory(Dir)
        Dim Old As DataRow = UiThread.Setting_Row(RALVELIN_Data, "Setting", "Back_Dir, Back_Auto, Back_Sub, Back_Client, Back_Enc, Back_Pass")
        Dim S = H.UI(Function() New frm_ST_Back_UP_Setting)
        H.UI(Sub()
                 S.Show()
                 S.txt_Dir.Text = Dir
                 S.Che_Enc.Checked = False
                 S.CmdSave_Click(Nothing, Nothing)
                 S.Close()
             End Sub)
        Assert.Equal(Dir, H.UI(Function() Back_UP_Dir))
        Dim B = H.UI(Function() New frm_ST_Back_Up)
        H.UI(Sub()
                 B.Show()
                 B.CmdSave_Click(Nothing, Nothing)
                 B.Close()
             End Sub)
        UiThread.Put_Back(RALVELIN_Data, "Setting", Old)
        H.UI(Sub() MDL_Back_UP_Setting())
        Assert.Single(IO.Directory.GetFiles(Dir, "RALVELIN_CallerID(*.bak"))
        IO.Directory.Delete(Dir, True)
    End Sub

    <Fact>
    Public Sub An_occasion_shows_on_the_calendar_and_a_day_is_picked_from_it()
        Dim Today As String = H.UI(Function() MeDate)
        Dim T = H.UI(Function() New frm_ST_Taghvim(0, Today))
        H.UI(Sub()
                 T.Show()
                 T.txtMatn.Text = "Test day"
                 T.CmdSave_Click(Nothing, Nothing)
             End Sub)
        Dim Picked As String = Nothing
        H.UI_Post(Sub() Picked = MDL_K_Taghvim(Nothing, Today))
        Dim Cal = H.Opened(Of frm_ST_G_Taghvim)()
        Dim Day As Z_Taghvim = H.UI(Function() H.All_Controls(Cal).OfType(Of Z_Taghvim).First(Function(Z) Z.z_Date = Today))
        Assert.Equal("Test day", H.UI(Function() Day.zTooltTip))
        H.UI(Sub() GetType(Z_Taghvim).GetMethod("lbl_Fa_DoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Day, {Day, EventArgs.Empty}))
        Assert.True(H.Wait(Function() Picked = Today))
    End Sub

    <Fact>
    Public Sub The_chat_window_signs_in_as_the_logged_in_user()
        Dim Chat As New ChatServer.ChatServer
        RALVELIN.Chat.State.AppState.ServerIp = "127.0.0.1"
        RALVELIN.Chat.State.AppState.ServerPort = Chat.StartServer(Net.IPAddress.Loopback, 0)
        Try
            Dim Main = H.Main_Form
            H.UI(Sub() Main.cmdUser.PerformClick())
            Dim Frm = H.Opened(Of RALVELIN.Chat.frmChat)()
            H.UI(Sub() CType(Frm.Controls.Find("btnStart", True)(0), Button).PerformClick())
            Assert.True(H.Wait(Function() Frm.Controls.Find("btnSend", True)(0).Enabled))
            H.UI(Sub() Main.cmdUser.PerformClick())
            Assert.False(H.UI(Function() Frm.Visible))
        Finally
            Chat.Stop()
        End Try
    End Sub

    ''' <summary>A form with a save handler and no save button.</summary>
    Public Class No_Button_Form
        Inherits Form
        Public Saved As Boolean
        Public Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            Saved = True
        End Sub
    End Class
    <Fact>
    Public Sub Ctrl_S_saves_nothing_on_a_form_without_a_save_button()
        Assert.False(H.UI(Function()
                              Using F As New No_Button_Form
                                  MouseKeybord.MDL_Hot_key(F, New KeyEventArgs(Keys.Control Or Keys.S))
                                  Return F.Saved
                              End Using
                          End Function))
    End Sub
End Class
