Imports Amval
Imports Xunit

' Amval behind its licence check (AmvalHarness) on the SQL Server stand-in: one test per job, through
' the program's forms, and the rules the jobs rest on. Each test keeps to its own codes.
<Collection("Amval")>
Public Class AmvalTests
    Implements IDisposable
    Public Sub New()
        AmvalHarness.Start()
        AmvalHarness.Base()
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        AmvalHarness.Close_All()
    End Sub

    Private Shared Function UI(Of T)(ByVal Work As Func(Of T)) As T
        Return AmvalHarness.UI(Work)
    End Function
    Private Shared Sub UI(ByVal Work As Action)
        AmvalHarness.UI(Work)
    End Sub
    Private Shared Function Scalar(ByVal SQL As String) As String
        Return CStr(AmvalHarness.Scalar(SQL))
    End Function
    ''' <summary>Shows editor F, fills it and presses its save button; the editor's answer comes back.</summary>
    Private Shared Function Save(Of F As Form)(ByVal Make As Func(Of F), ByVal Fill As Action(Of F)) As DialogResult
        Dim Frm As F = AmvalHarness.Show(Make)
        Return UI(Function()
                      Fill(Frm)
                      CObj(Frm).CmdSave_Click(Frm.Controls.Find("CmdSave", True)(0), EventArgs.Empty)
                      Dim Result As DialogResult = Frm.DialogResult
                      Frm.Dispose()
                      Return Result
                  End Function)
    End Function
    Private Shared Sub Code_Name(ByVal F As Object, ByVal Code As String, ByVal Name As String)
        F.Controls.Find("txtCode", True)(0).Text = Code
        F.Controls.Find("txtName", True)(0).Text = Name
    End Sub
    ''' <summary>Runs Open on the program's thread (it opens dialog D modally), fills D and saves it.</summary>
    Private Shared Sub Dialog(Of D As Form)(ByVal Open As Action, ByVal Fill As Action(Of D))
        Dim Posted As IAsyncResult = AmvalHarness.UI_Post(Open)
        Dim Dlg As D = AmvalHarness.Opened(Of D)()
        Assert.NotNull(Dlg)
        UI(Sub()
               Fill(Dlg)
               If Dlg.Visible Then Dlg.Close()
           End Sub)
        ' Open goes on after its dialog closes (the caller's own result comes then): wait for it.
        Posted.AsyncWaitHandle.WaitOne(10000)
    End Sub

