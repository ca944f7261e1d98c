Imports System.Net
Imports RALVELIN.Tools
Imports Xunit

''' <summary>
''' RALVELIN.Tools' own screens after the start's set-up (Set_New over the CRM database on the SQL Server
''' stand-in, 127.0.0.1 port STANDIN_PORT or 1433): the Form Maker, Excel import, occasions, and the update
''' check and support request through the update/support stand-in (stubs/UpdateService, started here).
''' </summary>
<Collection("Tools")>
Public Class ToolsScreensTests
    Private Shared Data As RALVELIN.Data.Databank
    Private Shared Server As UpdateService.UpdateServer
    Private Shared Url As String

    Private Shared Pub As RALVELIN.Public.Poblic
    Private Shared Err As RALVELIN.Error.RALVELIN_Error
    Private Shared U As RALVELIN.Public.User

    Public Sub New()
        RALVELIN.Error.RALVELIN_Error.Answer = MsgBoxResult.Yes
        If Data Is Nothing Then
            Pub = New RALVELIN.Public.Poblic(Color.White, Color.Gray)
            Err = New RALVELIN.Error.RALVELIN_Error(Pub, IO.Path.GetTempPath())
            Data = New RALVELIN.Data.Databank("RALVELIN_CRM", "standin", "standin", Pub, Err)
            Data.db_ServerName = "127.0.0.1," & If(Environment.GetEnvironmentVariable("STANDIN_PORT"), "1433")
            Assert.True(Data.Database_Open("RALVELIN_CRM", "", "", True))
            U = New RALVELIN.Public.User
            U.z_User.Code_User = 1 : U.z_User.Name_User = "مدیر"
            Server = New UpdateService.UpdateServer
            Url = "http://127.0.0.1:" & Server.Start(IPAddress.Loopback, 0) & "/"
        End If
        ' Other test classes hand the Tools globals their own database.
        Dim Tools As New Set_New(Data, Pub, Err, U)
    End Sub

    Private Shared Function Box(F As System.Windows.Forms.Form, Name As String) As Control
        Return F.Controls.Find(Name, True)(0)
    End Function

    Private Shared Function Scalar(SQL As String) As Object
        Return Data.Find_Data(Nothing, SQL)
    End Function

    <Fact>
    Public Sub Form_Maker_defines_a_table_and_field_and_its_form_saves_a_record()
        Dim Table As String = "Table_T" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim T As New frm_FM_Table(Table.Substring(6))
        Try
            T.Show()
            Box(T, "TXT_Onvan").Text = "کالاها" : Box(T, "TXT_SH_Code").Text = "Code" : Box(T, "TXT_SH_Name").Text = "Name"
            DirectCast(Box(T, "CmdSave"), Button).PerformClick()
            ' The field editor is modal: it is filled and saved while it is shown.
            Dim Tick As New Timer With {.Interval = 100}
            AddHandler Tick.Tick, Sub()
                                      Dim F As System.Windows.Forms.Form = Application.OpenForms.OfType(Of frm_FM_Filde).FirstOrDefault
                                      If F Is Nothing OrElse Not F.Visible Then Exit Sub
                                      Tick.Stop()
                                      Box(F, "TXT_Name").Text = "Name_Kala" : Box(F, "TXT_Onvan").Text = "نام کالا"
                                      DirectCast(Box(F, "CHB_Validate"), CheckBox).Checked = True
                                      DirectCast(Box(F, "CmdSave"), Button).PerformClick()
                                  End Sub
            Tick.Start()
            T.CmdNew_Click(Nothing, Nothing)
            Assert.Equal(1, CInt(Scalar("Select Count(*) From FM_Object Where Name_Table = '" & Table & "' And Name = 'Name_Kala'")))

            Dim N As New frm_FM_New(Table, 0, "", "", False)
            N.Show()
            Assert.Equal("کالاها", N.Text)
            ' The field is required: empty, nothing is saved.
            N.CmdSave_Click(Nothing, Nothing)
            Assert.Equal(0, CInt(Scalar("Select Count(*) From [" & Table & "]")))
            Box(N, "T_Name_Kala").Text = "قلم"
            N.CmdSave_Click(Nothing, Nothing)
            Assert.Equal("قلم", Scalar("Select Name_Kala From [" & Table & "]"))

            ' The custom-forms menu (a menu row for the table) opens its list, which shows the record.
            Data.Sql_Command(Nothing, "Insert Into FM_Object (Name_Table, Name, Name_Tree, Name_Table_Parent, IS_Tree) Values ('" & Table & "', '" & Table & "', N'کالاها', '" & Table & "', 1)")
            Dim Menu As New ToolStripMenuItem
            Dim V As New FM_View_List(T, Menu, "", "")
            Dim Root As ToolStripMenuItem = Menu.DropDownItems.OfType(Of ToolStripMenuItem).Single(Function(M) M.Text = Table)
            Root.DropDownItems(0).PerformClick()
            Dim List As RALVELINDataGridView = Box(T.Controls.OfType(Of frm_MSH).Single, "MSH")
            Assert.Equal(1, List.RowCount)
            Assert.Equal("قلم", List.CurrentValue(1))
        Finally
            T.Dispose()
            Data.Sql_Command(Nothing, "Delete From FM_Object Where Name_Table = '" & Table & "'")
            Data.Sql_Command(Nothing, "Delete From FM_Table Where [Name] = '" & Table & "'")
            Data.Sql_Command(Nothing, "Drop Table [" & Table & "]", False)
        End Try
    End Sub

    <Fact>
    Public Sub Form_Maker_new_table_gets_its_placeholder_row()
        Dim Tmp As String = Pub.Get_TMP_Name("TMP_FM_Table", False)
        Dim T As New frm_FM_Table(Nothing)
        Try
            T.Show()
            Assert.Equal(1, CInt(Scalar("Select Count(*) From FM_Table Where [Name] = '" & Tmp & "'")))
        Finally
            T.Dispose()
            Data.Sql_Command(Nothing, "Delete From FM_Table Where [Name] = '" & Tmp & "'")
        End Try
    End Sub

    <Fact>
    Public Sub Form_Maker_attachments_saved_again_are_not_doubled()
        Dim Table As String = "Table_A" & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim A As New Z_Atach
        A.File_Atachs.Add(New Z_Atach.File_Atach With {.FileName = "a.txt", .FileByte = New Byte() {1, 2, 3}})
        Dim F As New FM_Filde(Enum_Fild_Type.T_Atach, "Atach", "", "", "", False, False, False, False, Nothing, "", 0) With {.xObj = A}
        Dim C As New FM_Create_Object(Nothing, 300, "", "", Table, 7)
        Try
            ' Saved, loaded back into the control as the record is opened, and saved again.
            C.Value_Save(F)
            C.Value_Load(F, Nothing)
            Assert.Equal("a.txt", A.File_Atachs.Single.FileName)
            C.Value_Save(F)
            Assert.Equal(1, CInt(Scalar("Select Count(*) From E_Atachment Where Table_Code = '" & Table & "' And ID_Code = 7")))
        Finally
            Data.Sql_Command(Nothing, "Delete From E_Atachment Where Table_Code = '" & Table & "'")
        End Try
    End Sub

    ''' <summary>A one-sheet .xlsx workbook (Code, Name) written with DotNetZip.</summary>
    Friend Shared Sub Write_Sheet(Path As String, Sheet As String, ParamArray Rows()() As Object)
        Const Rel As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        Dim Cells = Rows.Select(Function(R, I) "<row r=""" & (I + 1) & """>" & String.Concat(R.Select(Function(V) If(TypeOf V Is String,
            "<c t=""inlineStr""><is><t>" & V & "</t></is></c>", "<c><v>" & V & "</v></c>"))) & "</row>")
        Using Zip As New Ionic.Zip.ZipFile
            Zip.AddEntry("[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>")
            Zip.AddEntry("_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & Rel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
            Zip.AddEntry("xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""" & Rel & """><sheets><sheet name=""" & Sheet & """ sheetId=""1"" r:id=""rId1""/></sheets></workbook>")
            Zip.AddEntry("xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & Rel & "/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>")
            Zip.AddEntry("xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & String.Concat(Cells) & "</sheetData></worksheet>")
            Zip.Save(Path)
        End Using
    End Sub

    <Fact>
    Public Sub Excel_sheet_is_imported_through_a_template()
        Dim Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "cities.xlsx")
        Write_Sheet(Path, "Cities", {"Code", "Name"}, {9911, "یزد"}, {9912, "کرمان"})
        ' The site's template: the sheet's Code and Name go into C_City.
        Data.Sql_Command(Nothing, "Drop View View_Export_ExcellTo_Sql", False)
        Data.Sql_Command(Nothing, "Create View View_Export_ExcellTo_Sql As Select 1 as Code, N'شهرها' as Name_Code, N'Insert Into C_City (Code_C_City, Name_C_City) ' as Connection, Cast(Null as nvarchar(max)) as Name_Connection, N'Select Code, Name From (@Table_Name) T' as NameDelete")
        Data.Sql_Command(Nothing, "Delete From C_City Where Code_C_City In (9911, 9912)")
        Dim F As New frm_Import_Excell(1, "1402/01/01")
        Try
            F.Show()
            ' As the open-file dialog leaves them: the path and the extension.
            Dim Flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            GetType(frm_Import_Excell).GetField("Ext_File", Flags).SetValue(F, Path)
            GetType(frm_Import_Excell).GetField("FileName", Flags).SetValue(F, ".xlsx")
            GetType(frm_Import_Excell).GetMethod("Open_Excell", Flags).Invoke(F, {Nothing})
            Assert.Equal("Cities", Box(F, "CMB_Tables").Text)
            Assert.True(Box(F, "CmdSave").Enabled)
            F.CmdSave_Click(Nothing, Nothing)
            Assert.Equal("کرمان", Scalar("Select Name_C_City From C_City Where Code_C_City = 9912"))
            Assert.Equal(2, CInt(Scalar("Select Count(*) From C_City Where Code_C_City In (9911, 9912)")))
        Finally
            F.Dispose()
            Data.Sql_Command(Nothing, "Delete From C_City Where Code_C_City In (9911, 9912)")
            Data.Sql_Command(Nothing, "Drop View View_Export_ExcellTo_Sql", False)
        End Try
    End Sub

    <Fact>
    Public Sub Occasion_is_saved_refused_on_a_taken_day_and_opened_again()
        Dim Name As String = "روز " & Guid.NewGuid.ToString("N").Substring(0, 6)
        Data.Sql_Command(Nothing, "Delete From Monasebat Where Date_S_Monasebat In ('05/17', '05/18')")
        Try
            For Each D In {"1402/05/17", "1402/05/18", "1403/05/17"}
                Dim F As New frm_ST_Monasebat(D)
                F.Show()
                Box(F, "Name_S_Monasebat").Text = Name & Right(D, 2)
                F.CmdSave_Click(Nothing, Nothing)
                F.Dispose()
            Next
            ' Kept by month and day: the second 05/17 is refused.
            Assert.Equal(1, CInt(Scalar("Select Count(*) From Monasebat Where Date_S_Monasebat = '05/17'")))
            Dim ID As Long = CLng(Scalar("Select ID_S_Monasebat From Monasebat Where Date_S_Monasebat = '05/18'"))
            Dim E As New frm_ST_Monasebat("1402/01/01", ID)
            E.Show()
            Assert.Equal(Name & "18", Box(E, "Name_S_Monasebat").Text)
            Assert.Equal("0000/05/18", DirectCast(Box(E, "Date_S_Monasebat"), Z_Date).Value)
            E.Dispose()
        Finally
            Data.Sql_Command(Nothing, "Delete From Monasebat Where Date_S_Monasebat In ('05/17', '05/18')")
        End Try
    End Sub

    <Fact>
    Public Sub Update_is_offered_only_when_the_server_has_a_newer_version()
        Server.SetVersion("CRM.Net", "2.1.0.0", "http://127.0.0.1/CRM.zip")
        Dim Settings As System.Configuration.ApplicationSettingsBase = Type.GetType("RALVELIN.Tools.My.MySettings, RALVELIN.Tools").GetProperty("Default").GetValue(Nothing)
        Settings("RALVELIN_Tools_ir_sytetia_update_Update_WSDL") = Url & "Update_WSDL.asmx"
        Dim Check = Function(Mine As String) As String
                        Dim Result As String = "-", Done As Boolean = False
                        Dim U As New Update_Sytetia("CRM.Net", Mine)
                        AddHandler U.Load_Version_Completed, Sub(R)
                                                                 Result = R : Done = True
                                                             End Sub
                        U.Load_Version()
                        Dim Until As Date = Now.AddSeconds(15)
                        While Not Done AndAlso Now < Until
                            Application.DoEvents() : Threading.Thread.Sleep(20)
                        End While
                        Return Result
                    End Function
        Assert.Contains("2.1.0.0", Check("2.0.9.0"))
        Assert.Null(Check("2.1.0.0"))
    End Sub

    <Fact>
    Public Sub Support_request_reaches_the_support_service()
        ' RALVELIN.Public's support client takes its address from appSettings, read-only once loaded. Under Mono the
        ' collection keeps a value set in it only once a web service client has put System.Web's
        ' configuration system in place (before that each read is a fresh copy): one is made first.
        Call New RALVELIN.Public.WSDL_Support.Support().Dispose()
        Dim App As Specialized.NameValueCollection = System.Configuration.ConfigurationManager.AppSettings
        GetType(Specialized.NameObjectCollectionBase).GetProperty("IsReadOnly", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(App, False)
        App("WSDL_Support") = Url & "Support.asmx"
        Dim Before As Integer = Server.Requests.Count
        ' As the CRM's about item reaches it: the about box's contact button.
        Dim A As New frm_About("CRM")
        A.Show()
        DirectCast(Box(A, "CmdContact"), Button).PerformClick()
        Dim F As frm_Contact = Application.OpenForms.OfType(Of frm_Contact).Single
        Box(F, "TXTName").Text = "علی رضایی"
        Box(F, "TXT_Desc").Text = "گزارش ماهانه باز نمی شود"
        F.CmdSave_Click(Nothing, Nothing)
        Assert.Equal(Before + 1, Server.Requests.Count)
        Dim R As UpdateService.Request = Server.Requests.Last
        Assert.Equal({"علی رضایی", "گزارش ماهانه باز نمی شود"}, {R.Name, R.Matn})
        Assert.Equal(99999999L, R.Code_Customer)
        A.Dispose()
    End Sub
End Class
