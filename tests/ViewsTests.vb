Imports System.IO
Imports Xunit
Imports DevExpress.DashboardCommon
Imports DevExpress.DashboardWin
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.XtraScheduler
Imports RALVELIN.Dashboard
Imports RALVELIN.GIS

''' <summary>
''' The dashboard viewer and designer, the resource scheduler (RALVELIN.Dashboard) and the map layers (RALVELIN.GIS), on the
''' DevExpress and MapWinGIS stand-ins.
''' </summary>
Public Class ViewsTests

    <Fact>
    Public Sub Dashboard_saved_by_the_designer_opens_in_the_viewer_with_the_current_login()
        Dim Dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Dir)
        Dim Conn As New RALVELIN.Public.Poblic.SQL_Conn With {.db_Server = "127.0.0.1", .db_Database = "CRM", .db_Username = "crm", .db_Pass = "secret"}
        Dim File_Dash As String = Path.Combine(Dir, "Sales.xml")
        Try
            Using Designer As New frm_D_Designer(File_Dash, Conn)
                Designer.Controls.OfType(Of DashboardDesigner)().Single().SaveDashboard(File_Dash)
            End Using
            ' The designer keeps server and database in the file, but no login.
            Assert.DoesNotContain("secret", File.ReadAllText(File_Dash))
            Assert.Contains("CRM", File.ReadAllText(File_Dash))

            Using Viewer As New frm_D_Viewer(Dir, Conn)
                Dim Board As DashboardViewer = Viewer.Controls.OfType(Of DashboardViewer)().Single()
                Dim Own As Dashboard = Board.Dashboard
                Viewer.L_Data()
                Assert.NotSame(Own, Board.Dashboard)
                Dim Login = CType(CType(Board.Dashboard.DataSources.Single(), DashboardSqlDataSource).ConnectionParameters, MsSqlConnectionParameters)
                Assert.Equal("crm", Login.UserName)
                Assert.Equal("secret", Login.Password)
            End Using
        Finally
            Directory.Delete(Dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub Viewer_with_no_dashboard_to_list_removes_its_wait_message()
        Dim Conn As New RALVELIN.Public.Poblic.SQL_Conn With {.db_Server = "127.0.0.1", .db_Database = "CRM"}
        Using Viewer As New frm_D_Viewer(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()), Conn)
            ' What Load does: the wait message, then the list of the (missing) folder.
            Viewer.E_Public.Mdl_Wait(Viewer)
            Viewer.L_Data()
            Assert.Empty(Viewer.Controls.Find("Z_Wait_Panel", False))
        End Using
    End Sub

    <Fact>
    Public Sub Map_layers_built_from_rows_hold_their_own_points_with_longitude_as_x()
        ' Columns as GIS_MAP reads them: layer kind, layer name, code, caption, description, x (longitude), y (latitude).
        Dim Rows As New DataTable
        Rows.Columns.Add("Noe_Layer", GetType(Integer))
        Rows.Columns.Add("Name_Layer", GetType(String))
        Rows.Columns.Add("Code_Point", GetType(Long))
        Rows.Columns.Add("Name_Point", GetType(String))
        Rows.Columns.Add("Description", GetType(String))
        Rows.Columns.Add("X", GetType(Double))
        Rows.Columns.Add("Y", GetType(Double))
        Rows.Rows.Add(GIS_Layer.enuLayer.Cartable, "Office", 1, "Head office", "", 51.389, 35.689)
        Rows.Rows.Add(2, "Contacts", 12, "Ali", "2 km", 51.42, 35.7)
        Rows.Rows.Add(2, "Contacts", 13, "Reza", "", 51.3, 35.75)

        Dim Map As New GIS_MAP(Rows)
        Dim Shapes As MapWinGIS.Shapefile() = Map.Convert_TO_Shape()

        Assert.Equal(New String() {"Office", "Contacts"}, Map.Name_Layer)
        Dim Contacts As MapWinGIS.Shapefile = Shapes(1)
        Assert.Equal(2, Contacts.NumShapes)
        Dim Code As Integer = Contacts.FieldIndexByName("Code")
        Dim Ali As Integer = Enumerable.Range(0, Contacts.NumShapes).Single(Function(i) CStr(Contacts.CellValue(Code, i)) = "SLDC.12")
        Assert.Equal(51.42, Contacts.Shape(Ali).Point(0).x)
        Assert.Equal(51.42, CDbl(Contacts.CellValue(Contacts.FieldIndexByName("Lon"), Ali)))
        Assert.Equal(35.7, CDbl(Contacts.CellValue(Contacts.FieldIndexByName("Lat"), Ali)))
        Assert.Equal("Ali", Contacts.CellValue(Contacts.FieldIndexByName("Caption"), Ali))
        ' The same layers handed over as a dictionary give the same shapefiles.
        Assert.Equal(2, New GIS_MAP(Map.Z_Layers).Convert_TO_Shape()(1).NumShapes)
    End Sub

    <Fact>
    Public Sub Map_form_used_again_and_saved_without_a_pick_returns_no_point()
        ' The CRM keeps one map form: opened first on a contact's saved point, then for a contact with none.
        Dim UI As Form = UiThread.Form()
        Dim Map As frm_Map = UI.Invoke(Function() New frm_Map(Nothing, Nothing))
        Dim Box As AxMapWinGIS.AxMap = UI.Invoke(Function() Map.Controls.Find("AxMap1", True)(0))
        Dim Point As GIS_Z_Point = Nothing
        Dim Done As Boolean = False
        Try
            UI.BeginInvoke(Sub() Done = Map.SET_New(New GIS_MAP(New DataTable), False, False, Point, New GIS_Z_Point(0, "Ali", "", 51.42, 35.7)))
            ' The saved point is put on the map when the load timer ticks.
            Assert.True(Wait(Function() Map.Visible AndAlso Math.Abs(Box.Extents.xMin + Box.Extents.xMax - 2 * 51.42) < 0.001))
            UI.Invoke(Sub() Map.CmdSave_Click(Nothing, Nothing))
            Assert.True(Wait(Function() Done))
            Assert.Equal(51.42, Point.X)

            Done = False
            UI.BeginInvoke(Sub() Done = Map.SET_New(New GIS_MAP(New DataTable), False, False, Point))
            Assert.True(Wait(Function() Map.Visible))
            UI.Invoke(Sub() Map.CmdSave_Click(Nothing, Nothing))
            Assert.True(Wait(Function() Done))
            ' X + Y = 0 is what the caller takes as no point picked.
            Assert.Equal(0.0, Point.X + Point.Y)
        Finally
            UI.Invoke(Sub() Map.Dispose())
        End Try
    End Sub

    ''' <summary>Checks the condition on the UI thread until it holds or 10 s pass.</summary>
    Private Shared Function Wait(ByVal Check As Func(Of Boolean)) As Boolean
        For I As Integer = 1 To 100
            If CBool(UiThread.Form().Invoke(Check)) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    <Fact>
    Public Sub Scheduler_shows_the_appointments_handed_over_from_a_table()
        ' A meeting and a note (no end) as the CRM reads them, each with the user it belongs to.
        Dim Tbl As New DataTable
        Tbl.Columns.Add("ID", GetType(String))
        Tbl.Columns.Add("Time_1", GetType(Date))
        Tbl.Columns.Add("Time_2", GetType(Date))
        Tbl.Columns.Add("Subject", GetType(String))
        Tbl.Columns.Add("Code_User", GetType(Long))
        Tbl.Rows.Add("157", #5/4/2024 10:00:00 AM#, #5/4/2024 11:30:00 AM#, "Meeting", 3)
        Tbl.Rows.Add("212", #5/5/2024 9:00:00 AM#, DBNull.Value, "Note", 4)

        Dim Resources As New List(Of frm_Scheduler.Z_Resource) From {New frm_Scheduler.Z_Resource(3, "Sara"), New frm_Scheduler.Z_Resource(4, "Omid")}
        Dim Appointments As New List(Of frm_Scheduler.Z_Appointment)
        For Each R As DataRow In Tbl.Rows
            Dim A As New frm_Scheduler.Z_Appointment
            A.ID = R("ID")
            A.Start = R("Time_1")
            If Not IsDBNull(R("Time_2")) Then A.END = R("Time_2")
            A.Subject = R("Subject")
            A.ResourceId = R("Code_User")
            Appointments.Add(A)
        Next

        Using Schd As New frm_Scheduler(Resources, Appointments, #5/4/2024#)
            Schd.RefreshData()
            Schd.RefreshData()
            Dim Storage As SchedulerStorage = Schd.Controls.OfType(Of SchedulerControl)().Single().DataStorage
            Assert.Equal(2, Storage.Resources.Count)
            Assert.Equal(2, Storage.Appointments.Count)
            Dim Meeting As Appointment = Storage.Appointments.Single(Function(x) CLng(CType(x, IPersistentObject).Id) = 157)
            Assert.Equal(#5/4/2024 11:30:00 AM#, Meeting.End)
            Assert.Equal(3L, Meeting.ResourceId)
            Dim Note As Appointment = Storage.Appointments.Single(Function(x) CLng(CType(x, IPersistentObject).Id) = 212)
            Assert.Equal(Note.Start, Note.End)
            Assert.Equal("Note", Note.Subject)
        End Using
    End Sub
End Class