#Region "Base definitions"
    <Fact>
    Public Sub Depreciation_method_saves_its_kind_and_rate()
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Ravesh(0), Sub(F)
                                                                                F.txtCode.Text = "21" : F.txtName.Text = "نزولی 30" : F.RB_Nozol.Checked = True : F.txtVahed.Text = "30"
                                                                            End Sub))
        Assert.Equal("2 30", Scalar("Select ltrim(Noe_Ravesh) + ' ' + ltrim(Vahed_Ravesh) From AT_Ravesh Where Code_Ravesh = 21"))
    End Sub

    <Fact>
    Public Sub Custodian_saves_with_his_branch()
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Personel(0), Sub(F)
                                                                                  F.txtCode.Text = "31" : F.txtName.Text = "رضایی" : F.txtCode_Personeli.Text = "4455"
                                                                              End Sub))
        Assert.Equal("رضایی 100 4455", Scalar("Select Name_Personel + ' ' + ltrim(Code_Shobe) + ' ' + Code_Personeli From AT_Personel Where Code_Personel = 31"))
    End Sub

    <Fact>
    Public Sub Accounting_link_saves_its_accounts()
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Hesab(0), Sub(F)
                                                                               F.txtCode.Text = "41" : F.txtName.Text = "رایانه ها" : F.Z_ACC1.ID = "1202" : F.Z_ACC7.ID = "8101"
                                                                           End Sub))
        Assert.Equal("1202 8101", Scalar("Select ACC_M + ' ' + ACC_H From AT_Hesab Where Code_Hesab = 41"))
    End Sub

    <Fact>
    Public Sub Goods_class_saves_its_unit_group_and_method()
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Kala(0), Sub(F)
                                                                              F.txtCode.Text = "51" : F.txtName.Text = "چاپگر" : F.Z_Vahed.ID = 1002 : F.Z_Groh_D.ID = 2 : F.Z_SH1.ID = 2
                                                                          End Sub))
        Assert.Equal("1002 2 2", Scalar("Select ltrim(Code_AT_Vahed) + ' ' + ltrim(Code_AT_Groh) + ' ' + ltrim(Code_Ravesh) From AT_Kala Where Code_Kala = 51"))
    End Sub

    <Fact>
    Public Sub Warehouse_branch_seller_and_period_save()
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Anbar(0), Sub(F) Code_Name(F, "201", "انبار 2")))
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Shobe(0), Sub(F) Code_Name(F, "201", "شعبه 2")))
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Forosh(0), Sub(F) Code_Name(F, "21", "فروشنده 2")))
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_T_Dore(0), Sub(F)
                                                                              F.txtCode.Text = "1391" : F.txt_Mal.Text = "9"
                                                                          End Sub))
        Assert.Equal("انبار 2 شعبه 2 فروشنده 2 9", Scalar("Select dbo.Get_Name_AN(201) + ' ' + dbo.Get_Name_Shobe(201) + ' ' + dbo.Get_Name_Forosh(21) + ' ' + ltrim(cast(Darsad_Mal as int)) From AT_Dore Where Code_Dore = 1391"))
    End Sub

    <Fact>
    Public Sub User_saved_with_rights_logs_in_with_them_only()
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_ST_User(0), Sub(F)
                                                                               F.TextBox1.Text = "5" : F.TextBox2.Text = "کاربر 5" : F.txtPass.Text = "99" : F.txtPass2.Text = "99"
                                                                               CType(F.TP_Hesab.Controls("C1"), CheckBox).Checked = True
                                                                           End Sub))
        Try
            Assert.False(UI(Function() Mdl_UserCheck(Nothing, 5, "98")))
            Assert.True(UI(Function() Mdl_UserCheck(Nothing, 5, "99")))
            Assert.True(UI(Function() RALVELIN_User.Mdl_User_FormS("T_Ravesh", False)))
            Assert.False(UI(Function() RALVELIN_User.Mdl_User_FormS("T_Kala", False)))
        Finally
            UI(Function() Mdl_UserCheck(Nothing, 1, "1234"))
            AmvalHarness.Exec("Delete From User_Setting Where Code_User = 5")
        End Try
    End Sub
#End Region

