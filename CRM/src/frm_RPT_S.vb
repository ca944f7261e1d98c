' Runs one report over a chosen table and shows the result either in the MSH grid or in
' ChartControl1. The constructor fixes the table kind and the report mode. Load creates two
' placeholder SQL views with temporary names. cmd_Report_Click has UC_RPT_ST1 (and, under
' NAMES_HIDDEN, a table-specific panel) fill those views, then either rebuilds the grid through
' RENMENO or builds a chart with Chart_Create. Closing drops both views, and the print and
' drill-down commands read from the main view and the grid's current row.
Imports CRM.Z_MVC
Imports RALVELIN.EMVC
Imports RALVELIN.Data
Imports RALVELIN.Public
Imports RALVELIN.Tools
Imports RALVELIN.HardLock
Imports RALVELIN.Dashboard
Imports RALVELIN.Error
Imports DevExpress.XtraCharts
Imports RALVELIN.VOIP
Public Class frm_RPT_S
    ''' <summary>
    ''' Table kind chosen in the constructor; it selects tab pages, grid layout, the kartex target
    ''' and the print report.
    ''' </summary>
    Dim Noe_Table As MVC_Classes.Table_Type
    ''' <summary>
    ''' Temporary view names created in frm_Load and dropped in frm_RPT_S_Closing; every report,
    ''' chart and print query reads Tmp_K_G_Report, and only the invoice-detail grid uses the _DTL
    ''' one.
    ''' </summary>
    Dim Tmp_K_G_Report As String
    Dim Tmp_K_G_Report_DTL As String
    Dim Noe_Report As UC_RPT_Contact.EN_Noe_Report
   
    Dim Name_Report As String
    Dim xCls_Object As EMVC

    Private Sub frm_MSH_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        MSH.Grid.Focus()
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Mode is fixed here: Chart hides MSH, and Report hides the chart and its second-series
    ''' checkbox, so cmdPrint later checks MSH.Visible to tell the two modes apart.
    ''' </summary>
    Public Sub New(ByVal Main_Noe As MVC_Classes.Table_Type, ByVal Noe_Report As UC_RPT_Contact.EN_Noe_Report)
        Me.Noe_Report = Noe_Report
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Noe_Table = Main_Noe
        ' Each table kind keeps only its own extra tab; any other table kind keeps all tabs.
        Select Case Main_Noe
            Case MVC_Classes.Table_Type.C_Contacts
                TabControl1.TabPages.Remove(TabPage2)
                TabControl1.TabPages.Remove(TabPage3)
            Case MVC_Classes.Table_Type.F_Faktor
                TabControl1.TabPages.Remove(TabPage3)
            Case MVC_Classes.Table_Type.F_Naghd_Daryaft
                TabControl1.TabPages.Remove(TabPage2)
        End Select

        Select Case Noe_Report
            Case UC_RPT_Contact.EN_Noe_Report.Chart
                Me.MSH.Visible = False
                Me.ChartControl1.Visible = True
            Case UC_RPT_Contact.EN_Noe_Report.Report
                Me.MSH.Visible = True
                Me.ChartControl1.Visible = False
                MSH.xCon = E_Data.Con
                MSH.BGN.SelectedIndex = 1
                MSH.Find_Visible = False
                Me.MSH.BGN.Visible = False
                CHB_Chart.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' The detail view is dropped only if dropping the main view succeeded.
    ''' </summary>
    Private Sub frm_RPT_S_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If E_Data.Sql_Command(ParentForm, " Del_Filde " & Tmp_K_G_Report, True, "", Nothing) Then
            If Not E_Data.Sql_Command(ParentForm, " Del_Filde " & Tmp_K_G_Report_DTL, True, "", Nothing) Then Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Print stays disabled until cmd_Report_Click has produced a result at least once.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        MSH.Grid.Focus()
        cmdPrint.Enabled = False

        ' The loaded class gives the table name, so the print report becomes "<table>_Report".
        xCls_Object = Load_Class(Noe_Table)

        Name_Report = xCls_Object.Z_Name_Table & "_Report"

        Tmp_K_G_Report = E_Public.Get_TMP_Name("C_Rpt_", False)
        Tmp_K_G_Report_DTL = E_Public.Get_TMP_Name("C_Rpt_DTL_", False)

        ' Each view is created as a single-column placeholder so that later code finds an existing
        ' object under that name before any filter has run; if creation fails, the wait overlay is
        ' not shown.
        If Not E_Data.Sql_Command(ParentForm, " Create View " & Tmp_K_G_Report & " AS Select Null as Code", True, "", Nothing) Then Exit Sub
        If Not E_Data.Sql_Command(ParentForm, " Create View " & Tmp_K_G_Report_DTL & " AS Select Null as Code", True, "", Nothing) Then Exit Sub

        E_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
    End Sub

    ''' <summary>
    ''' Disabling the timer first makes each enabling of it run the report exactly once; it then
    ''' removes the wait overlay that frm_Load showed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        cmd_Report_Click(cmd_Report, Nothing)
        E_Public.Mdl_Wait_Remove(Me)
    End Sub
    ''' <summary>
    ''' Clears groups, format conditions and columns from the previous run before the per-table
    ''' layout rebuilds them; sender is read late-bound so the invoice case can tell the detail
    ''' button apart by its Name.
    ''' </summary>
    Sub RENMENO(ByVal sender As Object)
        Try

            MSH.Grid.GroupByBoxVisible = True
            MSH.Grid.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.True
            If Not MSH.Grid.RootTable Is Nothing Then
                If MSH.Grid.RootTable.Groups.Count > 0 Then MSH.Grid.RootTable.Groups.Clear()
                If MSH.Grid.RootTable.Columns.Count > 0 Then
                    MSH.Grid.RootTable.FormatConditions.Clear()
                    MSH.Grid.RootTable.Columns.Clear()
                End If
            End If
            Select Case Noe_Table
                Case MVC_Classes.Table_Type.C_Contacts
                    RENMENO_C_Contacts()
                Case MVC_Classes.Table_Type.F_Naghd_Daryaft
                    RENMENO_F_Naghd_Daryaft()
                Case MVC_Classes.Table_Type.F_Faktor
                    Dim xName As Object = sender.name
                    If xName = "CMD_Faktor_DTL" Then
                        RENMENO_F_Faktor_DTL()
                    Else
                        RENMENO_F_Faktor()
                    End If
            End Select
        Catch ex As Exception
            E_Error.Error_Box(ex, Me)
        End Try
    End Sub
    Sub RENMENO_C_Contacts()
        cmdKartex.Visible = True
        ' Builds the grid from the main temporary view.
        RENMENO_Classes(Me, MSH, Noe_Table, xCls_Object, 0, False, Tmp_K_G_Report, Nothing)
    End Sub

    Sub RENMENO_F_Faktor()
        cmdKartex.Text = "مشاهده فاکتور"
        cmdKartex.Visible = True
        RENMENO_Classes(Me, MSH, Noe_Table, xCls_Object, 0, False, Tmp_K_G_Report)
        Dim xCls_Faktor As New Cls_F_Faktor
        ' Column positions are looked up by caption, so they follow whatever order RENMENO_Classes
        ' produced.
        Dim col_ID As Integer = MSH.ColumnID(xCls_Faktor.BGM.Caption)
        Dim Col_ID_BGM_Type As Integer = MSH.ColumnID(xCls_Faktor.BGM_Type.Caption)

        ' Four conditions colour rows by the BGM value: 1 red, 2 yellow, 3 green, 10 light gray;
        ' other values keep the default style.
        MSH.Row_Style(col_ID, Janus.Windows.GridEX.ConditionOperator.Equal, 1, 0, Col_ID_BGM_Type, Color.Red)
        MSH.Row_Style(col_ID, Janus.Windows.GridEX.ConditionOperator.Equal, 2, 0, Col_ID_BGM_Type, Color.Yellow)
        MSH.Row_Style(col_ID, Janus.Windows.GridEX.ConditionOperator.Equal, 3, 0, Col_ID_BGM_Type, Color.Green)
        MSH.Row_Style(col_ID, Janus.Windows.GridEX.ConditionOperator.Equal, 10, 0, Col_ID_BGM_Type, Color.LightGray)
        ' BGM is only a colour key, so it is hidden after the conditions are built on it.
        MSH.Columns(col_ID).Visible = False

    End Sub

    Sub RENMENO_F_Faktor_DTL()
        ' Uses the detail table layout and the detail view, but keeps the invoice class object
        ' loaded in frm_Load.
        RENMENO_Classes(Me, MSH, MVC_Classes.Table_Type.F_Faktor_DTL, xCls_Object, 0, False, Tmp_K_G_Report_DTL, Nothing)
        MSH.Format_Auto()

    End Sub

    Sub RENMENO_F_Naghd_Daryaft()
        cmdKartex.Text = "مشاهده رسید"
        cmdKartex.Visible = True
        RENMENO_Classes(Me, MSH, MVC_Classes.Table_Type.F_Naghd_Daryaft, xCls_Object, 0, False, Tmp_K_G_Report, Nothing)
    End Sub

    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' In chart mode the grid is hidden, so printing previews the chart instead.
        If Not MSH.Visible Then
            ChartControl1.ShowPrintPreview()
        Else
            If MSH.Rows.Length = 0 Then Exit Sub
            Dim Ds As DataSet = New DataSet()
            Dim SqlData_Adapter As New SqlClient.SqlDataAdapter()
            ' The grid report is printed from the same temporary view the grid shows, not from the
            ' grid's own rows.
            Report_ALL_Form(Me, Noe_Table, 0, Nothing, Tmp_K_G_Report, Name_Report)
        End If


    End Sub
    Private Sub cmdKartex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKartex.Click
        ' Double-click and Enter call this directly, so the button's state is checked here as
        ' well.
        If sender.Enabled = False OrElse sender.Visible = False Then Exit Sub
        If MSH.RowCount < 1 Then Exit Sub
        ' Column 0 of the current row is taken as the record ID; zero or negative IDs open
        ' nothing.
        Dim ID As Long = MSH.CurrentValue(0)
        Select Case Noe_Table
