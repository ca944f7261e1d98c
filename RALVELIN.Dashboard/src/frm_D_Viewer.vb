Imports System.IO
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.DataAccess
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DataAccess.Sql
Imports DevExpress.DashboardCommon
Imports DevExpress.DashboardWin
Imports DevExpress.DashboardWin.Commands
Imports DevExpress.XtraBars

Public Class frm_D_Viewer : Inherits RALVELIN.Tools.Form
    Public E_Public As New RALVELIN.Public.Poblic(Color.Silver, Color.DarkGray)
    Public E_Error As New RALVELIN.Error.RALVELIN_Error(E_Public, My.Application.Info.DirectoryPath & "\LOG_ERROR")
    Dim myConn As RALVELIN.Public.Poblic.SQL_Conn
    Dim Map_Dir_RPT(20) As String
    Dim dirReport As String = ""
    Public Sub New(cDir_Report As String, MySQL_Conn As RALVELIN.Public.Poblic.SQL_Conn)
        ' This call is required by the designer.
        InitializeComponent()
        dirReport = cDir_Report
        myConn = MySQL_Conn
        Connection_Set_SQL()
    End Sub

    Private Sub Rpt_Print_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        E_Public.Mdl_Wait(Me, "Caricamento Report in corso ... Attendere prego!")
        L_Data()
    End Sub
    ''' <summary>
    ''' With this constructor dirReport stays empty, so Load lists no files and only the in-memory
    ''' "DataTable" source is used.
    ''' </summary>
    Public Sub New(myDataTable As DataSet)
        InitializeComponent()
        If myDataTable IsNot Nothing Then
            ' Create a new dashboard.
            Dim dashboard1 As New DevExpress.DashboardCommon.Dashboard()

            Dim objectDataSource As New DashboardObjectDataSource() With {.DataSource = myDataTable, .Name = "DataTable"}
            dashboard1.DataSources.Add(objectDataSource)
            Z_Dashboard.Dashboard = dashboard1
        Else

        End If
    End Sub

    Public Function Connection_Set_SQL() As Boolean
        Dim sqlParams As New MsSqlConnectionParameters()
        sqlParams.AuthorizationType = MsSqlAuthorizationType.SqlServer
        sqlParams.ServerName = myConn.db_Server
        sqlParams.DatabaseName = myConn.db_Database
        sqlParams.UserName = myConn.db_Username
        sqlParams.Password = myConn.db_Pass
        ' Create a new dashboard.
        Dim dashboard1 As New DevExpress.DashboardCommon.Dashboard()

        ' Create a SQL data source with the connection parameters.
        Dim dataSource1 As New DashboardSqlDataSource("Connected SQL Data source", sqlParams)

        dashboard1.DataSources.Add(dataSource1)
        Z_Dashboard.Dashboard = dashboard1
        Z_Dashboard.ReloadData(True)
        Return True
    End Function

    Private Sub Z_Dashboard_ConfigureDataConnection(sender As Object, e As DashboardConfigureDataConnectionEventArgs) Handles Z_Dashboard.ConfigureDataConnection
        'Copy SQLSRV Parameters.
        Dim sqlParams As MsSqlConnectionParameters = CType(e.ConnectionParameters, MsSqlConnectionParameters)
        ' This name must match the one given to the data source in Connection_Set_SQL and in
        ' frm_D_Designer, which saves the layouts without login, so layouts loaded from file get the
        ' current server, database and login.
        If e.DataSourceName = "Connected SQL Data source" Then
            ' Set connection parameters.
            sqlParams.ServerName = myConn.db_Server
            sqlParams.DatabaseName = myConn.db_Database
            sqlParams.UserName = myConn.db_Username
            sqlParams.Password = myConn.db_Pass
        End If
    End Sub

    Private Sub Rpt_Print_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        MyBase.Dispose()
    End Sub

    Private Sub ReportSelector_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ReportSelector.SelectedIndexChanged
        Load_RPT(Map_Dir_RPT(ReportSelector.SelectedIndex))
    End Sub

    Public Sub L_Data()
        Dim FileName As String
        Dim n_File As Integer
        FileName = ""
        Try
            If My.Computer.FileSystem.DirectoryExists(dirReport) Then
                For Each foundFile As String In My.Computer.FileSystem.GetFiles(dirReport)
                    ' The extension is compared upper-cased, so both .xml and .XML files are
                    ' listed.
                    If My.Computer.FileSystem.GetFileInfo(foundFile).Extension.ToUpper = ".XML" Then
                        FileName = My.Computer.FileSystem.GetFileInfo(foundFile).Name
                        ReportSelector.Items.Add(IO.Path.GetFileNameWithoutExtension(FileName))
                        ' Combo item n and Map_Dir_RPT(n) must stay in step, because the selected
                        ' index is used to look up the file path. The array grows with the list.
                        ReDim Preserve Map_Dir_RPT(n_File)
                        Map_Dir_RPT(n_File) = foundFile
                        n_File = n_File + 1
                    End If
                Next
            End If
        Catch EX As Exception
            E_Error.Error_Box(EX, Me, True, EX.Message & " - Error Open File " & FileName)
        Finally
            ' Setting SelectedIndex fires SelectedIndexChanged, which loads the first layout and
            ' removes the wait message shown during Load. With no layout listed it is removed here.
            If ReportSelector.Items.Count > 0 Then ReportSelector.SelectedIndex = 0 Else E_Public.Mdl_Wait_Remove(Me)
        End Try

    End Sub

    Sub Load_RPT(ByVal Name_Dash As String)
        Try
            ' A missing file is skipped and the wait message is still removed.
            If File.Exists(Name_Dash) Then Z_Dashboard.LoadDashboard(Name_Dash)
            E_Public.Mdl_Wait_Remove(Me)
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "")
            E_Public.Mdl_Wait_Remove(Me)
        End Try
    End Sub

    Sub cmdEdit_Click(sender As System.Object, e As System.EventArgs) Handles cmdEdit.Click
        ' With no dashboard listed yet the designer opens empty, for a new one.
        Dim DashDesigner As New frm_D_Designer(If(ReportSelector.SelectedIndex < 0, Nothing, Map_Dir_RPT(ReportSelector.SelectedIndex)), myConn)
        ' The list is reloaded only when the designer returns Yes.
        If DashDesigner.ShowDialog = DialogResult.Yes Then
            ' L_Data appends items and refills Map_Dir_RPT from index 0, so the list is cleared
            ' first.
            ReportSelector.Items.Clear()
            L_Data()
        End If
    End Sub
End Class