#Region "Assets and documents"
    <Fact>
    Public Sub Asset_registers_with_its_components()
        Dim F = AmvalHarness.Show(Function() New frm_T_Amval(0))
        UI(Sub() F.TabControl1.SelectedTab = F.TabPage3)
        Dialog(Of frm_T_Amval_Dtl)(Sub() F.CmdSNew_Click(F.CmdSNew, EventArgs.Empty), Sub(D)
                                                                                         D.txtSharh.Text = "صفحه کلید" : D.txtNUM.Text = "2" : D.Z_Vahed.ID = 1001
                                                                                         D.CmdSave_Click(D.CmdSave, EventArgs.Empty)
                                                                                     End Sub)
        UI(Sub()
               F.txtCode.Text = "61" : F.txtPelak.Text = "61" : F.Z_Kala.ID = 1 : F.txtName.Text = "میز مدیر" : F.Z_Hesab.ID = 1 : F.Z_Vaziat.ID = 1 : F.txtOmr.Text = "5"
               F.CmdSave_Click(F.CmdSave, EventArgs.Empty)
           End Sub)
        Assert.Equal("میز مدیر صفحه کلید 2", Scalar("Select Name_Amval + ' ' + Sharh_AJ + ' ' + ltrim(Num_AJ) From AT_Amval A Inner Join AT_Amval_Dtl D On D.Code_Amval = A.Code_Amval Where A.Code_Amval = 61"))
    End Sub

    <Fact>
    Public Sub Bulk_save_stores_every_copy_with_consecutive_codes_and_plates()
        Dim F = AmvalHarness.Show(Function() New frm_T_Amval(0))
        Dim Saved As Boolean = UI(Function()
                                      F.txtCode.Text = "71" : F.txtPelak.Text = "7100" : F.Z_Kala.ID = 1 : F.txtName.Text = "صندلی" : F.Z_Hesab.ID = 1 : F.Z_Vaziat.ID = 1 : F.txtOmr.Text = "5"
                                      Return CBool(GetType(frm_T_Amval).GetMethod("S_Data", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, New Object() {3}))
                                  End Function)
        Assert.True(Saved)
        Assert.Equal("71:7100 72:7101 73:7102", Scalar("Select ltrim(Min(Code_Amval)) + ':' + Min(Pelak) + ' 72:' + (Select Pelak From AT_Amval Where Code_Amval = 72) + ' ' + ltrim(Max(Code_Amval)) + ':' + Max(Pelak) From AT_Amval Where Code_Amval Between 71 And 79"))
    End Sub

    <Fact>
    Public Sub Purchase_invoice_stores_its_lines_and_the_purchase_price()
        AmvalHarness.Exec("Insert into AT_Amval (Code_Amval, Code_Kala, Name_Amval, Code_Hesab, Pelak, Date_B, Price_ES, Price_Amval, Code_User, BGN, Omr_Amval, Code_AT_Vaziat, Level_U, Omr_Mah) Values (81, 1, N'میز 81', 1, '81', '1405/01/10', 0, 0, 1, 1, 5, 1, 1, 0)")
        Dim F = AmvalHarness.Show(Function() New frm_K_Faktor(0))
        UI(Sub()
               F.txtCode.Text = "81" : F.Z_S_Hesab.ID = 1 : F.Z_Anbar.ID = 100
           End Sub)
        Dialog(Of frm_K_Faktor_Dtl)(Sub() F.CmdSNew_Click(F.CmdSNew, EventArgs.Empty), Sub(D)
                                                                                          D.Z_Amval.ID = 81 : D.Price_Vahed.z_Price = 5000000
                                                                                          D.CmdSave_Click(D.CmdSave, EventArgs.Empty)
                                                                                      End Sub)
        UI(Sub() F.CmdSave_Click(F.CmdSave, EventArgs.Empty))
        Assert.Equal("5000000 5000000 5000000", Scalar("Select ltrim(Price_Kol) + ' ' + ltrim(D.Price) + ' ' + ltrim(Price_First) From AT_Faktor F Inner Join AT_Faktor_DTL D On D.Code_F = F.Code_F Inner Join AT_Amval A On A.Code_Amval = D.Code_Amval Where F.Code_F = 81"))
    End Sub

    <Fact>
    Public Sub Asset_on_one_invoice_is_refused_on_another()
        AmvalHarness.Bought(91, 1, 1000000)
        Dim F = AmvalHarness.Show(Function() New frm_K_Faktor(0))
        Dim Name As String = Nothing
        Dialog(Of frm_K_Faktor_Dtl)(Sub() F.CmdSNew_Click(F.CmdSNew, EventArgs.Empty), Sub(D)
                                                                                          D.Z_Amval.ID = 91 : D.Price_Vahed.z_Price = 1000
                                                                                          Name = D.Z_Amval.Text
                                                                                          D.CmdSave_Click(D.CmdSave, EventArgs.Empty)
                                                                                      End Sub)
        Assert.Equal("", Name)
        Assert.Equal(0, UI(Function() F.DGW.RowCount))
    End Sub

    <Fact>
    Public Sub Invoice_items_are_handed_over_to_a_custodian()
        AmvalHarness.Bought(101, 1, 3000000)
        Dim F = AmvalHarness.Show(Function() New frm_A_FTCon(101))
        UI(Sub() F.Z_Personel.ID = 2)
        Dialog(Of frm_A_Tahvil)(Sub() F.CmdSave_Click(F.CmdSave, EventArgs.Empty), Sub(T)
                                                                                      Assert.Equal(1, T.DGW.RowCount)
                                                                                      T.txtCode.Text = "101" : T.Z_Hazine.ID = 1021 : T.Z_Groh_D.ID = 1
                                                                                      T.CmdSave_Click(T.CmdSave, EventArgs.Empty)
                                                                                  End Sub)
        Assert.Equal(DialogResult.Yes, UI(Function() F.DialogResult))
        Assert.Equal("2 3000000", Scalar("Select ltrim(Code_Personel) + ' ' + ltrim(Price_Kol) From A_Tahvil Where Code_Tahvil = 101"))
        Assert.Equal("2", Scalar("Select ltrim(Code_Personel) From V_Jamdar Where Code_Amval = 101"))
    End Sub

    <Fact>
    Public Sub Handover_line_gets_the_branch_plate_and_the_asset_takes_it()
        AmvalHarness.Bought(111, 2, 2000000)
        Dim Plate As String = Scalar("Select dbo.Get_Pelak(100, 111)")
        Dim F = AmvalHarness.Show(Function() New frm_A_Tahvil(0, Nothing))
        UI(Sub()
               F.txtCode.Text = "111" : F.Z_Anbar.ID = 100 : F.Z_Personel.ID = 1 : F.Z_Hazine.ID = 1021 : F.Z_Groh_D.ID = 1
           End Sub)
        Dialog(Of frm_A_Tahvil_Dtl)(Sub() F.CmdSNew_Click(F.CmdSNew, EventArgs.Empty), Sub(D)
                                                                                          D.Z_KH_DTL.ID = 111
                                                                                          Assert.Equal(Plate, D.txtPelak.Text)
                                                                                          Assert.Equal(2000000.0, D.Z_Price1.z_Price)
                                                                                          D.CmdSave_Click(D.CmdSave, EventArgs.Empty)
                                                                                      End Sub)
        ' The line opened again keeps its own asset, so the change to it is saved.
        Dialog(Of frm_A_Tahvil_Dtl)(Sub() F.CmdSEdit_Click(F.CmdSEdit, EventArgs.Empty), Sub(D)
                                                                                            D.txtFild1.Text = "SN-111"
                                                                                            D.CmdSave_Click(D.CmdSave, EventArgs.Empty)
                                                                                        End Sub)
        UI(Sub() F.CmdSave_Click(F.CmdSave, EventArgs.Empty))
        Assert.Equal("SN-111", Scalar("Select SN1 From A_Tahvil_Dtl Where Code_Amval = 111"))
        Assert.Equal(Plate, Scalar("Select Pelak From AT_Amval Where Code_Amval = 111"))
        Assert.Equal("1", Scalar("Select ltrim(Code_Personel) From V_Jamdar Where Code_Amval = 111"))
    End Sub

    <Fact>
    Public Sub Transfer_moves_the_asset_and_keeps_its_book_value()
        AmvalHarness.Bought(121, 1, 6000000)
        AmvalHarness.Handed(121, 1)
        Dim F = AmvalHarness.Show(Function() New frm_A_Enteghal(0, Nothing))
        UI(Sub()
               F.txtCode.Text = "121" : F.Z_Personel_V.ID = 2 : F.Z_Personel_V.ID = 1 : F.Z_Personel_S.ID = 2 : F.Z_Hazine.ID = 1021 : F.Z_Groh_D.ID = 1
           End Sub)
        Dialog(Of frm_A_Enteghal_Dtl)(Sub() F.CmdSNew_Click(F.CmdSNew, EventArgs.Empty), Sub(D)
                                                                                            D.Z_KH_DTL.ID = 121
                                                                                            D.CmdSave_Click(D.CmdSave, EventArgs.Empty)
                                                                                        End Sub)
        ' The giver chosen on the empty list is the one a declined clear puts back.
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.No
        Try
            UI(Sub() F.Z_Personel_V.ID = 2)
        Finally
            RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Yes
        End Try
        Assert.Equal(1L, UI(Function() CLng(F.Z_Personel_V.Val_ID)))
        UI(Sub() F.CmdSave_Click(F.CmdSave, EventArgs.Empty))
        Assert.Equal("2", Scalar("Select ltrim(Code_Personel) From V_Jamdar Where Code_Amval = 121"))
        Assert.Equal(6000000, AmvalHarness.Book(121))
    End Sub

    <Fact>
    Public Sub Major_repair_adds_to_the_book_value()
        AmvalHarness.Bought(131, 1, 6000000)
        AmvalHarness.Handed(131)
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_A_Tamir(0, Nothing), Sub(F)
                                                                                        F.txtCode.Text = "131" : F.Z_KH_DTL.ID = 131 : F.Price_Vahed.z_Price = 500000 : F.RadioButton1.Checked = True
                                                                                    End Sub))
        Assert.Equal(6500000, AmvalHarness.Book(131))
    End Sub

    <Fact>
    Public Sub Value_decrease_lowers_the_book_value()
        AmvalHarness.Bought(141, 1, 6000000)
        AmvalHarness.Handed(141)
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_A_Afzayesh(0, Nothing), Sub(F)
                                                                                           F.txtCode.Text = "141" : F.Z_KH_DTL.ID = 141 : F.RadioButton2.Checked = True : F.Price_Vahed.z_Price = 400000
                                                                                       End Sub))
        Assert.Equal(5600000, AmvalHarness.Book(141))
    End Sub

    <Fact>
    Public Sub Sale_books_the_depreciation_up_to_the_sale_date()
        AmvalHarness.Bought(151, 1, 6000000)
        AmvalHarness.Handed(151, 1)
        ' Back to the warehouse, where assets are sold from.
        AmvalHarness.Exec("Insert into A_Enteghal (Code_Enteghal, Date_Enteghal, SN_Enteghal, Code_AT_Hazine, Code_Personel_V, Sharh_Enteghal, Code_Personel, Code_AT_Makan, Matn_Enteghal, Level_U, Code_User, Date_Update, BGN, Code_Anbar_S) Values (151, '1405/05/01', 0, 1021, 1, N'', Null, 1, N'', 1, 1, GETDATE(), 1, 100)")
        AmvalHarness.Exec("Insert into A_Enteghal_Dtl (Code_Enteghal, Code_Amval, Pelak_N) Values (151, 151, '151')")
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_A_Forosh(0, Nothing), Sub(F)
                                                                                         F.txtCode.Text = "151" : F.Z_Date1.Text = "1405/06/15" : F.Z_KH_DTL.ID = 151 : F.Z_S_Hesab.ID = 1 : F.Price_Vahed.z_Price = 5000000
                                                                                     End Sub))
        ' Straight-line over five years: six months (1405/01 to 1405/06) of 6,000,000 is 600,000.
        Assert.Equal("-600000", Scalar("Select ltrim(Price_Estehlak) From A_Estehlak Where Code_Forosh = 151"))
        Assert.Equal(5400000, AmvalHarness.Book(151))
    End Sub

    <Fact>
    Public Sub Write_off_leaves_the_scrap_value()
        AmvalHarness.Bought(161, 1, 6000000, 1000000)
        AmvalHarness.Handed(161, 1)
        Assert.Equal(DialogResult.Yes, Save(Function() New frm_A_Zayeat(0, Nothing), Sub(F)
                                                                                         F.txtCode.Text = "161" : F.Z_KH_DTL.ID = 161 : F.Z_Anbar.ID = 100
                                                                                     End Sub))
        Assert.Equal("5000000", Scalar("Select ltrim(Price_Zayeat) From A_Zayeat Where Code_Zayeat = 161"))
        Assert.Equal(1000000, AmvalHarness.Book(161))
    End Sub