#If NAMES_HIDDEN Then
            Case MVC_Classes.Table_Type.F_Faktor
                If ID > 0 Then MDL_Form_Load(Me, New frm_F_Faktor(Cls_F_Faktor.Enum_Faktor.Naghd_Daryaft, ID), True)
            Case MVC_Classes.Table_Type.F_Naghd_Daryaft
                If ID > 0 Then MDL_Form_Load(Me, New frm_F_Naghd_Daryaft(ID))
#End If
            Case MVC_Classes.Table_Type.C_Contacts
                If ID > 0 Then Contact_Profile(Me, ID)
        End Select
    End Sub

#If NAMES_HIDDEN Then
    Private Sub cmd_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Report.Click, UC_RPT_MO1.Refresh_Report_Click
#Else
    Private Sub cmd_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Report.Click
#End If
        Dim Where As String = Nothing
        ' UC_RPT_ST1 builds the shared filter into Where and fills the main view; a False result
        ' stops the run before the display changes.
        If UC_RPT_ST1.Report_Click(Noe_Report, Tmp_K_G_Report, Where) = False Then Exit Sub
#If NAMES_HIDDEN Then
        Select Case Noe_Table
            Case MVC_Classes.Table_Type.F_Naghd_Daryaft
                If UC_RPT_Naghd1.Report_Click(sender, CType(Noe_Report, UC_RPT_Naghd.EN_Noe_Report), Tmp_K_G_Report, Tmp_K_G_Report_DTL, Where, UC_RPT_ST1) = False Then Exit Sub
            Case MVC_Classes.Table_Type.F_Faktor
                If UC_RPT_MO1.Report_Click(sender, CType(Noe_Report, UC_RPT_Faktor.EN_Noe_Report), Tmp_K_G_Report, Tmp_K_G_Report_DTL, Where, UC_RPT_ST1) = False Then Exit Sub
        End Select
