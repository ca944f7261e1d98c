Imports System.IO
Imports CRM
Imports Xunit

''' <summary>
''' The CRM behind its licence check (CrmHarness): the main window's menus open the lists, users are
''' made and checked, visitors are saved and listed, and the database is backed up and restored, all
''' on the SQL Server stand-in.
''' </summary>
<Collection("CRM")>
Public Class CrmStartTests
    Public Sub New()
        CrmHarness.Start()
        ' Other tests of the run leave their own answer for the message boxes.
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Yes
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

    <Fact>
    Public Sub Users_menu_opens_the_user_list_with_the_users_of_the_database()
        Dim List As frm_MSH = Opened_List(CrmHarness.Main_Form().Mt_ST_U_Tarif)
        Try
            Assert.Contains("1", Column_Values(List, 0))
            Assert.Contains("مدیر سیستم", Column_Values(List, 1))
        Finally
            CrmHarness.UI(Sub() List.CmdExit.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub A_units_filter_takes_the_users_of_the_unit_and_those_below_it_only()
        Dim Clean As String = "Delete From User_Setting Where Code_User In (9501, 9502, 9503); Delete From G_Vahed Where Code_G_Vahed In (95, 96, 195)"
        CrmHarness.Exec(Clean)
        CrmHarness.Exec("Insert Into G_Vahed (Code_G_Vahed, Name_G_Vahed, Code_GH, NG) Values (95, N'فروش', 1, '0195'), (96, N'فروش شمال', 95, '019501'), (195, N'انبار', 1, '0295')")
        CrmHarness.Exec("Insert Into User_Setting (Code_User, Name_User, Code_G_Vahed) Values (9501, N'الف', 95), (9502, N'ب', 96), (9503, N'ج', 195)")
        Dim Old As Integer = CrmHarness.UI(Function() E_User.z_User.Vahed)
        Try
            CrmHarness.UI(Sub() E_User.z_User.Vahed = 95)
            Assert.Equal("9501 9502", CStr(CrmHarness.Scalar("Select ltrim(Min(Code_User)) + ' ' + ltrim(Max(Code_User)) From User_Setting U Where Code_User In (9501, 9502, 9503)" & Mdls_Amval.Filter_User_Vahed("U"))))
        Finally
            CrmHarness.UI(Sub() E_User.z_User.Vahed = Old)
            CrmHarness.Exec(Clean)
        End Try
    End Sub

    <Fact>
    Public Sub A_user_made_in_the_user_form_passes_the_user_check()
        Dim Code As Long = 0
        Try
            Dim Saved As DialogResult = CrmHarness.UI(Function()
                                                          Dim Frm As New frm_S_User(0)
                                                          Frm.Show()
                                                          Code = Frm.txtCode.Value
                                                          Frm.Name_User.Text = "کاربر آزمون"
                                                          Frm.Code_G_Vahed.ID = 1
                                                          Frm.txtPass1.Text = "Secret9"
                                                          Frm.txtPass2.Text = "Secret9"
                                                          Frm.CmdSave.PerformClick()
                                                          Dim R As DialogResult = Frm.DialogResult
                                                          Frm.Dispose()
                                                          Return R
                                                      End Function)
            Assert.Equal(DialogResult.Yes, Saved)
            Assert.True(CrmHarness.UI(Function() MdlUser.Mdl_UserCheck(Nothing, Code, "Secret9")))
            Assert.Equal("کاربر آزمون", CrmHarness.UI(Function() E_User.z_User.Name_User))
        Finally
            CrmHarness.UI(Sub() CrmHarness.Login_1())
            If Code > 1 Then CrmHarness.Exec("Delete From User_Setting Where Code_User = " & Code)
        End Try
    End Sub

    <Fact>
    Public Sub A_wrong_password_is_refused_and_the_user_stays_logged_in()
        Assert.False(CrmHarness.UI(Function() MdlUser.Mdl_UserCheck(Nothing, 1, "4321")))
        Assert.Equal(1L, CrmHarness.UI(Function() E_User.z_User.Code_User))
    End Sub

    <Fact>
    Public Sub A_visitor_saved_in_its_form_is_listed_by_the_menu()
        ' Branches (frm_S_Shobe) would take the same path, but their record class stays out of the
        ' build (its names are hidden), so the sales agents stand for them.
        CrmHarness.Exec("Delete From SUB_Child Where ID_SC = 1019001")
        CrmHarness.Exec("Insert Into SUB_Child (ID_SC, Code_SC, Noe_SC, Name_SC) Values (1019001, 1, 1019, N'فروشگاه')")
        Dim Code As Long = 0
        Try
            Dim Saved As DialogResult = CrmHarness.UI(Function()
                                                          Dim Frm As New frm_S_Visitor(0)
                                                          Frm.Show()
                                                          Code = Val(Frm.Code_Visitor.Text)
                                                          Frm.Name_Visitor.Text = "فروشگاه آزمون"
                                                          Frm.Fame_Visitor.Text = "رضایی"
                                                          Frm.Code_SL_Noe.ID = 1019001
                                                          Frm.CmdSave.PerformClick()
                                                          Dim R As DialogResult = Frm.DialogResult
                                                          Frm.Dispose()
                                                          Return R
                                                      End Function)
            Assert.Equal(DialogResult.Yes, Saved)
            Dim List As frm_MSH = Opened_List(CrmHarness.Main_Form().Mt_S_Tahsildar)
            Try
                Assert.Contains("فروشگاه آزمون", Column_Values(List, 1))
            Finally
                CrmHarness.UI(Sub() List.CmdExit.PerformClick())
            End Try
        Finally
            If Code > 0 Then CrmHarness.Exec("Delete From Inf_Visitor Where Code_Visitor = " & Code)
            CrmHarness.Exec("Delete From SUB_Child Where ID_SC = 1019001")
        End Try
    End Sub

    <Fact>
    Public Sub A_backup_is_written_and_restored()
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "crm_back_" & Path.GetRandomFileName())
        Directory.CreateDirectory(Dir)
        Dim Bak As String = Path.Combine(Dir, "RALVELIN_CRM")
        CrmHarness.Exec("Delete From G_Vahed Where Code_G_Vahed = 99")
        CrmHarness.Exec("Insert Into G_Vahed (Code_G_Vahed, Name_G_Vahed) Values (99, N'واحد پشتیبان')")
        Try
            CrmHarness.UI(Sub()
                              Dim Frm As New frm_ST_Back_Up
                              Frm.Show()
                              Frm.txtDir.Text = Bak
                              Frm.CmdSave.PerformClick()
                              Frm.Dispose()
                          End Sub)
            Assert.True(File.Exists(Bak & ".bak"), "no backup file")
            CrmHarness.Exec("Delete From G_Vahed Where Code_G_Vahed = 99")

            Dim Restored As DialogResult = CrmHarness.UI(Function()
                                                             Dim Frm As New RALVELIN.Data.frm_ST_Restore(E_Data)
                                                             Frm.Show()
                                                             Frm.Controls.Find("txt_DIR", True)(0).Text = Bak & ".bak"
                                                             CType(Frm.Controls.Find("CHB_Replace", True)(0), CheckBox).Checked = True
                                                             CType(Frm.Controls.Find("CmdSave", True)(0), System.Windows.Forms.Button).PerformClick()
                                                             Return Frm.DialogResult
                                                         End Function)
            Assert.Equal(DialogResult.OK, Restored)
            ' A restore ends the program; here the session opens the restored database again.
            CrmHarness.UI(Sub()
                              E_Data.Database_Open("RALVELIN_CRM", "RALVELIN_CRM", "\", True)
                              E_Back = New RALVELIN.Data.BackUP(E_Data.Con, E_Data.IS_Server)
                              MdlsBackUP.MDL_Back_UP_Setting()
                          End Sub)
            Assert.Equal("واحد پشتیبان", CStr(CrmHarness.Scalar("Select Name_G_Vahed From G_Vahed Where Code_G_Vahed = 99")))
            ' The open dialog the restore shows (frm_ST_Open) ends by disposing of itself.
            Assert.True(CrmHarness.UI(Function() CrmHarness.Main_Form().Enabled), "the restore left the main window disabled")
        Finally
            ' Whatever happened, the session goes on in RALVELIN_CRM for the tests after this one.
            CrmHarness.UI(Sub()
                              If E_Data.Con Is Nothing OrElse E_Data.Con.State <> ConnectionState.Open OrElse E_Data.Con.Database <> "RALVELIN_CRM" Then
                                  E_Data.Database_Open("RALVELIN_CRM", "RALVELIN_CRM", "\", True)
                                  E_Back = New RALVELIN.Data.BackUP(E_Data.Con, E_Data.IS_Server)
                              End If
                          End Sub)
            CrmHarness.Exec("Delete From G_Vahed Where Code_G_Vahed = 99")
            Directory.Delete(Dir, True)
        End Try
    End Sub

    ''' <summary>Clicks a menu item that opens a dialog, and returns the dialog once it is shown.</summary>
    Private Shared Function Opened_Dialog(Of F As Form)(ByVal Item As ToolStripMenuItem) As F
        CrmHarness.Main_Form().BeginInvoke(New Action(Sub() Item.PerformClick()))
        Dim Frm As F = Nothing
        Assert.True(CrmHarness.Wait(Function()
                                        Frm = Application.OpenForms.OfType(Of F).FirstOrDefault(Function(X) X.Visible AndAlso Not X.InvokeRequired)
                                        Return Frm IsNot Nothing
                                    End Function), GetType(F).Name & " did not open")
        Return Frm
    End Function

    <Fact>
    Public Sub Own_settings_from_the_menu_change_the_password_and_the_user_keeps_the_rights()
        Dim Mobile As Object = CrmHarness.Scalar("Select Mobile_User From User_Setting Where Code_User = 1")
        Dim Frm As frm_ST_User_Setting = Opened_Dialog(Of frm_ST_User_Setting)(CrmHarness.Main_Form().Mt_ST_U_Setting)
        Try
            Assert.Equal("1234", CrmHarness.UI(Function() Frm.txtPass.Text))
            CrmHarness.UI(Sub()
                              Frm.txtPass.Text = "Nine99"
                              Frm.txtPass2.Text = "Nine99"
                              Frm.txtMobile.Text = "09120000099"
                              Frm.CmdSave.PerformClick()
                          End Sub)
            Assert.True(CrmHarness.Wait(Function() Not Frm.Visible), "the form did not close on save")
            Assert.Equal("09120000099", CStr(CrmHarness.Scalar("Select Mobile_User From User_Setting Where Code_User = 1")))
            Assert.False(CrmHarness.UI(Function() MdlUser.Mdl_UserCheck(Nothing, 1, "1234")))
            Assert.True(CrmHarness.UI(Function() MdlUser.Mdl_UserCheck(Nothing, 1, "Nine99")))
            ' The rights are kept under the user's own key, which the save leaves as it was.
            Assert.True(CrmHarness.UI(Function() E_User.Mdl_User_FormS("frm_ST_User_Setting", False)))
        Finally
            CrmHarness.UI(Sub() If Frm.Visible Then Frm.CmdExit.PerformClick())
            CrmHarness.UI(Sub() CrmHarness.Login_1())
            CrmHarness.Exec("Update User_Setting Set Mobile_User = " & If(IsDBNull(Mobile), "Null", "N'" & CStr(Mobile) & "'") & " Where Code_User = 1")
        End Try
    End Sub

    <Fact>
    Public Sub The_user_log_is_kept_in_the_CRM_database_once_the_main_window_is_open()
        ' The main window opens the attachment database when it loads.
        Dim Main As MdiMainForm = CrmHarness.UI(Function() New MdiMainForm)
        Try
            CrmHarness.UI(Sub() Main.Show())
            Dim SQL As String = "Select Count(*) From User_Opr Where Code_User = 1 And Noe_SU = 0"
            Dim Before As Integer = CInt(CrmHarness.Scalar(SQL))
            Assert.True(CrmHarness.UI(Function() MdlUser.Mdl_UserCheck(Nothing, 1, "1234")))
            Assert.Equal(Before + 1, CInt(CrmHarness.Scalar(SQL)))
        Finally
            CrmHarness.UI(Sub() Main.Dispose())
        End Try
    End Sub

    <Fact>
    Public Sub A_shortcut_button_saved_in_the_main_window_comes_back_for_the_user()
        Dim Main As MdiMainForm = CrmHarness.Main_Form()
        CrmHarness.Exec("Delete From S_User_ShortCut Where Code_User = 1")
        Try
            CrmHarness.UI(Sub()
                              Main.TL_Short_Edit.PerformClick()
                              Main.Controls.Add(New CRM.Button With {.Name = "BTN_Setting", .Text = "تنظیمات", .Tag = "frm_ST_Setting", .ShortKey = "s"})
                              Main.TL_Short_Save.PerformClick()
                              Main.Controls.RemoveByKey("BTN_Setting")
                              Main.SH_Create()
                          End Sub)
            Dim Back As CRM.Button = CrmHarness.UI(Function() Main.Controls.OfType(Of CRM.Button).FirstOrDefault(Function(X) X.Name = "BTN_Setting"))
            Assert.NotNull(Back)
            Assert.Equal({"تنظیمات", "frm_ST_Setting", "s"}, CrmHarness.UI(Function() {Back.Text, CStr(Back.Tag), Back.ShortKey}))
        Finally
            CrmHarness.Exec("Delete From S_User_ShortCut Where Code_User = 1")
            CrmHarness.UI(Sub() Main.Controls.RemoveByKey("BTN_Setting"))
        End Try
    End Sub

    <Fact>
    Public Sub The_desktop_layout_saved_for_the_user_comes_back_and_resets()
        Dim Main As MdiMainForm = CrmHarness.Main_Form()
        CrmHarness.Exec("Delete From S_User_Desktop Where Code_User = 1")
        Try
            Dim Top As Integer = CrmHarness.UI(Function()
                                                   Main.TL_RENMENO_Short_Edit.PerformClick()
                                                   Main.GR_Other.Top += 17
                                                   Main.TL_RENMENO_Short_Save.PerformClick()
                                                   Dim Saved As Integer = Main.GR_Other.Top
                                                   Main.Desktop_Reset()
                                                   Main.Desktop_Load()
                                                   Return Saved
                                               End Function)
            Assert.Equal(Top, CrmHarness.UI(Function() Main.GR_Other.Top))
            CrmHarness.UI(Sub() Main.TL_RENMENO_Short_Reset.PerformClick())
            Assert.Equal(0, CInt(CrmHarness.Scalar("Select Count(*) From S_User_Desktop Where Code_User = 1")))
        Finally
            CrmHarness.Exec("Delete From S_User_Desktop Where Code_User = 1")
            CrmHarness.UI(Sub() Main.Desktop_Reset())
        End Try
    End Sub
End Class