#End Region

#Region "Depreciation"
    <Fact>
    Public Sub Year_depreciation_follows_each_assets_method()
        AmvalHarness.Bought(171, 1, 6000000)
        AmvalHarness.Bought(172, 2, 8000000)
        AmvalHarness.Bought(173, 3, 5000000)
        AmvalHarness.Exec("Create View V_T_171 As Select Code_Amval From AT_Amval Where Code_Amval Between 171 And 173")
        Try
            Dim F = AmvalHarness.Show(Function() New frm_S_Estehlak("V_T_171", Nothing, 100))
            UI(Sub() F.CmdSave_Click(F.CmdSave, EventArgs.Empty))
        Finally
            AmvalHarness.Exec("Drop View V_T_171")
        End Try
        ' Twelve months of 1405: straight-line 6,000,000 / 5 years, declining 25% of 8,000,000, fixed 1,200,000.
        Assert.Equal("-1200000 -2000000 -1200000 1405/12/01", Scalar("Select (Select ltrim(Price_Estehlak) From A_Estehlak Where Code_Amval = 171) + ' ' + (Select ltrim(Price_Estehlak) From A_Estehlak Where Code_Amval = 172) + ' ' + ltrim(Price_Estehlak) + ' ' + Date_Estehlak From A_Estehlak Where Code_Amval = 173"))
        ' The next year starts after the entry: declining works on the lower book value.
        Assert.Equal("-1500000", Scalar("Select ltrim(dbo.Get_Estehlak(172, '1406/12/01', 100, 0))"))
    End Sub

    <Fact>
    Public Sub Warehouse_assets_depreciate_at_30_percent_and_never_below_scrap_value()
        AmvalHarness.Bought(181, 1, 6000000)
        AmvalHarness.Bought(182, 3, 2000000, 1500000)
        Assert.Equal("-360000", Scalar("Select ltrim(dbo.Get_Estehlak(181, '1405/12/01', 30, 0))"))
        Assert.Equal("-500000", Scalar("Select ltrim(dbo.Get_Estehlak(182, '1405/12/01', 100, 0))"))
    End Sub
