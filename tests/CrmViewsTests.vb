Imports CRM
Imports Newtonsoft.Json
Imports Xunit

''' <summary>
''' RALVELIN.Tools' screens and the map as the CRM reaches them, behind the licence check (CrmHarness):
''' the custom-forms menu of the main window, the occasions list, and the map from the contact filter.
''' </summary>
<Collection("CRM")>
Public Class CrmViewsTests
    Public Sub New()
        CrmHarness.Start()
    End Sub

    ''' <summary>Starts Work on the program's thread without waiting (it opens a modal window) and gives the window of type T once it shows.</summary>
    Private Shared Function Opened(Of T As Form)(ByVal Work As Action) As T
        CrmHarness.Main_Form().BeginInvoke(Work)
        Dim Frm As T = Nothing
        Assert.True(CrmHarness.Wait(Function()
                                        Frm = Application.OpenForms.OfType(Of T).LastOrDefault()
                                        Return Frm IsNot Nothing AndAlso Frm.Visible
                                    End Function), GetType(T).Name & " did not open")
        Return Frm
    End Function
    Private Shared Function Box(ByVal F As Control, ByVal Name As String) As Control
        Return F.Controls.Find(Name, True)(0)
    End Function
    ''' <summary>Runs SQL with the values as nvarchar parameters @A, @B ...</summary>
    Private Shared Sub Exec_Param(ByVal SQL As String, ByVal ParamArray Values() As String)
        CrmHarness.UI(Sub()
                          Dim P As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
                          For I As Integer = 0 To Values.Length - 1
                              P.Add("@" & ChrW(AscW("A"c) + I), SqlDbType.NVarChar, Values(I))
                          Next
                          MdlsPoblic.E_Data.ExecuteNonquery(Nothing, SQL, CommandType.Text, P.Params, False)
                      End Sub)
    End Sub

    <Fact>
    Public Sub A_made_form_on_the_main_windows_custom_forms_menu_saves_a_record_into_its_list()
        ' A made form as the Form Maker keeps it: its table, its field (an FM_Object row), its settings and its menu row.
        Dim Table As String = "Table_C" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim Field As New RALVELIN.Tools.FM_TextBox(New RALVELIN.Tools.FM_Filde(RALVELIN.Tools.Enum_Fild_Type.T_Text, "Name_Kala", "نام کالا", Nothing, Nothing, True, False, True, True, Nothing, Nothing, 1), RALVELIN.Tools.Enum_Text_Type.T_String, 50, 200, 25, 0, 0, Nothing)
        CrmHarness.Exec("Create Table [" & Table & "] ([ID_Code] int identity(1,1) not null primary key, [Name_Kala] varchar(50) null)")
        Exec_Param("Insert Into FM_Object (Name_Table, Name, JSON_Object, View_Index) Values (@A, 'Name_Kala', @B, 1)", Table, JsonConvert.SerializeObject(Field))
        Exec_Param("Insert Into FM_Object (Name_Table, Name, Name_Tree, Name_Table_Parent, IS_Tree) Values (@A, @A, @B, @A, 1)", Table, "کالاها")
        Exec_Param("Insert Into FM_Table ([Name], Setting) Values (@A, @B)", Table, JsonConvert.SerializeObject(New RALVELIN.Tools.FM_Table(Table, "کالاها", "ID_Code", "Name_Kala", "کالاها")))
        Dim Main As MdiMainForm = Nothing
        Try
            ' The main window builds its custom-forms menu as it is made.
            Main = CrmHarness.UI(Function() New MdiMainForm)
            Dim List As Form = CrmHarness.UI(Function()
                                                 Main.MT_FM.DropDownItems.OfType(Of ToolStripMenuItem).Single(Function(M) M.Text = Table).DropDownItems(0).PerformClick()
                                                 Return Main.Controls.OfType(Of RALVELIN.Tools.frm_MSH).Single()
                                             End Function)
            Dim Made As RALVELIN.Tools.frm_FM_New = Opened(Of RALVELIN.Tools.frm_FM_New)(Sub() DirectCast(List, RALVELIN.Tools.frm_MSH).CmdNew_Click(Nothing, Nothing))
            Assert.Equal("کالاها", CrmHarness.UI(Function() Made.Text))
            CrmHarness.UI(Sub()
                              Box(Made, "T_Name_Kala").Text = "قلم"
                              Made.CmdSave_Click(Nothing, Nothing)
                          End Sub)
            Dim Grid As RALVELIN.Tools.RALVELINDataGridView = Box(List, "MSH")
            Assert.True(CrmHarness.Wait(Function() Grid.RowCount = 1), "the list did not show the saved record")
            Assert.Equal("قلم", CrmHarness.UI(Function() Grid.CurrentValue(1)))
        Finally
            If Main IsNot Nothing Then CrmHarness.UI(Sub() Main.Dispose())
            CrmHarness.Exec("Delete From FM_Object Where Name_Table = '" & Table & "'")
            CrmHarness.Exec("Delete From FM_Table Where [Name] = '" & Table & "'")
            CrmHarness.Exec("Drop Table [" & Table & "]")
        End Try
    End Sub

    <Fact>
    Public Sub An_occasion_entered_from_the_occasions_list_is_listed()
        CrmHarness.Exec("Delete From Monasebat Where Date_S_Monasebat = '11/27'")
        Dim Name As String = "مناسبت " & Now.ToString("HHmmssf")
        Dim List As frm_MSH = Nothing
        Try
            ' As a shortcut button or hot key opens it: the name MDL_Short_Load registers for the list.
            CrmHarness.UI(Sub() MDL_Short_Run(Z_MVC.MVC_Classes.Table_Type.S_Monasebat.ToString))
            Assert.True(CrmHarness.Wait(Function()
                                            List = CrmHarness.Main_Form().Controls.OfType(Of frm_MSH).LastOrDefault(Function(F) F.Text = New RALVELIN.EMVC.Subs.CLs_S_Monasebat().Z_Caption)
                                            Return List IsNot Nothing
                                        End Function), "the occasions list did not open")
            Dim Occasion As Form = Opened(Of RALVELIN.Tools.frm_ST_Monasebat)(Sub() List.CmdNew_Click(Nothing, Nothing))
            CrmHarness.UI(Sub()
                              Box(Occasion, "Name_S_Monasebat").Text = Name
                              Box(Occasion, "Date_S_Monasebat").Text = "0000/11/27"
                              DirectCast(Occasion, RALVELIN.Tools.frm_ST_Monasebat).CmdSave_Click(Nothing, Nothing)
                          End Sub)
            ' Saved, and listed under its code (the list shows no name column).
            Dim Code As String = CrmHarness.Scalar("Select ID_S_Monasebat From Monasebat Where Name_S_Monasebat = N'" & Name & "' And Date_S_Monasebat = '11/27'").ToString
            Assert.True(CrmHarness.Wait(Function() List.MSH.Rows.Any(Function(R) CStr(R.Cells(0).Value) = Code)), "the list did not show the occasion")
        Finally
            If List IsNot Nothing Then CrmHarness.UI(Sub() List.Dispose())
            CrmHarness.Exec("Delete From Monasebat Where Date_S_Monasebat = '11/27'")
        End Try
    End Sub

    <Fact>
    Public Sub The_about_box_and_the_dial_box_leave_the_main_window_usable_after_their_exit_button()
        ' Both are WinForms Forms shown as dialogs that dispose of themselves from their exit buttons.
        Dim Main As MdiMainForm = CrmHarness.Main_Form()
        Dim About As RALVELIN.Tools.frm_About = Opened(Of RALVELIN.Tools.frm_About)(Sub() Main.Mt_ST_About.PerformClick())
        CrmHarness.UI(Sub() About.CmdExit_Click(Nothing, Nothing))
        Assert.True(CrmHarness.Wait(Function() Main.Enabled), "the about box left the main window disabled")
        CrmHarness.Exec("Delete From C_Contacts Where Code_Contacts = 9701")
        CrmHarness.Exec("Insert Into C_Contacts (Code_Contacts, Name_Contacts, Tel1) Values (9701, N'تماس', '22334455')")
        Try
            Dim Dial As RALVELIN.VOIP.frm_Call = Opened(Of RALVELIN.VOIP.frm_Call)(Sub() Mdls_Voip.Voip_Call(Z_MVC.MVC_Classes.Table_Type.C_Contacts, 9701))
            CrmHarness.UI(Sub() Dial.CmdExit_Click(Nothing, Nothing))
            Assert.True(CrmHarness.Wait(Function() Main.Enabled), "the dial box left the main window disabled")
        Finally
            CrmHarness.Exec("Delete From C_Contacts Where Code_Contacts = 9701")
        End Try
    End Sub

    <Fact>
    Public Sub The_contact_filters_map_stays_closed_without_the_GIS_licence()
        Dim Log As String = CrmHarness.UI(Function() MdlsPoblic.E_Public.Dir_Error)
        Dim Before As Integer = If(IO.File.Exists(Log), IO.File.ReadAllLines(Log).Length, 0)
        Dim Report As frm_G_Contacts = CrmHarness.UI(Function()
                                                         Dim F As New frm_G_Contacts()
                                                         F.Show()
                                                         Return F
                                                     End Function)
        Try
            CrmHarness.UI(Sub() Report.cmd_GIS.PerformClick())
            ' No dongle: MDL_Lock_GIS refuses, the refusal is shown and no map is made.
            Assert.Null(MDL_Map.Z_Form_Map)
            Assert.Empty(CrmHarness.UI(Function() Application.OpenForms.OfType(Of RALVELIN.GIS.frm_Map).ToArray))
            Assert.Contains(IO.File.ReadAllLines(Log).Skip(Before), Function(L) L.Contains("MsgBox GIS"))
        Finally
            CrmHarness.UI(Sub() Report.Dispose())
        End Try
    End Sub
End Class
