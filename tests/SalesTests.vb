Imports CRM
Imports Xunit

''' <summary>
''' The CRM's sales, cash and service screens and its reports behind the licence check
''' (CrmHarness), on the SQL Server stand-in. Rows made here use codes 9501 and up and
''' are removed again.
''' </summary>
<Collection("CRM")>
Public Class SalesTests
    Public Sub New()
        CrmHarness.Start()
    End Sub

    ''' <summary>The list a menu item opened in the main window, once its grid holds rows.</summary>
    Private Shared Function Opened_List(ByVal Item As ToolStripMenuItem) As frm_MSH
        Dim Main As MdiMainForm = CrmHarness.Main_Form()
        CrmHarness.UI(Sub() Item.PerformClick())
        Dim List As frm_MSH = Nothing
        Assert.True(CrmHarness.Wait(Function()
                                        List = Main.Controls.OfType(Of frm_MSH).FirstOrDefault()
                                        Return List IsNot Nothing AndAlso List.MSH.RowCount > 0
                                    End Function), "the list did not open with rows")
        Return List
    End Function
    Private Shared Function Column_Values(ByVal List As frm_MSH, ByVal Column As Integer) As String()
        Return CrmHarness.UI(Function() CType(List.MSH.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) R(Column).ToString).ToArray)
    End Function
    ''' <summary>
    ''' Starts Work on the program's thread without waiting for it (it opens a modal window, as the
    ''' menus do) and gives the window of type T (named Type_Name, when given) once it shows.
    ''' </summary>
    Private Shared Function Opened(Of T As Form)(ByVal Work As Action, Optional ByVal Type_Name As String = Nothing) As T
        CrmHarness.Main_Form().BeginInvoke(Work)
        Dim Frm As T = Nothing
        Assert.True(CrmHarness.Wait(Function()
                                        Frm = Application.OpenForms.OfType(Of T).LastOrDefault(Function(F) Type_Name = Nothing OrElse F.GetType.Name = Type_Name)
                                        Return Frm IsNot Nothing AndAlso Frm.Visible
                                    End Function), GetType(T).Name & " did not open")
        Return Frm
    End Function
    ''' <summary>A contact (9501) of price tier Noe_Price, a service (9501) at three prices, settlement kind 1521 and reservation 1551.</summary>
    Private Shared Sub Seed_Service(ByVal Noe_Price As Integer)
        Clean_Service()
        CrmHarness.Exec("Insert Into C_Contacts (Code_Contacts, Onvan, Name_Contacts, Fame_Contacts, Mobile, Noe_Price) Values (9501, N'خانم', N'سارا', N'آزمونیان', '09120009501', " & Noe_Price & ")")
        CrmHarness.Exec("Insert Into K_Kala (Code_K_Kala, Name_K_Kala, Price_K_Kala_1, Price_K_Kala_2, Price_K_Kala_3) Values (9501, N'کوتاهی مو', 200000, 180000, 150000)")
        CrmHarness.Exec("Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1521, 1, 152, N'نقدی')")
        CrmHarness.Exec("Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1551, 1, 155, N'سالن یک')")
    End Sub
    Private Shared Sub Clean_Service()
        ' Windows a failed step left open are closed first.
        CrmHarness.UI(Sub() Application.OpenForms.Cast(Of Form).Where(Function(F) F.Modal).ToList.ForEach(Sub(F) F.Close()))
        CrmHarness.Exec("Delete From K_Khadamat_DTL Where Code_K_Kala = 9501")
        CrmHarness.Exec("Delete From K_Khadamat Where Code_Contacts = 9501")
        CrmHarness.Exec("Delete From K_Nobat Where Code_Contacts = 9501")
        CrmHarness.Exec("Delete From C_Contacts Where Code_Contacts = 9501")
        CrmHarness.Exec("Delete From K_Kala Where Code_K_Kala = 9501")
        CrmHarness.Exec("Delete From SUB_Child Where ID_SC In (1521, 1551)")
    End Sub
    ''' <summary>Adds a line of Num of service 9501 through the invoice's line window, and closes it.</summary>
    Private Shared Sub Add_Line(ByVal Invoice As frm_K_Khadamat, ByVal Num As Integer)
        Dim Line As frm_K_Khadamat_DTL = Opened(Of frm_K_Khadamat_DTL)(Sub() Invoice.CmdSNew.PerformClick())
        CrmHarness.UI(Sub()
                          Line.Code_K_Kala.Value = 9501
                          Line.txtNUM.Text = Num
                          Line.CmdSave.PerformClick()
                          Line.CmdExit.PerformClick()
                      End Sub)
    End Sub

    <Fact>
    Public Sub A_service_item_saved_in_its_form_is_listed_by_the_menu()
        CrmHarness.Exec("Delete From SUB_Child Where ID_SC = 1150901")
        CrmHarness.Exec("Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1150901, 1, 150, N'جلسه')")
        Dim Code As Long = 0
        Try
            Dim Saved As DialogResult = CrmHarness.UI(Function()
                                                          Dim Frm As New frm_K_Kala(0)
                                                          Frm.Show()
                                                          Code = Val(Frm.Code_K_Kala.Text)
                                                          Frm.Name_K_Kala.Text = "ماساژ آزمون"
                                                          Frm.Code_SL_Vahed.ID = 1150901
                                                          Frm.Price_K_Kala_1.Value = 100000
                                                          Frm.Price_K_Kala_2.Value = 90000
                                                          Frm.CmdSave.PerformClick()
                                                          Dim R As DialogResult = Frm.DialogResult
                                                          Frm.Dispose()
                                                          Return R
                                                      End Function)
            Assert.Equal(DialogResult.Yes, Saved)
            Assert.Equal(90000D, CDec(CrmHarness.Scalar("Select Price_K_Kala_2 From K_Kala Where Code_K_Kala = " & Code)))
            Dim List As frm_MSH = Opened_List(CrmHarness.Main_Form().Mt_khadamat)
            Try
                Assert.Contains("ماساژ آزمون", Column_Values(List, 1))
            Finally
                CrmHarness.UI(Sub() List.CmdExit.PerformClick())
            End Try
        Finally
            If Code > 0 Then CrmHarness.Exec("Delete From K_Kala Where Code_K_Kala = " & Code)
            CrmHarness.Exec("Delete From SUB_Child Where ID_SC = 1150901")
        End Try
    End Sub

    <Fact>
    Public Sub A_service_invoice_opened_from_the_menu_is_saved_with_its_lines_and_total()
        Seed_Service(0)
        Try
            Dim Invoice As frm_K_Khadamat = Opened(Of frm_K_Khadamat)(Sub() CrmHarness.Main_Form().MT_K_Khadamat.PerformClick())
            Dim Code As Long = CrmHarness.UI(Function()
                                                 Invoice.Code_Contacts.Value = 9501
                                                 Invoice.IS_Mal.Checked = False
                                                 Return Val(Invoice.Code_K_Khadamat.Text)
                                             End Function)
            Add_Line(Invoice, 2)
            Dim Saved As DialogResult = CrmHarness.UI(Function()
                                                          Invoice.Takhfif_K_Khadamat.Value = 50000
                                                          Invoice.CmdSave.PerformClick()
                                                          Return Invoice.DialogResult
                                                      End Function)
            Assert.Equal(DialogResult.Yes, Saved)
            ' Two at the first price, less the invoice discount.
            Assert.Equal(350000D, CDec(CrmHarness.Scalar("Select Price_Kol From K_Khadamat Where Code_K_Khadamat = " & Code)))
            Assert.Equal("سارا آزمونیان", CStr(CrmHarness.Scalar("Select Name_K_Khadamat From K_Khadamat Where Code_K_Khadamat = " & Code)))
            Assert.Equal(2D, CDec(CrmHarness.Scalar("Select Sum(Num_Kala) From K_Khadamat_DTL Where Code_K_Khadamat = " & Code & " And Price_Kala = 200000")))
        Finally
            Clean_Service()
        End Try
    End Sub

    <Fact>
    Public Sub A_stored_service_invoice_above_the_users_level_shows_neither_save_button()
        Seed_Service(0)
        CrmHarness.Exec("Insert Into K_Khadamat (Code_K_Khadamat, Date_K_Khadamat, Code_Contacts, Price_Kol, Level_U) Values (9501, '1405/01/15', 9501, 350000, 1)")
        Dim Old As Integer = CrmHarness.UI(Function() E_User.z_User.Level_User)
        Try
            CrmHarness.UI(Sub() E_User.z_User.Level_User = 2)
            Assert.Equal({False, False}, CrmHarness.UI(Function()
                                                           Dim F As New frm_K_Khadamat(9501)
                                                           F.Show()
                                                           Dim Shown As Boolean() = {F.CmdSave.Visible, F.cmdNaghd.Visible}
                                                           F.Dispose()
                                                           Return Shown
                                                       End Function))
        Finally
            CrmHarness.UI(Sub() E_User.z_User.Level_User = Old)
            Clean_Service()
        End Try
    End Sub

    <Fact>
    Public Sub A_service_line_takes_the_price_of_the_contacts_tier_and_keeps_a_fixed_commission()
        ' Noe_Price 2 is the third price.
        Seed_Service(2)
        Try
            Dim Invoice As frm_K_Khadamat = Opened(Of frm_K_Khadamat)(Sub() CrmHarness.Main_Form().MT_K_Khadamat.PerformClick())
            CrmHarness.UI(Sub()
                              Invoice.Code_Contacts.Value = 9501
                              Invoice.CB_Porsant.SelectedIndex = 2
                              Invoice.Porsant_Price.Value = 30000
                          End Sub)
            Add_Line(Invoice, 1)
            Assert.Equal(150000.0, CrmHarness.UI(Function() Invoice.Price_Kala.Value))
            ' A fixed commission amount survives the reload of the lines.
            Assert.Equal(30000.0, CrmHarness.UI(Function() Invoice.Porsant_Price.Value))
            CrmHarness.UI(Sub() Invoice.CmdExit.PerformClick())
        Finally
            Clean_Service()
        End Try
    End Sub

    ''' <summary>The appointment of contact 9501 made in its form, with service 9501 ticked, in reservation kind 1551.</summary>
    Private Shared Function Saved_Appointment() As Long
        Dim Nobat As frm_K_Nobat = Opened(Of frm_K_Nobat)(Sub() CrmHarness.Main_Form().MT_K_Nobat.PerformClick())
        Dim Saved As DialogResult = CrmHarness.UI(Function()
                                                      Nobat.Code_Contacts.Value = 9501
                                                      Nobat.Code_SL_Bon.ID = 1551
                                                      For I As Integer = 0 To Nobat.ZZ_List.Items.Count - 1
                                                          If Nobat.ZZ_List.Items(I).ToString = "کوتاهی مو" Then Nobat.ZZ_List.SetItemChecked(I, True)
                                                      Next
                                                      Nobat.CmdSave.PerformClick()
                                                      Return Nobat.DialogResult
                                                  End Function)
        Assert.Equal(DialogResult.Yes, Saved)
        Return CLng(CrmHarness.Scalar("Select Code_K_Nobat From K_Nobat Where Code_Contacts = 9501"))
    End Function

    <Fact>
    Public Sub An_appointment_with_its_services_becomes_a_service_invoice_from_the_appointment_list()
        ' Noe_Price 1 is the second price.
        Seed_Service(1)
        Try
            Dim Code As Long = Saved_Appointment()
            Assert.Equal(1, CInt(CrmHarness.Scalar("Select Count(*) From K_Nobat_DTL Where Code_K_Kala = 9501 And Code_K_Nobat = " & Code)))

            Dim List As frm_MSH = Opened_List(CrmHarness.Main_Form().MT_K_Nobat_List)
            Dim Invoice As frm_K_Khadamat = Opened(Of frm_K_Khadamat)(Sub()
                                                                          List.MSH.CurrentRowIndex = Array.IndexOf(Column_Values(List, 0), CStr(Code))
                                                                          List.cmdKartex.PerformClick()
                                                                      End Sub)
            Dim Saved As DialogResult = CrmHarness.UI(Function()
                                                          Invoice.IS_Mal.Checked = False
                                                          Invoice.CmdSave.PerformClick()
                                                          Return Invoice.DialogResult
                                                      End Function)
            CrmHarness.UI(Sub() List.CmdExit.PerformClick())
            Assert.Equal(DialogResult.Yes, Saved)
            Assert.Equal(180000D, CDec(CrmHarness.Scalar("Select Price_Kol From K_Khadamat Where Code_Contacts = 9501 And Code_K_Nobat = " & Code)))
            Assert.Equal(1D, CDec(CrmHarness.Scalar("Select Sum(D.Num_Kala) From K_Khadamat K Inner Join K_Khadamat_DTL D On K.Code_K_Khadamat = D.Code_K_Khadamat Where K.Code_K_Nobat = " & Code)))
        Finally
            Clean_Service()
        End Try
    End Sub

    <Fact>
    Public Sub The_appointments_view_shows_a_saved_appointment_under_its_reservation()
        Seed_Service(0)
        Try
            Dim Code As Long = Saved_Appointment()
            Dim View As RALVELIN.Dashboard.frm_Scheduler = Opened(Of RALVELIN.Dashboard.frm_Scheduler)(Sub() CrmHarness.Main_Form().MT_K_Nobat_View.PerformClick())
            Dim Shown = CrmHarness.UI(Function()
                                          Dim A = View._Appointments.Single(Function(X) X.ID = Code)
                                          View.Close()
                                          Return A
                                      End Function)
            Assert.Equal("سارا آزمونیان", Shown.Subject)
            Assert.Equal(1551L, Shown.ResourceId)
        Finally
            Clean_Service()
        End Try
    End Sub

    <Fact>
    Public Sub A_payment_entered_from_the_menu_is_saved_from_its_cash_box()
        Seed_Service(0)
        CrmHarness.Exec("Delete From TM_F_Sandogh Where Code_F_Sandogh = 9501")
        CrmHarness.Exec("Insert Into TM_F_Sandogh (Code_F_Sandogh, Name_F_Sandogh) Values (9501, N'صندوق آزمون')")
        Try
            Dim Pay As frm_F_Naghd_Pardakht = Opened(Of frm_F_Naghd_Pardakht)(Sub() CrmHarness.Main_Form().MT_F_Naghd_P.PerformClick())
            Dim Code As Long = 0
            Dim Saved As DialogResult = CrmHarness.UI(Function()
                                                          Code = Val(Pay.Code_F_Pardakht.Text)
                                                          Pay.Code_Contacts.Value = 9501
                                                          Pay.Z_Code_F_Sandogh.Value = 9501
                                                          Pay.Z_Price_F_Pardakht.Value = 75000
                                                          Pay.CmdSave.PerformClick()
                                                          Return Pay.DialogResult
                                                      End Function)
            Assert.Equal(DialogResult.Yes, Saved)
            Assert.Equal(75000D, CDec(CrmHarness.Scalar("Select Price_F_Pardakht From F_N_Pardakht Where Code_Contacts = 9501 And Code_F_Sandogh = 9501 And Code_F_Pardakht = " & Code)))
            Assert.Equal("سارا آزمونیان", CStr(CrmHarness.Scalar("Select Tavasot From F_N_Pardakht Where Code_F_Pardakht = " & Code)))
            ' A cash payment keeps no cheque due date.
            Assert.Null(CrmHarness.Scalar("Select CH_Sarresid From F_N_Pardakht Where Code_F_Pardakht = " & Code))
        Finally
            CrmHarness.Exec("Delete From F_N_Pardakht Where Code_Contacts = 9501")
            CrmHarness.Exec("Delete From TM_F_Sandogh Where Code_F_Sandogh = 9501")
            Clean_Service()
        End Try
    End Sub

    <Fact>
    Public Sub An_invoice_charge_saved_in_its_window_is_listed_with_its_amount()
        CrmHarness.Exec("Delete From KH_Hazine Where Code_AHZ = 9501")
        CrmHarness.Exec("Delete From KH_T_Hazine Where Code_AHZ = 9501")
        CrmHarness.Exec("Insert Into KH_T_Hazine (Code_AHZ, Name_AHZ) Values (9501, N'حمل')")
        Try
            Dim List As frm_KH_T_List = CrmHarness.UI(Function()
                                                          Dim L As New frm_KH_T_List With {.TableCode = 2, .TableName = "KH_Hazine", .Price_Kol = 1000000, .Price_Aghlam = 800000}
                                                          L.Show()
                                                          Return L
                                                      End Function)
            Dim Charge As frm_KH_Hazine = Opened(Of frm_KH_Hazine)(Sub() List.CmdNew.PerformClick())
            CrmHarness.UI(Sub()
                              Charge.Z_S_Vizitor.ID = 9501
                              Charge.txtName.Text = "حمل بار"
                              Charge.cmbRavesh.SelectedIndex = 0
                              Charge.txtCode.Text = "50000"
                              Charge.CmdSave.PerformClick()
                          End Sub)
            ' The list reloads once the window's modal loop has ended.
            Dim Saved = Function() List.DGW.Rows.Cast(Of DataGridViewRow).Where(Function(X) CStr(X.Cells(3).Value) = "حمل بار")
            Assert.True(CrmHarness.Wait(Function() Saved().Any()), "the charge was not listed")
            ' A fixed amount (the first method), whatever the invoice's totals.
            Dim Row As Object() = CrmHarness.UI(Function()
                                                    Dim R = Saved().Single()
                                                    Dim Values As Object() = {R.Cells(2).Value, CDec(R.Cells(5).Value)}
                                                    List.Dispose()
                                                    Return Values
                                                End Function)
            Assert.Equal(New Object() {"حمل", 50000D}, Row)
        Finally
            CrmHarness.Exec("Delete From KH_Hazine Where Code_AHZ = 9501")
            CrmHarness.Exec("Delete From KH_T_Hazine Where Code_AHZ = 9501")
        End Try
    End Sub

    <Fact>
    Public Sub The_contact_report_filtered_by_name_lists_the_matching_contacts_and_prints_them()
        Seed_Service(0)
        Dim Old_Name As String = Nothing
        Try
            Dim Report As frm_RPT_S = Opened(Of frm_RPT_S)(Sub() CrmHarness.Main_Form().Mt_Report_Contact.PerformClick())
            Dim Codes As String() = CrmHarness.UI(Function()
                                                      Report.UC_RPT_ST1.CHB_Name.Checked = True
                                                      Report.UC_RPT_ST1.ZZ_Name.Text = "آزمونیان"
                                                      Report.cmd_Report.PerformClick()
                                                      Return CType(Report.MSH.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) R(0).ToString).ToArray
                                                  End Function)
            Assert.Equal({"9501"}, Codes)
            ' The print preview (RALVELIN.Tools.Report) shows the report's view, also for a company
            ' name with an apostrophe.
            Old_Name = CrmHarness.UI(Function() MdlsPoblic.E_Public.Company_Name)
            CrmHarness.UI(Sub() MdlsPoblic.E_Public.Company_Name = "Sara's Co")
            Dim Preview As Form = Opened(Of Form)(Sub() Report.cmdPrint.PerformClick(), "frm_Report")
            Dim Printed As Integer = CrmHarness.UI(Function()
                                                       Dim Rows As Integer = Preview.Controls.OfType(Of TabControl).Single().TabPages(0).Controls.OfType(Of DataGridView).Single().Rows.Count
                                                       Preview.Close()
                                                       Return Rows
                                                   End Function)
            CrmHarness.UI(Sub() Report.Close())
            Assert.Equal(1, Printed)
        Finally
            If Old_Name IsNot Nothing Then CrmHarness.UI(Sub() MdlsPoblic.E_Public.Company_Name = Old_Name)
            Clean_Service()
        End Try
    End Sub

    <Fact>
    Public Sub The_contact_card_opened_from_a_service_invoice_charts_the_contacts_purchases()
        Seed_Service(0)
        CrmHarness.Exec("Insert Into K_Khadamat (Code_K_Khadamat, Date_K_Khadamat, Code_Contacts, Price_Kol) Values (9501, '1405/01/15', 9501, 350000)")
        Try
            Dim Invoice As frm_K_Khadamat = Opened(Of frm_K_Khadamat)(Sub() CrmHarness.Main_Form().MT_K_Khadamat.PerformClick())
            Dim Card As frm_C_Contacts_Cardex = Opened(Of frm_C_Contacts_Cardex)(Sub()
                                                                                      Invoice.Code_Contacts.Value = 9501
                                                                                      Invoice.cmdProfile.PerformClick()
                                                                                  End Sub)
            ' PR_Chart_Bar's rows: the purchases of each day.
            Dim Points As String() = CrmHarness.UI(Function()
                                                       Dim S = Card.Chart_Bar.Series.Single()
                                                       Dim Rows = CType(S.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(R) R(S.ArgumentDataMember).ToString & "=" & CLng(R(S.ValueDataMembers(0)))).ToArray
                                                       Card.Close()
                                                       Invoice.Close()
                                                       Return Rows
                                                   End Function)
            Assert.Equal({"1405/01/15=350000"}, Points)
        Finally
            Clean_Service()
        End Try
    End Sub

    <Fact>
    Public Sub The_dashboard_menu_opens_the_saved_dashboards_on_the_programs_database()
        Dim Dir As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(MdiMainForm).Assembly.Location), "Dashboard")
        IO.Directory.CreateDirectory(Dir)
        Dim Saved As New DevExpress.DashboardCommon.Dashboard
        Saved.DataSources.Add(New DevExpress.DashboardCommon.DashboardSqlDataSource("Connected SQL Data source", New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters With {.ServerName = "elsewhere", .DatabaseName = "Other"}))
        Saved.SaveToXml(IO.Path.Combine(Dir, "Sales_9501.xml"))
        Dim Viewer As RALVELIN.Dashboard.frm_D_Viewer = Nothing
        Try
            Viewer = Opened(Of RALVELIN.Dashboard.frm_D_Viewer)(Sub() CrmHarness.Main_Form().Mt_Report_Dashboard.PerformClick())
            Dim Shown As String() = CrmHarness.UI(Function()
                                                      Dim Selector = CType(Viewer.Controls.Find("ReportSelector", True).Single(), ComboBox)
                                                      Dim Board = Viewer.Controls.OfType(Of DevExpress.DashboardWin.DashboardViewer)().Single().Dashboard
                                                      Dim Login = CType(CType(Board.DataSources.Single(), DevExpress.DashboardCommon.DashboardSqlDataSource).ConnectionParameters, DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters)
                                                      Return {Selector.Text, Login.DatabaseName, Login.UserName}
                                                  End Function)
            Assert.Equal({"Sales_9501", "RALVELIN_CRM", "standin"}, Shown)
        Finally
            If Viewer IsNot Nothing Then CrmHarness.UI(Sub() Viewer.Close())
            IO.File.Delete(IO.Path.Combine(Dir, "Sales_9501.xml"))
        End Try
    End Sub

    <Fact>
    Public Sub Sending_a_period_to_accounting_posts_its_invoices_and_receipts_as_vouchers_and_locks_them()
        Const Voucher As String = "Select Count(*) From RENBEBEX_Maly_1_1405.dbo.HS_Sanad Where Sharh_S Like N'%1390/01/01 تا 1390/01/02'"
        ' Rows an invoice and a receipt window would leave (their forms are out of the build).
        CrmHarness.Exec("Insert Into F_Faktor (Code_F_Faktor, Date_F_Faktor, Name_F_Faktor, Code_Contacts, BGM, Price_Kol, Price_Mal) Values (9501, '1390/01/01', N'سارا آزمونیان', 9501, 3, 1090000, 90000)")
        CrmHarness.Exec("Insert Into F_Naghd (Code_F_Naghd, Date_F_Naghd, Code_Contacts, Tavasot, Price_F_Naghd, CH_IS) Values (9501, '1390/01/01', 9501, N'سارا آزمونیان', 500000, 0)")
        CrmHarness.Exec("Insert Into F_Naghd (Code_F_Naghd, Date_F_Naghd, Code_Contacts, Tavasot, Price_F_Naghd, CH_IS) Values (9502, '1390/01/02', 9501, N'سارا آزمونیان', 300000, 1)")
        Try
            Dim Sanad As frm_ACC_Sanad = Opened(Of frm_ACC_Sanad)(Sub() CrmHarness.Main_Form().Mt_S_Sanad.PerformClick())
            Dim Shown As Integer() = CrmHarness.UI(Function()
                                                       Sanad.Z_Date_Filter1.Value = "1390/01/01"
                                                       Sanad.Z_Date_Filter2.Value = "1390/01/02"
                                                       Sanad.cmd_refresh.PerformClick()
                                                       Return {Sanad.MSH_Faktor.RowCount, Sanad.MSH_Naghd.RowCount}
                                                   End Function)
            Assert.Equal({1, 2}, Shown)
            Dim Sent As DialogResult = CrmHarness.UI(Function()
                                                         Sanad.CmdSave.PerformClick()
                                                         Return Sanad.DialogResult
                                                     End Function)
            Assert.Equal(DialogResult.Yes, Sent)
            ' One voucher per group with rows (invoices, cash, cheques), dated today, each balanced.
            Assert.Equal(3, CInt(CrmHarness.Scalar(Voucher)))
            Assert.Equal(MdlsDate.MeDate, CStr(CrmHarness.Scalar("Select Max(Date_S) From RENBEBEX_Maly_1_1405.dbo.HS_Sanad Where Sharh_S Like N'%1390/01/01 تا 1390/01/02'")))
            Dim Lines As String = "From RENBEBEX_Maly_1_1405.dbo.HS_Sanad_Dtl D Inner Join RENBEBEX_Maly_1_1405.dbo.HS_Sanad S On S.Code_S = D.Code_S Where S.Sharh_S Like N'%1390/01/01 تا 1390/01/02'"
            Assert.Equal(1090000D + 500000D + 300000D, CDec(CrmHarness.Scalar("Select Sum(D.Bed) " & Lines)))
            Assert.Equal(1090000D + 500000D + 300000D, CDec(CrmHarness.Scalar("Select Sum(D.Bes) " & Lines)))
            Assert.Equal(1090000D - 800000D, CDec(CrmHarness.Scalar("Select Sum(D.Bed - D.Bes) " & Lines & " And D.Code_H = '1301' And D.Code_PR = '9501'")))
            Assert.Equal(300000D, CDec(CrmHarness.Scalar("Select Sum(D.Bed) " & Lines & " And D.Code_H = '1103'")))
            ' Sent rows are locked and a second send posts nothing more.
            Assert.Equal(3, CInt(CrmHarness.Scalar("Select (Select Count(*) From F_Faktor Where Code_F_Faktor = 9501 And BGM = 10) + (Select Count(*) From F_Naghd Where Code_F_Naghd In (9501, 9502) And BGM = 10)")))
            Sanad = Opened(Of frm_ACC_Sanad)(Sub() CrmHarness.Main_Form().Mt_S_Sanad.PerformClick())
            CrmHarness.UI(Sub()
                              Sanad.Z_Date_Filter1.Value = "1390/01/01"
                              Sanad.Z_Date_Filter2.Value = "1390/01/02"
                              Sanad.CmdSave.PerformClick()
                          End Sub)
            Assert.Equal(3, CInt(CrmHarness.Scalar(Voucher)))
        Finally
            CrmHarness.UI(Sub() Application.OpenForms.OfType(Of frm_ACC_Sanad).ToList.ForEach(Sub(F) F.Close()))
            CrmHarness.Exec("Delete From RENBEBEX_Maly_1_1405.dbo.HS_Sanad Where Sharh_S Like N'%1390/01/01 تا 1390/01/02'")
            CrmHarness.Exec("Delete From F_Faktor Where Code_F_Faktor = 9501")
            CrmHarness.Exec("Delete From F_Naghd Where Code_F_Naghd In (9501, 9502)")
        End Try
    End Sub

    <Fact>
    Public Sub The_turnover_alert_shows_three_days_of_service_invoices_and_pages_by_three()
        Dim Day_1 As String = "1390/02/10"
        CrmHarness.Exec("Delete From KH_Khadamat Where Code_KH In (9501, 9502, 9503)")
        CrmHarness.Exec("Insert Into KH_Khadamat (Code_KH, Date_KP, Price_Kol) Values (9501, '1390/02/10', 100000)")
        CrmHarness.Exec("Insert Into KH_Khadamat (Code_KH, Date_KP, Price_Kol) Values (9502, '1390/02/10', 50000)")
        CrmHarness.Exec("Insert Into KH_Khadamat (Code_KH, Date_KP, Price_Kol) Values (9503, '1390/02/14', 70000)")
        Try
            Dim Alert As frm_K_Alert = CrmHarness.UI(Function()
                                                         Mdls_RCRM.MDL_K_Alert(CrmHarness.Main_Form())
                                                         Return Application.OpenForms.OfType(Of frm_K_Alert).Last()
                                                     End Function)
            Dim Pages As Double()() = CrmHarness.UI(Function()
                                                        Alert.L_data(Day_1)
                                                        Dim First As Double() = {Alert.Z_Price_S1.z_Price, Alert.Z_Price_S2.z_Price, Alert.Z_Price_S3.z_Price}
                                                        Alert.cmdNext.PerformClick()
                                                        Dim Second As Double() = {Alert.Z_Price_S1.z_Price, Alert.Z_Price_S2.z_Price, Alert.Z_Price_S3.z_Price}
                                                        Alert.cmdPer.PerformClick()
                                                        Dim Back As Double() = {Alert.Z_Price_S1.z_Price, Alert.Z_Price_S2.z_Price, Alert.Z_Price_S3.z_Price}
                                                        Alert.Close()
                                                        Return {First, Second, Back}
                                                    End Function)
            Assert.Equal({150000.0, 0, 0}, Pages(0))
            Assert.Equal({0, 70000.0, 0}, Pages(1))
            Assert.Equal(Pages(0), Pages(2))
        Finally
            CrmHarness.Exec("Delete From KH_Khadamat Where Code_KH In (9501, 9502, 9503)")
        End Try
    End Sub
End Class