#End Region

#Region "Vouchers, lists and reports"
    <Fact>
    Public Sub Purchase_voucher_lines_balance_and_the_voucher_is_posted_under_its_number()
        AmvalHarness.Bought(191, 1, 4000000)
        Dim F = AmvalHarness.Show(Function() New frm_Sanad(191, Z_SH.Noe_RENMENO.A_Faktor, "", "", "خرید 191"))
        Assert.Equal(2, UI(Function() F.MSH.RowCount))
        Dim Code_S As Long = UI(Function() CLng(F.txtCode.Z_Val))
        UI(Sub() F.cmdSelect_Click(F.cmdSelect, EventArgs.Empty))
        Assert.Equal(CStr(Code_S), Scalar("Select ltrim(Code_S) From AT_Faktor Where Code_F = 191"))
        Assert.Equal("4000000 4000000", Scalar("Select ltrim(Sum(Bed)) + ' ' + ltrim(Sum(Bes)) From RENBEBEX_Maly_1_1405.dbo.HS_Sanad_Dtl Where Code_S = " & Code_S))
    End Sub

    <Fact>
    Public Sub Document_with_a_voucher_is_locked()
        AmvalHarness.Bought(195, 1, 1000000)
        Dim Frm As New RALVELIN.Tools.Form With {.Text = "x"}
        Assert.True(UI(Function() Check_Faktor(Frm, 195)))
        Dim F = AmvalHarness.Show(Function() New frm_Sanad(195, Z_SH.Noe_RENMENO.A_Faktor, "", "", ""))
        UI(Sub() F.cmdSelect_Click(F.Button1, EventArgs.Empty))
        Assert.Equal("-1", Scalar("Select ltrim(Code_S) From AT_Faktor Where Code_F = 195"))
        Assert.False(UI(Function() Check_Faktor(Frm, 195)))
    End Sub

    <Fact>
    Public Sub Asset_list_archives_the_asset()
        AmvalHarness.Bought(211, 1, 1000000)
        Dim F = AmvalHarness.Show(Function() New frm_MSH(Z_SH.Noe_RENMENO.T_Amval, False, " AND AT_Amval.Code_Amval = 211"))
        UI(Sub() F.CmdBGN.PerformClick())
        Assert.Equal("2", Scalar("Select ltrim(BGN) From AT_Amval Where Code_Amval = 211"))
    End Sub

    <Fact>
    Public Sub Delete_refuses_an_invoice_with_handed_over_items_and_takes_a_handover_with_its_lines()
        AmvalHarness.Bought(221, 1, 1000000)
        AmvalHarness.Handed(221, 1)
        Dim F = AmvalHarness.Show(Function() New frm_MSH(Z_SH.Noe_RENMENO.A_Faktor, False, " AND Code_F = 221"))
        UI(Sub() F.cmdDelete_Click(F.cmdDelete, EventArgs.Empty))
        Assert.Equal("1", Scalar("Select ltrim(Count(*)) From AT_Faktor Where Code_F = 221"))
        Dim T = AmvalHarness.Show(Function() New frm_MSH(Z_SH.Noe_RENMENO.A_Tahvil, False, " AND Code_Tahvil = 221"))
        UI(Sub() T.cmdDelete_Click(T.cmdDelete, EventArgs.Empty))
        Assert.Equal("0 0", Scalar("Select ltrim((Select Count(*) From A_Tahvil Where Code_Tahvil = 221)) + ' ' + ltrim(Count(*)) From A_Tahvil_Dtl Where Code_Tahvil = 221"))
    End Sub

    <Fact>
    Public Sub Asset_history_report_shows_its_purchase_and_handover()
        AmvalHarness.Bought(231, 1, 1000000)
        AmvalHarness.Handed(231, 1)
        Dim Rows As Integer = -1
        Dialog(Of frm_Prv)(Sub() Gardesh_Amval(Nothing, 231), Sub(P) Rows = P.DGW.RowCount)
        Assert.Equal(2, Rows)
    End Sub

    <Fact>
    Public Sub Main_menu_opens_the_lists_under_its_captions()
        Dim Caption As String = UI(Function() Amval.My.MyProject.Forms.MdiMainForm.Mt_A_Kharid.Text)
        Assert.Equal("خرید اموال", Caption)
        Dim Title As String = Nothing
        Dialog(Of frm_MSH)(Sub() MDL_Short_Run(Z_SH.Noe_RENMENO.A_Faktor.ToString), Sub(L) Title = L.Text)
        Assert.Equal(Caption, Title)
    End Sub
#End Region
End Class
