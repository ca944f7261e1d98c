Imports RALVELIN.Public
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.DashboardCommon

Partial Public Class frm_D_Designer
    Inherits RALVELIN.Tools.Form

    Private Sub frm_D_Designer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing reports Yes only if a save happened during this session; otherwise the stored
        ' default of _dialogResult is returned.
        MyBase.DialogResult = _dialogResult
    End Sub

    ''' <summary>
    ''' Both fields are set before InitializeComponent and Connection_Set_SQL, since
    ''' Connection_Set_SQL reads _sqlConnection.
    ''' </summary>
    Public Sub New(ByVal Name_Dash As String, ByVal MySQL_Conn As Poblic.SQL_Conn)
        _sqlConnection = MySQL_Conn
        _dashboardName = Name_Dash
        InitializeComponent()
        ViewRibbonPage1.Visible = True
        Connection_Set_SQL()
    End Sub

    Public Sub New(ByVal Name_Dash As String, ByVal myDataTable As DataSet)
        InitializeComponent()
        ViewRibbonPage1.Visible = True
        If myDataTable IsNot Nothing Then
            Dim d As DevExpress.DashboardCommon.Dashboard = New DevExpress.DashboardCommon.Dashboard()
            Dim ds As DevExpress.DashboardCommon.DashboardObjectDataSource = New DevExpress.DashboardCommon.DashboardObjectDataSource()
            ' Wraps the whole DataSet in an object data source; no SQL connection is configured on
            ' this path.
            ds.DataSource = myDataTable
            ds.Name = "ObjectDataSource1"
            d.DataSources.Add(ds)
            Z_Dashboard.Dashboard = d
        Else

        End If
    End Sub
    ''' <summary>
    ''' Load runs after the constructor, so a dashboard file at _dashboardName replaces the empty
    ''' SQL-backed dashboard built there.
    ''' </summary>
    Private Sub frm_D_Designer_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IO.File.Exists(_dashboardName) Then
            Z_Dashboard.LoadDashboard(_dashboardName)
        End If
    End Sub
    ''' <summary>
    ''' Builds a new dashboard holding one SQL Server source with SQL authentication and refreshes
    ''' its data; the result is always True.
    ''' </summary>
    Public Function Connection_Set_SQL() As Boolean

        Dim connectionParameters As New MsSqlConnectionParameters()
        connectionParameters.AuthorizationType = MsSqlAuthorizationType.SqlServer
        connectionParameters.ServerName = _sqlConnection.db_Server
        connectionParameters.DatabaseName = _sqlConnection.db_Database
        connectionParameters.UserName = _sqlConnection.db_Username
        connectionParameters.Password = _sqlConnection.db_Pass

        Dim dashboard As New DevExpress.DashboardCommon.Dashboard()
        Dim dds As DevExpress.DashboardCommon.DashboardSqlDataSource = New DevExpress.DashboardCommon.DashboardSqlDataSource("Connected SQL Data source", connectionParameters)
        dashboard.DataSources.Add(dds)
        Z_Dashboard.Dashboard = dashboard
        Z_Dashboard.ReloadData(True)
        Return True
    End Function

    Private Sub Z_Dashboard_DashboardSaving(sender As Object, e As DevExpress.DashboardWin.DashboardSavingEventArgs) Handles Z_Dashboard.DashboardSaving
        If e.Command = DevExpress.DashboardWin.DashboardSaveCommand.Save Then
        End If

        ' Only the source named in Connection_Set_SQL is stripped of credentials, so the saved
        ' dashboard holds no user name or password for it.
        For Each item As DevExpress.DashboardCommon.IDashboardDataSource In Z_Dashboard.Dashboard.DataSources
            Dim XDS As DevExpress.DashboardCommon.DashboardSqlDataSource = TryCast(item, DevExpress.DashboardCommon.DashboardSqlDataSource)
            If XDS IsNot Nothing AndAlso XDS.Name = "Connected SQL Data source" Then
                Dim ar As DevExpress.DataAccess.ConnectionParameters.SqlServerConnectionParametersBase = XDS.ConnectionParameters
                If ar IsNot Nothing Then
                    ar.UserName = Nothing
                    ar.Password = Nothing
                End If
            End If
        Next
        _dialogResult = DialogResult.Yes
    End Sub


    Private Sub Z_Dashboard_ConfigureDataConnection(sender As Object, e As DevExpress.DashboardCommon.DashboardConfigureDataConnectionEventArgs) Handles Z_Dashboard.ConfigureDataConnection
        Dim connectionParameters As MsSqlConnectionParameters = TryCast(e.ConnectionParameters, MsSqlConnectionParameters)

        ' Matching on the same name restores the credentials that saving removed.
        If e.DataSourceName = "Connected SQL Data source" Then
            connectionParameters.ServerName = _sqlConnection.db_Server
            connectionParameters.DatabaseName = _sqlConnection.db_Database
            connectionParameters.UserName = _sqlConnection.db_Username
            connectionParameters.Password = _sqlConnection.db_Pass
        End If

    End Sub

End Class