#End If
        ' Display follows the mode fixed in the constructor, not the table kind.
        Select Case Noe_Report
            Case UC_RPT_Contact.EN_Noe_Report.Chart
                Chart_Create()
            Case UC_RPT_Contact.EN_Noe_Report.Report
                RENMENO(sender)
        End Select
        cmdPrint.Enabled = True
    End Sub

#Region "Chart"
    ''' <summary>
    ''' The column lists are filled only once, from the first report result; later runs keep the old
    ''' captions.
    ''' </summary>
    Private Sub Create_List_Chart()
        CHB_Chart.Visible = True
        If COM_Noe_1.Items.Count > 0 Then Exit Sub
        Dim Dt As New DataTable
        If Not E_Data.Open_Data(Me, Dt, "SELECT * From " & Tmp_K_G_Report, True) Then Exit Sub
        ' The first two columns of the view are skipped and are never offered as chart dimensions.
        For i As Integer = 2 To Dt.Columns.Count - 1
            COM_Noe_1.Items.Add(Dt.Columns(i).Caption)
            COM_Noe_2.Items.Add(Dt.Columns(i).Caption)
        Next
        ' COM_Noe_1 is disabled while its index is set, so COM_Noe_SelectedIndexChanged exits
        ' instead of calling Chart_Create again from inside Chart_Create.
        COM_Noe_1.Enabled = False
        COM_Noe_1.SelectedIndex = 0
        COM_Noe_1.Enabled = True

    End Sub
    Sub Chart_Create()
        Create_List_Chart()
        Dim dtChartData As New DataTable
        ChartControl1.Series.Clear()
        ' Two-level grouping applies only when the checkbox is on and a second column is chosen.
        ' Example: rows with City values A, A and B and no second column give Value 2 for A and 1
        ' for B. Count on a column skips NULLs, so a NULL group shows 0.
        If CHB_Chart.Checked And COM_Noe_2.SelectedIndex >= 0 Then
            If Not E_Data.Open_Data(Me, dtChartData, "SELECT Count([" & COM_Noe_1.Text & "]) as [Value],[" & COM_Noe_1.Text & "] as [Argument], Count([" & COM_Noe_2.Text & "]) as [Value2],[" & COM_Noe_2.Text & "] as [Argument2]  From " & Tmp_K_G_Report & " Group By [" & COM_Noe_1.Text & "],[" & COM_Noe_2.Text & "]", True) Then Exit Sub
        Else
            If Not E_Data.Open_Data(Me, dtChartData, "SELECT Count([" & COM_Noe_1.Text & "]) as [Value],[" & COM_Noe_1.Text & "] as [Argument] From " & Tmp_K_G_Report & " Group By [" & COM_Noe_1.Text & "]", True) Then Exit Sub
        End If


        ChartControl1.DataSource = dtChartData
        ' One series is made per distinct Argument value. In two-column mode, each series' points
        ' fall on the second column's values on the X axis.
        ChartControl1.SeriesDataMember = "Argument"
        If CHB_Chart.Checked And COM_Noe_2.SelectedIndex >= 0 Then
            ChartControl1.SeriesTemplate.ArgumentDataMember = "Argument2"
        Else
            ChartControl1.SeriesTemplate.ArgumentDataMember = "Argument"
        End If
        ChartControl1.SeriesTemplate.ValueDataMembers.AddRange(New String() _
        {"Value"})
        ChartControl1.SeriesTemplate.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[True]
        ChartControl1.SeriesTemplate.Label.TextOrientation = TextOrientation.BottomToTop
        ChartControl1.SeriesTemplate.Label.Border.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        ChartControl1.SeriesTemplate.Label.TextAlignment = System.Drawing.StringAlignment.Far
        ' Labels read "<series> :<count>".
        ChartControl1.SeriesTemplate.Label.TextPattern = "{S} :{V}"

        Dim d As XYDiagram = CType(ChartControl1.Diagram, XYDiagram)
        d.EnableAxisXScrolling = True

        d.EnableAxisYScrolling = True
        d.AxisX.WholeRange.Auto = True
        d.AxisX.VisualRange.Auto = True

    End Sub

    ''' <summary>
    ''' Showing COM_Noe_2 lets the second column be chosen; the chart is rebuilt at once either way.
    ''' </summary>
    Private Sub CHB_Chart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Chart.CheckedChanged
        COM_Noe_2.Visible = CHB_Chart.Checked
        Chart_Create()
    End Sub

    Private Sub MSH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSH.Load
    End Sub

    Private Sub COM_Noe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COM_Noe_1.SelectedIndexChanged, COM_Noe_2.SelectedIndexChanged
        ' A disabled sender means the index is being set from code in Create_List_Chart, so no
        ' rebuild is done.
        If sender.enabled = False Then Exit Sub
        Chart_Create()
    End Sub
#End Region

    Private Sub MSH_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSH.DoubleClick
        cmdKartex_Click(cmdKartex, Nothing)
    End Sub

    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MSH.KeyDown
        If e.KeyCode = Keys.Enter Then cmdKartex_Click(cmdKartex, Nothing)
    End Sub
End Class
