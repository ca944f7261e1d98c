Imports System.Threading.Tasks
Imports CRM
Imports Xunit

''' <summary>
''' The CRM's contacts and relations screens behind its licence check (CrmHarness), on the SQL
''' Server stand-in: contacts and their card, the contact report, meetings and their minutes,
''' notes, calls and their referrals, sign-offs and the event pop-up.
''' </summary>
<Collection("CRM")>
Public Class ContactsTests
    Implements IDisposable
    ''' <summary>Rows a test leaves that other tests' expectations would see (SMS sends, contacts).</summary>
    Private ReadOnly Cleanup As New List(Of String)
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each SQL As String In Cleanup
            CrmHarness.Exec(SQL)
        Next
    End Sub
    Public Sub New()
        CrmHarness.Start()
        For Each SQL As String In {
            "Delete From C_Mozo Where Code_C_Mozo = 1", "Insert Into C_Mozo Values (1, N'پیگیری')",
            "Delete From C_Proje Where Code_C_Proje = 1", "Insert Into C_Proje Values (1, N'عمومی')"}
            CrmHarness.Exec(SQL)
        Next
    End Sub

    ''' <summary>Shows the form on the program's thread, runs Work on it and disposes of it.</summary>
    Private Shared Function On_Form(Of F As Form, T)(ByVal Make As Func(Of F), ByVal Work As Func(Of F, T)) As T
        Return CrmHarness.UI(Function()
                                 Dim Frm As F = Make()
                                 Frm.Show()
                                 Try
                                     Return Work(Frm)
                                 Finally
                                     Frm.Dispose()
                                 End Try
                             End Function)
    End Function
    ''' <summary>
    ''' Runs Open on the program's thread, where it shows a dialog F; Work then runs on that dialog
    ''' (and closes it) while Open waits in it.
    ''' </summary>
    Private Shared Sub On_Dialog(Of F As Form)(ByVal Open As Action, ByVal Work As Action(Of F))
        Dim Opening As Task = Task.Run(Sub() CrmHarness.UI(Open))
        Dim Dialog As F = Nothing
        Assert.True(CrmHarness.Wait(Function()
                                        Dialog = Application.OpenForms.OfType(Of F).FirstOrDefault(Function(D) D.Visible)
                                        Return Dialog IsNot Nothing
                                    End Function), GetType(F).Name & " did not open")
        CrmHarness.UI(Sub() Work(Dialog))
        Assert.True(Opening.Wait(10000), GetType(F).Name & " did not close")
    End Sub
    ''' <summary>
    ''' Starts Open on the program's thread without waiting (it shows a modal window) and gives the
    ''' window of type F (of the type named Type_Name, when given) once it shows.
    ''' </summary>
    Private Shared Function Opened(Of F As Form)(ByVal Open As Action, Optional ByVal Type_Name As String = Nothing) As F
        Task.Run(Sub() CrmHarness.UI(Open))
        Dim Frm As F = Nothing
        Assert.True(CrmHarness.Wait(Function()
                                        Frm = Application.OpenForms.OfType(Of F).LastOrDefault(Function(X) X.Visible AndAlso (Type_Name = Nothing OrElse X.GetType.Name = Type_Name))
                                        Return Frm IsNot Nothing
                                    End Function), If(Type_Name, GetType(F).Name) & " did not open")
        Return Frm
    End Function
    Private Shared Function First_Column(ByVal Grid As Object) As String()
        Return CrmHarness.UI(Function() CType(Grid.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) R(0).ToString).ToArray)
    End Function
    Private Shared Function Scalar_Text(ByVal SQL As String) As String
        Return CrmHarness.Scalar(SQL).ToString
    End Function
    ''' <summary>Saves a contact through the contact form and returns its code.</summary>
    Private Function New_Contact(ByVal Name As String, ByVal Mobile As String, Optional ByRef Result As DialogResult = Nothing) As Long
        Dim Saved As DialogResult
        Dim Code As Long = On_Form(Function() New frm_C_Contacts(),
                                   Function(Frm)
                                       Frm.Name_Contacts.Text = Name
                                       Frm.Fame_Contacts.Text = "آزمون"
                                       Frm.Mobile.Text = Mobile
                                       Frm.CmdSave.PerformClick()
                                       Saved = Frm.DialogResult
                                       Return CLng(Frm.Code_Contacts.Value)
                                   End Function)
        Result = Saved
        Cleanup.Add("Delete From C_Contacts Where Code_Contacts = " & Code)
        Return Code
    End Function

    <Fact>
    Public Sub A_contact_saved_in_the_contact_form_shows_in_its_card_with_the_messages_to_its_mobile()
        Dim Mobile As String = "0912" & Now.ToString("HHmmssf")
        Dim Saved As DialogResult
        Dim Code As Long = New_Contact("کارت", Mobile, Saved)
        Assert.Equal(DialogResult.Yes, Saved)
        Assert.Equal(Mobile, Scalar_Text("Select Mobile From C_Contacts Where Code_Contacts = " & Code))
        ' A message sent to the number alone (no contact code) belongs on the card by its mobile;
        ' kept as delivered (BGN 5), so no send queue takes it.
        CrmHarness.Exec("Insert Into SMS_Send (Code_SMS, Mobile, Matn_Send, Date_Send, BGN) Values (0, '" & Mobile & "', N'سلام', '1399/01/01', 5)")
        Cleanup.Add("Delete From SMS_Send Where Mobile = '" & Mobile & "'")

        Dim Card As frm_C_Contacts_Cardex = CrmHarness.UI(Function()
                                                               Dim F As New frm_C_Contacts_Cardex(Code)
                                                               F.Show()
                                                               Return F
                                                           End Function)
        Try
            Assert.True(CrmHarness.Wait(Function() Card.MSH_SMS.RowCount > 0), "the card lists no message to the contact's mobile")
            Assert.Equal("کارت آزمون", CrmHarness.UI(Function() Card.lbl_Name.Text))
            Assert.Equal(Mobile, CrmHarness.UI(Function() Card.lbl_Moile.Text))
        Finally
            CrmHarness.UI(Sub() Card.Dispose())
        End Try
    End Sub

    <Fact>
    Public Sub A_contact_with_a_mobile_already_saved_is_not_saved_when_the_warning_is_declined()
        Dim Mobile As String = "0935" & Now.ToString("HHmmssf")
        New_Contact("نخست", Mobile)
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.No
        Dim Saved As DialogResult
        Try
            New_Contact("دوم", Mobile, Saved)
        Finally
            RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Yes
        End Try
        Assert.NotEqual(DialogResult.Yes, Saved)
        Assert.Equal("1", Scalar_Text("Select Count(*) From C_Contacts Where Mobile = '" & Mobile & "'"))
    End Sub

    <Fact>
    Public Sub The_contact_filter_opened_by_its_registered_name_lists_the_contacts_whose_first_name_matches()
        Dim Name As String = "گزارش" & Now.ToString("HHmmssf")
        Dim Code As Long = New_Contact(Name, "")
        ' As a shortcut button or hot key opens it: the name MDL_Short_Load registers for it.
        Dim Report As frm_G_Contacts = Opened(Of frm_G_Contacts)(Sub() MDL_Short_Run("frm_G_Contacts"))
        Try
            CrmHarness.UI(Sub()
                              Report.CHB_Name.Checked = True
                              Report.ZZ_Name.Text = Name
                          End Sub)
            Dim Prv As frm_Prv = Opened(Of frm_Prv)(Sub() Report.CmdReport.PerformClick())
            Dim Codes As String() = First_Column(Prv.MSH)
            CrmHarness.UI(Sub() Prv.CmdExit.PerformClick())
            Assert.Equal({Code.ToString}, Codes)
        Finally
            CrmHarness.UI(Sub() Report.CmdExit.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub The_contact_filters_offer_the_lists_their_columns_hold()
        Dim C As New Cls_Contacts
        Dim Columns As Integer() = {C.Code_SL_City.Foreign_Key, C.Code_SL_Madrak.Foreign_Key, C.Code_SL_Jop.Foreign_Key, C.Code_SL_Grade.Foreign_Key, C.Code_SL_First_C.Foreign_Key, C.Code_SL_Tamas_C.Foreign_Key, C.List_Social.Foreign_Key}
        Assert.Equal(Columns, On_Form(Function() New frm_G_Contacts(), Function(F) {F.ZZ_City, F.ZZ_Madrak, F.ZZ_Jop, F.ZZ_Grade, F.ZZ_First, F.ZZ_Tamas, F.ZZ_Social}.Select(Function(Z) CInt(Z.Noe_Form)).ToArray))
        Assert.Equal(Columns, CrmHarness.UI(Function()
                                                Using R As New UC_RPT_Contact
                                                    Return {R.ZZ_City, R.ZZ_Madrak, R.ZZ_Jop, R.ZZ_Grade, R.ZZ_First, R.ZZ_Tamas, R.ZZ_Social}.Select(Function(Z) CInt(Z.Noe_Form)).ToArray
                                                End Using
                                            End Function))
    End Sub

    <Fact>
    Public Sub A_meeting_saved_and_its_minutes_with_a_task_mark_it_held()
        Dim Title As String = "جلسه " & Now.ToString("HHmmssf")
        Dim Saved As DialogResult = On_Form(Function() New frm_C_Jalase(),
                                            Function(Frm)
                                                Frm.txtName.Text = Title
                                                Frm.Z_Proje.ID = 1
                                                Frm.txtMatn.Text = "دستور"
                                                Frm.CmdSave.PerformClick()
                                                Return Frm.DialogResult
                                            End Function)
        Assert.Equal(DialogResult.Yes, Saved)
        Dim Meeting As Long = CLng(CrmHarness.Scalar("Select Code_Jalase From R_Jalase Where Name_Jalase = N'" & Title & "'"))

        Dim Minutes As frm_C_S_Jalase = CrmHarness.UI(Function()
                                                          Dim F As New frm_C_S_Jalase()
                                                          F.Show()
                                                          F.Z_SH1.ID = Meeting
                                                          F.txtMatn.Text = "مصوبات"
                                                          Return F
                                                      End Function)
        Try
            On_Dialog(Of frm_C_S_J_User)(Sub() Minutes.cmdSNew.PerformClick(),
                                         Sub(Task_Row)
                                             Task_Row.Z_Users.ID = 1
                                             Task_Row.txtAdd.Text = "پیگیری قرارداد"
                                             Task_Row.CmdSave.PerformClick()
                                         End Sub)
            CrmHarness.UI(Sub() Minutes.CmdSave.PerformClick())
            Assert.Equal(DialogResult.Yes, CrmHarness.UI(Function() Minutes.DialogResult))
        Finally
            CrmHarness.UI(Sub() Minutes.Dispose())
        End Try
        Dim Code As String = Scalar_Text("Select Code_S_Jalase From R_S_Jalase Where Code_Jalase = " & Meeting)
        Assert.Equal("پیگیری قرارداد", Scalar_Text("Select Matn_S_Jalase_U From R_S_Jalase_U Where Code_S_Jalase = " & Code))
        Assert.Equal("1", Scalar_Text("Select BGM_Jalase From R_Jalase Where Code_Jalase = " & Meeting))
    End Sub

    <Fact>
    Public Sub A_note_comes_back_with_its_security_and_urgency()
        Dim Text As String = "یادداشت " & Now.ToString("HHmmssf")
        Assert.Equal(DialogResult.Yes, On_Form(Function() New frm_C_Note(),
                                               Function(Frm)
                                                   Frm.txtMatn.Text = Text
                                                   Frm.COM_Mahr.SelectedIndex = 2
                                                   Frm.COM_Fori.SelectedIndex = 3
                                                   Frm.CmdSave.PerformClick()
                                                   Return Frm.DialogResult
                                               End Function))
        Dim Code As String = Scalar_Text("Select Code_Note From R_Note Where Matn_Note = N'" & Text & "'")
        Dim Shown As Integer() = On_Form(Function() New frm_C_Note() With {.TableCode = Code},
                                         Function(Frm) {Frm.COM_Mahr.SelectedIndex, Frm.COM_Fori.SelectedIndex})
        Assert.Equal({2, 3}, Shown)
    End Sub

    <Fact>
    Public Sub A_call_referred_to_another_user_is_on_their_desktop_and_pop_up_and_is_signed_off()
        Dim Tel As String = "021" & Now.ToString("HHmmssf")
        Dim Text As String = "پیش فاکتور " & Tel
        ' The user referred to: 9603, password "pw", hashed as the user form saves it.
        CrmHarness.Exec("Delete From User_Setting Where Code_User = 9603")
        CrmHarness.Exec("Insert Into User_Setting (Code_User, Name_User, Pass) Values (9603, N'کارشناس', 'P9603')")
        CrmHarness.UI(Sub() CrmHarness.Exec_Param("Update User_Setting Set ID_S = HASHBYTES('SHA1', Pass + @A) Where Code_User = 9603", "pw"))
        Cleanup.AddRange({"Delete From C_Paraf Where Code_C_Tamas_Erja In (Select Code_C_Tamas_Erja From C_Tamas_Erja Where Code_User = 9603)",
                          "Delete From C_Tamas_Erja Where Code_User = 9603", "Delete From Tbl_C_Event Where Code_User = 9603",
                          "Delete From User_Setting Where Code_User = 9603", "Delete From S_C_Tamas Where Tel_C_Tamas = '" & Tel & "'"})
        Dim Call_Form As frm_C_Tamas = CrmHarness.UI(Function()
                                                         Dim F As New frm_C_Tamas()
                                                         F.Show()
                                                         F.Tel_C_Tamas.Text = Tel
                                                         F.Matn_C_Tamas.Text = Text
                                                         Return F
                                                     End Function)
        Try
            Dim Erja As Action(Of frm_C_Erja) = Sub(Dialog)
                                                    Dialog.Z_Users.ID = 9603
                                                    Dialog.Z_Mozo.ID = 1
                                                    Dialog.COM_Mahr.SelectedIndex = 2
                                                    Dialog.COM_Fori.SelectedIndex = 1
                                                    Dialog.CmdSave.PerformClick()
                                                End Sub
            On_Dialog(Sub() Call_Form.cmdErja.PerformClick(), Erja)
            ' Opened again, the referral shows what was given: security 2, urgency 1.
            Dim Shown_Again As Integer() = Nothing
            On_Dialog(Of frm_C_Erja)(Sub() Call_Form.cmdErja.PerformClick(),
                                     Sub(Dialog)
                                         Shown_Again = {Dialog.COM_Mahr.SelectedIndex, Dialog.COM_Fori.SelectedIndex}
                                         Dialog.CmdExit.PerformClick()
                                     End Sub)
            Assert.Equal({2, 1}, Shown_Again)
            CrmHarness.UI(Sub() Call_Form.CmdSave.PerformClick())
            Assert.Equal(DialogResult.Yes, CrmHarness.UI(Function() Call_Form.DialogResult))
        Finally
            CrmHarness.UI(Sub() Call_Form.Dispose())
        End Try
        Dim Code As Long = CLng(CrmHarness.Scalar("Select Code_C_Tamas From S_C_Tamas Where Tel_C_Tamas = '" & Tel & "'"))
        Dim Referral As String = Scalar_Text("Select Code_C_Tamas_Erja From C_Tamas_Erja Where Code_C_Tamas = " & Code)
        ' To 9603 from user 1, security 2, urgency 1.
        Assert.Equal("9603 1 2 1", Scalar_Text("Select Concat(Code_User, ' ', Code_User_Tamas_Erja, ' ', Security_C_Tamas_Erja, ' ', Fori_C_Tamas_Erja) From C_Tamas_Erja Where Code_C_Tamas_Erja = " & Referral))
        ' The call's viewer (the desktop's call pop-up) reads it back.
        Assert.Equal(Tel, On_Form(Function() New frm_E_Tamas(0, 0, Code), Function(Frm) Frm.lblTel.Text))
        Try
            Assert.True(CrmHarness.UI(Function() MdlUser.Mdl_UserCheck(Nothing, 9603, "pw")))
            CrmHarness.UI(Sub() Main_RENMENO_Erja(False))
            Assert.Contains(Referral, First_Column(CrmHarness.Main_Form().DGW_Erja))
            CrmHarness.UI(Sub() Mdls_Event.MDL_Event_Load(CrmHarness.Main_Form()))
            Dim Popup As frm_E_Event_Show = CrmHarness.UI(Function() Application.OpenForms.OfType(Of frm_E_Event_Show).First(Function(F) F.lblSubject.Text = Text))
            ' The pop-up opens the referral, whose sign-off closes it.
            Dim Shown As frm_E_Tamas_Erja = Opened(Of frm_E_Tamas_Erja)(Sub() Popup.cmdContact.PerformClick())
            Assert.Equal("مدیر سیستم", CrmHarness.UI(Function() Shown.lblUser.Text))
            Dim Paraf As frm_C_Paraf = Opened(Of frm_C_Paraf)(Sub() Shown.cmdParaf.PerformClick())
            CrmHarness.UI(Sub()
                              Paraf.txtMatn.Text = "پیگیری شد"
                              Paraf.CmdSave.PerformClick()
                          End Sub)
            Assert.True(CrmHarness.Wait(Function() Not Paraf.Visible))
            CrmHarness.UI(Sub()
                              Shown.CmdExit.PerformClick()
                              Popup.Dispose()
                          End Sub)
            Assert.DoesNotContain(Referral, First_Column(CrmHarness.Main_Form().DGW_Erja))
        Finally
            CrmHarness.UI(Sub() CrmHarness.Login_1())
        End Try
        Assert.Equal("2 3", Scalar_Text("Select Concat(BGS, ' ', Status) From C_Tamas_Erja Where Code_C_Tamas_Erja = " & Referral))
    End Sub

    <Fact>
    Public Sub A_note_for_the_user_pops_up_as_a_new_event_and_its_sign_off_sets_its_state()
        Dim Text As String = "یادآوری " & Now.ToString("HHmmssf")
        Assert.Equal(DialogResult.Yes, On_Form(Function() New frm_C_Notes(Text, 0, True),
                                               Function(Frm)
                                                   Frm.CmdSave.PerformClick()
                                                   Return Frm.DialogResult
                                               End Function))
        Dim Note As String = Scalar_Text("Select Code_C_Notes From C_Notes Where Matn_C_Notes = N'" & Text & "'")
        Dim Event_Code As String = Scalar_Text("Select Code_C_Event From Tbl_C_Event Where Status_C_Event = 1 And Code_User = 1 And Code_C_Notes = " & Note)

        CrmHarness.UI(Sub() Mdls_Event.MDL_Event_Load(CrmHarness.Main_Form()))
        Dim Popup As frm_E_Event_Show = CrmHarness.UI(Function() Application.OpenForms.OfType(Of frm_E_Event_Show).First(Function(F) F.lblSubject.Text = Text))
        CrmHarness.UI(Sub() Popup.Dispose())
        Assert.Equal("2", Scalar_Text("Select Status_C_Event From Tbl_C_Event Where Code_C_Event = " & Event_Code))

        ' Signed off as the sign-off form saves it: its state (BGS) and status move on.
        On_Form(Function() New frm_C_Paraf(Event_Class.Event_Type.ET_Note, CLng(Note)),
                Function(Frm)
                    Frm.txtMatn.Text = "انجام شد"
                    Frm.CmdSave.PerformClick()
                    Return Frm.DialogResult
                End Function)
        Assert.Equal("2 3", Scalar_Text("Select Concat(BGS, ' ', Status) From C_Notes Where Code_C_Notes = " & Note))
    End Sub
    <Fact>
    Public Sub An_expense_entered_from_the_menu_is_saved_and_listed()
        CrmHarness.Exec("Delete From TM_F_Sandogh Where Code_F_Sandogh = 9601")
        CrmHarness.Exec("Insert Into TM_F_Sandogh (Code_F_Sandogh, Name_F_Sandogh) Values (9601, N'صندوق هزینه')")
        Cleanup.Add("Delete From F_Hazine Where Code_F_Sandogh = 9601")
        Cleanup.Add("Delete From TM_F_Sandogh Where Code_F_Sandogh = 9601")
        Dim Code As Long
        On_Dialog(Of frm_F_Hazine)(Sub() CrmHarness.Main_Form().MT_F_Hazine.PerformClick(),
                                   Sub(Frm)
                                       Code = Val(Frm.Code_F_Hazine.Text)
                                       Frm.Tavasot.Text = "انبار"
                                       Frm.Z_Code_F_Sandogh.Value = 9601
                                       Frm.Price_F_Hazine.Value = 42000
                                       Frm.CmdSave.PerformClick()
                                       If Frm.Visible Then Frm.Dispose()
                                   End Sub)
        Assert.Equal("42000 انبار 0", Scalar_Text("Select Concat(Cast(Price_F_Hazine As Int), ' ', Tavasot, ' ', CH_IS) From F_Hazine Where Code_F_Sandogh = 9601 And Code_F_Hazine = " & Code))
        ' The expense list (its menu) shows it.
        CrmHarness.UI(Sub() CrmHarness.Main_Form().MT_F_Hazine_List.PerformClick())
        Dim List As frm_MSH = Nothing
        Assert.True(CrmHarness.Wait(Function()
                                        List = Application.OpenForms.OfType(Of frm_MSH).LastOrDefault()
                                        Return List IsNot Nothing AndAlso List.MSH.RowCount > 0
                                    End Function), "the expense list did not open with rows")
        Dim Codes As String() = CrmHarness.UI(Function()
                                                  Dim C = CType(List.MSH.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) R(0).ToString).ToArray
                                                  List.Dispose()
                                                  Return C
                                              End Function)
        Assert.Contains(Code.ToString, Codes)
    End Sub

    <Fact>
    Public Sub The_calls_report_lists_only_the_calls_of_the_number_given_and_prints_them()
        Dim Tel As String = "026" & Now.ToString("HHmmssf")
        CrmHarness.Exec("Delete From S_C_Tamas Where Code_C_Tamas In (9601, 9602)")
        CrmHarness.Exec("Insert Into S_C_Tamas (Code_C_Tamas, Date_C_Tamas, Tel_C_Tamas) Values (9601, '1399/01/01', '" & Tel & "')")
        CrmHarness.Exec("Insert Into S_C_Tamas (Code_C_Tamas, Date_C_Tamas, Tel_C_Tamas) Values (9602, '1399/01/01', '0021')")
        Cleanup.Add("Delete From S_C_Tamas Where Code_C_Tamas In (9601, 9602)")
        Dim Report As frm_G_Tamas = Opened(Of frm_G_Tamas)(Sub() CrmHarness.Main_Form().Mt_Report_Tamas.PerformClick())
        Try
            CrmHarness.UI(Sub()
                              Report.CHB_Tel.Checked = True
                              Report.ZZ_Tel.Text = Tel
                          End Sub)
            Dim Prv As frm_Prv = Opened(Of frm_Prv)(Sub() Report.CmdReport.PerformClick())
            Assert.Equal({"9601"}, First_Column(Prv.MSH))
            ' Its print (Mdls_Report.MDL_Report_S_Tamas) previews the same calls.
            Dim Preview As Form = Opened(Of Form)(Sub() Prv.cmdPrint.PerformClick(), "frm_Report")
            Dim Printed As String() = First_Column(CrmHarness.UI(Function() Preview.Controls.OfType(Of TabControl).Single().TabPages(0).Controls.OfType(Of DataGridView).Single()))
            CrmHarness.UI(Sub()
                              Preview.Close()
                              Prv.CmdExit.PerformClick()
                          End Sub)
            Assert.Equal({"9601"}, Printed)
        Finally
            ' Closed as its exit button closes it, by disposing of the modal window.
            CrmHarness.UI(Sub() Report.CmdExit.PerformClick())
        End Try
        Assert.True(CrmHarness.Wait(Function() CrmHarness.Main_Form().Enabled), "the report left the main window disabled")
    End Sub

    <Fact>
    Public Sub A_contact_archived_from_its_list_leaves_the_active_list_and_shows_under_archived()
        Dim Code As String = New_Contact("بایگانی", "").ToString
        CrmHarness.UI(Sub() CrmHarness.Main_Form().MT_C_Contacts_List.PerformClick())
        Dim List As frm_MSH = CrmHarness.UI(Function() CrmHarness.Main_Form().Controls.OfType(Of frm_MSH).First)
        Dim Codes = Function() CrmHarness.UI(Function() List.MSH.Rows.Select(Function(R) CStr(R.Cells(0).Value)).ToArray)
        Try
            CrmHarness.UI(Sub() List.MSH.CurrentRowIndex = Array.IndexOf(Codes(), Code))
            Dim Archive As frm_BGN = Opened(Of frm_BGN)(Sub() List.CmdBGN.PerformClick())
            CrmHarness.UI(Sub() Archive.AcceptButton.PerformClick())
            Assert.True(CrmHarness.Wait(Function() Not Codes().Contains(Code)), "the archived contact stayed in the active list")
            CrmHarness.UI(Sub() List.MSH.BGN.SelectedIndex = 2)
            Assert.Contains(Code, Codes())
        Finally
            CrmHarness.UI(Sub() List.Dispose())
        End Try
    End Sub

    <Fact>
    Public Sub An_invoice_intermediary_saved_in_its_window_is_listed_with_its_share()
        CrmHarness.Exec("Delete From KH_Vizit Where Code_AV = 9601")
        CrmHarness.Exec("Delete From KH_T_Vizitor Where Code_AV = 9601")
        CrmHarness.Exec("Insert Into KH_T_Vizitor (Code_AV, Name_AV) Values (9601, N'واسطه آزمون')")
        Cleanup.Add("Delete From KH_Vizit Where Code_AV = 9601")
        Cleanup.Add("Delete From KH_T_Vizitor Where Code_AV = 9601")
        Dim List As frm_KH_T_List = CrmHarness.UI(Function()
                                                      Dim L As New frm_KH_T_List With {.TableCode = 1, .TableName = "KH_Vizit", .Price_Kol = 1000000, .Price_Aghlam = 800000}
                                                      L.Show()
                                                      Return L
                                                  End Function)
        Try
            On_Dialog(Of frm_KH_Vizit)(Sub() List.CmdNew.PerformClick(),
                                       Sub(Row)
                                           Row.Z_S_Vizitor.ID = 9601
                                           Row.cmbRavesh.SelectedIndex = 1
                                           Row.txtCode.Text = "5"
                                           Row.CmdSave.PerformClick()
                                       End Sub)
            ' Five percent of the items (800000).
            Dim Shown As Object() = CrmHarness.UI(Function()
                                                      Dim R = List.DGW.Rows.Cast(Of DataGridViewRow).Single(Function(X) Val(X.Cells(2).Value) = 9601)
                                                      Return New Object() {R.Cells(3).Value, CDec(R.Cells(5).Value)}
                                                  End Function)
            Assert.Equal(New Object() {"واسطه آزمون", 40000D}, Shown)
        Finally
            CrmHarness.UI(Sub() List.Dispose())
        End Try
    End Sub
    <Fact>
    Public Sub A_survey_of_a_contact_entered_from_the_menu_takes_the_contacts_name_and_mobile_with_no_error_box()
        Dim Log As String = CrmHarness.UI(Function() E_Public.Dir_Error)
        Dim Before As Integer = If(IO.File.Exists(Log), IO.File.ReadAllLines(Log).Length, 0)
        CrmHarness.Exec("Delete From C_Contacts Where Code_Contacts = 9602")
        CrmHarness.Exec("Insert Into C_Contacts (Code_Contacts, Onvan, Name_Contacts, Fame_Contacts, Mobile) Values (9602, N'آقای', N'نظر', N'سنج', '09120009602')")
        Cleanup.Add("Delete From C_Survey Where Code_Contacts = 9602")
        Cleanup.Add("Delete From C_Contacts Where Code_Contacts = 9602")
        On_Dialog(Of frm_C_Survey)(Sub() CrmHarness.Main_Form().MT_C_Survery.PerformClick(),
                                   Sub(Frm)
                                       Frm.RadioButton1.Checked = True
                                       Frm.Z_Code_Contact.Value = 9602
                                       Frm.Rate_1.Text = "4"
                                       Frm.Rate_2.Text = "3"
                                       Frm.Rate_3.Text = "5"
                                       Frm.Matn_C_Survey.Text = "راضی"
                                       Frm.CmdSave.PerformClick()
                                       If Frm.Visible Then Frm.Dispose()
                                   End Sub)
        Assert.Equal("نظر سنج 09120009602 4 3 5", Scalar_Text("Select Concat(Name_C_Survey, ' ', Mobile, ' ', Rate_1, ' ', Rate_2, ' ', Rate_3) From C_Survey Where Code_Contacts = 9602"))
        Assert.DoesNotContain(If(IO.File.Exists(Log), IO.File.ReadAllLines(Log), {}).Skip(Before), Function(L) L.Contains("MsgBox"))
    End Sub

    <Fact>
    Public Sub A_meeting_at_the_contact_takes_the_contacts_address()
        CrmHarness.Exec("Delete From SUB_Child Where ID_SC = 1003001")
        CrmHarness.Exec("Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1003001, 1, 1003, N'حضوری')")
        CrmHarness.Exec("Delete From ST_ADD Where Code_ST_ADD = 9604")
        CrmHarness.Exec("Insert Into ST_ADD (Code_ST_ADD, Name_ST_ADD, Code_ST_GH) Values (9604, N'تهران', 0)")
        ' The address as the contact form's Z_ADD takes it: the tree's node, details, plate and unit.
        Dim Code As Long = On_Form(Function() New frm_C_Contacts(),
                                   Function(Frm)
                                       Frm.Name_Contacts.Text = "میزبان"
                                       Frm.Z_ADD1.Value = 9604 : Frm.Z_ADD1.ADD_Desc = "خیابان آزادی" : Frm.Z_ADD1.ADD_Pelak = 7 : Frm.Z_ADD1.ADD_Vahed = 3
                                       Frm.CmdSave.PerformClick()
                                       Return CLng(Frm.Code_Contacts.Value)
                                   End Function)
        Cleanup.AddRange({"Delete From MA_C_Meeting Where Code_Contacts = " & Code, "Delete From C_Contacts Where Code_Contacts = " & Code,
                          "Delete From SUB_Child Where ID_SC = 1003001", "Delete From ST_ADD Where Code_ST_ADD = 9604"})
        Assert.Equal(DialogResult.Yes, On_Form(Function() New frm_C_Meeting(),
                                               Function(Frm)
                                                   Frm.Code_Contacts.Value = Code
                                                   Frm.Code_User_Meeting.Value = 1
                                                   Frm.Code_SL_Meeting.ID = 1003001
                                                   Frm.Noe_Makan.SelectedIndex = 1
                                                   Frm.CmdSave.PerformClick()
                                                   Return Frm.DialogResult
                                               End Function))
        Assert.Equal("9604-خیابان آزادی-7-3", Scalar_Text("Select ADD_C_Meeting From MA_C_Meeting Where Code_Contacts = " & Code))
    End Sub
    <Fact>
    Public Sub The_address_tree_from_its_menu_adds_renames_and_deletes_nodes_but_no_empty_name()
        Cleanup.Add("Delete From ST_ADD Where Name_ST_ADD In (N'آزمون تهران', N'ونک', N'ونک شمالی')")
        Dim Count As Func(Of Integer) = Function() CInt(CrmHarness.Scalar("Select Count(*) From ST_ADD"))
        Dim Before As Integer = Count()
        Dim After_Empty As Integer, Path As String = Nothing
        On_Dialog(Of RALVELIN.Tools.Zd_Groh)(Sub() CrmHarness.Main_Form().Mt_S_ADD_Edit.PerformClick(),
                                             Sub(Frm)
                                                 Dim Tree As TreeView = Frm.Controls.OfType(Of TreeView).Single
                                                 Dim Edit = Sub(Cmd As String, Name As String)
                                                                Frm.Controls.Find("txtName", True)(0).Text = Name
                                                                CType(Frm.Controls.Find(Cmd, True)(0), System.Windows.Forms.Button).PerformClick()
                                                            End Sub
                                                 Tree.SelectedNode = Nothing
                                                 Edit("cmdNew", " ")
                                                 After_Empty = Count()
                                                 Edit("cmdNew", "آزمون تهران")
                                                 Edit("cmdNew", "ونک")
                                                 Edit("cmdRename", "ونک شمالی")
                                                 Path = Scalar_Text("Select dbo.Get_ADD(" & CInt(Tree.SelectedNode.Tag) & ", '', 0, 0)")
                                                 Dim Root As TreeNode = Tree.SelectedNode.Parent
                                                 Edit("cmdDelete", "")
                                                 Tree.SelectedNode = Root
                                                 Edit("cmdDelete", "")
                                                 Frm.Close()
                                             End Sub)
        Assert.Equal(Before, After_Empty)
        Assert.Equal("آزمون تهران/ونک شمالی", Path)
        Assert.Equal(Before, Count())
    End Sub
    <Fact>
    Public Sub An_address_moves_under_another_but_not_under_itself_or_one_below_it()
        CrmHarness.Exec("Delete From ST_ADD Where Code_ST_ADD In (9606, 9607, 9608)")
        CrmHarness.Exec("Insert Into ST_ADD (Code_ST_ADD, Name_ST_ADD, Code_ST_GH) Values (9606, N'اصفهان', 0), (9607, N'نقش جهان', 9606), (9608, N'کاشان', 0)")
        Cleanup.Add("Delete From ST_ADD Where Code_ST_ADD In (9606, 9607, 9608)")
        Dim Move As Func(Of Long, Long, DialogResult) = Function(Address, Parent) On_Form(Function() New frm_S_ADD_Convert(Address, Parent),
                                                                                           Function(F)
                                                                                               F.CmdSave.PerformClick()
                                                                                               Return F.DialogResult
                                                                                           End Function)
        Assert.Equal(DialogResult.OK, Move(9606, 9608))
        Assert.NotEqual(DialogResult.OK, Move(9608, 9607))
        Assert.NotEqual(DialogResult.OK, Move(9606, 9606))
        Assert.Equal("9608 0", Scalar_Text("Select ltrim(A.Code_ST_GH) + ' ' + ltrim(B.Code_ST_GH) From ST_ADD A, ST_ADD B Where A.Code_ST_ADD = 9606 And B.Code_ST_ADD = 9608"))
    End Sub
    <Fact>
    Public Sub The_address_picker_of_the_contact_form_picks_a_node_and_shows_no_edit_bar()
        CrmHarness.Exec("Delete From ST_ADD Where Code_ST_ADD = 9605")
        CrmHarness.Exec("Insert Into ST_ADD (Code_ST_ADD, Name_ST_ADD, Code_ST_GH) Values (9605, N'شیراز', 0)")
        Cleanup.Add("Delete From ST_ADD Where Code_ST_ADD = 9605")
        Dim Frm As frm_C_Contacts = CrmHarness.UI(Function() New frm_C_Contacts())
        CrmHarness.UI(Sub() Frm.Show())
        Dim Bar_Shown As Boolean = True
        On_Dialog(Of RALVELIN.Tools.Zd_Groh)(Sub() Frm.Z_ADD1.Controls.OfType(Of RALVELIN.Tools.Z_Groh).Single.Controls.OfType(Of System.Windows.Forms.Button).Single.PerformClick(),
                                             Sub(Picker)
                                                 Bar_Shown = Picker.Controls.Find("txtName", True)(0).Visible
                                                 Dim Tree As TreeView = Picker.Controls.OfType(Of TreeView).Single
                                                 Dim Node As TreeNode = Tree.Nodes.Cast(Of TreeNode).First(Function(N) CInt(N.Tag) = 9605)
                                                 GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                                     Invoke(Tree, {New TreeNodeMouseClickEventArgs(Node, MouseButtons.Left, 2, 0, 0)})
                                             End Sub)
        Assert.False(Bar_Shown)
        Assert.Equal(9605, CrmHarness.UI(Function() CInt(Frm.Z_ADD1.Value)))
        CrmHarness.UI(Sub() Frm.Dispose())
    End Sub
End Class
