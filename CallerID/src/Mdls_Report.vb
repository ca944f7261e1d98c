''' <summary>
''' Builds the shared header data that printed reports and charts need, then hands the work to
''' RALVELIN.Tools.Report. Mdl_Reprot_Load adds two tables to the caller's DataSet: a header table
''' with one row per Setting row, holding user key, print date, company details, filter text, logo
''' and caption, and a table of all users. It logs the print and then renders. MDL_Chart_Load builds
''' the same header through Open_Data into a DataTable and passes it to Chart_Load with the chart
''' SQL. Name_tmp_G_Report_Tamas is module-wide state that frm_Prv reads.
''' </summary>
Module Mdls_Report

    Public Name_tmp_G_Report_Tamas As String

    ''' <summary>
    ''' Returns False without printing when RALVELIN_User.Mdl_User_Report is False. frm_Main loses
    ''' TopMost while the report is open and gets it back afterwards.
    ''' </summary>
    Public Function Mdl_Reprot_Load(ByVal Meform As Form, ByVal Rpt_Dataset As DataSet, ByVal Rpt_Name As String, ByVal Report_Caption As String, Optional ByVal Print_Filter_String As String = "", Optional ByVal IS_Preview As Boolean = True) As Boolean
        If Not RALVELIN_User.Mdl_User_Report Then Return False
        frm_Main.TopMost = False
        Try
        Dim DA As New SqlClient.SqlDataAdapter
        ' Every header column except Company_Logo is a parameter, so each Setting row repeats the
        ' same values. Only the logo comes from the table.
        DA.SelectCommand = New SqlClient.SqlCommand("Select @User_Key as [كليد كاربري],@Print_Date as [تاريخ چاپ], @Company_Name as [نام شركت] ,@Company_Desc as [توضيحات شركت],@Company_ADD as [آدرس شركت], @Print_Filter as [فيلترها], Company_Logo as [آرم شرکت],@Report_Caption As [عنوان] From Setting", RALVELIN_Data.Con)
        With DA.SelectCommand.Parameters
            ' The key is the user code, a space and the current time, e.g. code 5 gives "5 "
            ' followed by Now as text.
            .AddWithValue("@User_Key", RALVELIN_User.z_User.Code_User & " " & Now.ToString)
            ' Each If(x, "") sends Nothing as an empty string.
            .AddWithValue("@Print_Date", If(MeDate, ""))
            .AddWithValue("@Company_Name", If(RALVELIN_Public.Company_Name, ""))
            .AddWithValue("@Company_Desc", If(RALVELIN_Public.Company_Desc, ""))
            .AddWithValue("@Company_ADD", If(RALVELIN_Public.Company_ADD, ""))
            .AddWithValue("@Print_Filter", If(Print_Filter_String, ""))
            .AddWithValue("@Report_Caption", If(Report_Caption, ""))
        End With
        DA.Fill(Rpt_Dataset, "تنظيمات")
        ' The adapter is reused with a new command on the same connection. The second table holds
        ' every user row.
        DA.SelectCommand = New SqlClient.SqlCommand("SELECT U.Code_User AS [كد كاربر], U.Name_User AS [نام كاربر], U.Pic_User AS تصوير, U.Tel_User AS تلفن, U.Mobile_User AS همراه, U.Email_User AS ايميل, U.Date_User AS [تاريخ تولد] FROM User_Setting as U", RALVELIN_Data.Con)
        DA.Fill(Rpt_Dataset, "كاربران")

        ' The print is logged before rendering, so it is recorded even if the report later fails.
        Call RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.zUL_Print, Nothing, Meform.Text)
        Dim DO_Report As New RALVELIN.Tools.Report(Dir_Report)
        ' The result is whatever Reprot_Load returns. The Finally block restores TopMost both on
        ' success and on an exception.
        Mdl_Reprot_Load = DO_Report.Reprot_Load(Meform, Rpt_Dataset, Rpt_Name, Report_Caption, Print_Filter_String)
        Finally
            frm_Main.TopMost = True
        End Try
    End Function

    ''' <summary>
    ''' Unlike Mdl_Reprot_Load, this checks no report permission and leaves frm_Main.TopMost alone.
    ''' </summary>
    Public Sub MDL_Chart_Load(ByVal Meform As Form, ByVal Chart_SQL_String As String, ByVal is_Price As Boolean, ByVal Report_Caption As String)
        Dim DA_Rpt As New SqlClient.SqlDataAdapter
        Dim DT As New System.Data.DataTable

        Dim Print_Filter_String = ""
        ' The header is built as literal SQL text, with single quotes doubled in the company
        ' fields and caption. The filter column is always empty here. If Open_Data returns False,
        ' no chart is shown.
        If Not RALVELIN_Data.Open_Data(Meform, DT, "Select '" & RALVELIN_User.z_User.Code_User & " " & Now.ToString & "' as [كليد كاربري],'" & MeDate & "' as [تاريخ چاپ], '" & Replace(RALVELIN_Public.Company_Name, "'", "''") & "' as [نام شركت] ,'" & Replace(RALVELIN_Public.Company_Desc, "'", "''") & "' as [توضيحات شركت],'" & Replace(RALVELIN_Public.Company_ADD, "'", "''") & "' as [آدرس شركت], '" & Print_Filter_String & "' as [فيلترها], Company_Logo as [آرم شرکت],'" & Replace(Report_Caption, "'", "''") & "' As [عنوان] From Setting", True) Then Exit Sub

        Dim DO_Report As New RALVELIN.Tools.Report(Dir_Report)
        DO_Report.Chart_Load(Meform, Chart_SQL_String, DT, is_Price, Report_Caption)
    End Sub

End Module
