' Shows a stored result set in a grid and prints it. The constructor stores the report kind, the
' source name and an optional SQL tail, and gives the grid its connection. Load then calls
' RENMENO, which dispatches on Noe_Report to a RENMENO_ routine that builds the SELECT text,
' initializes MSH and hides cmdSelect. cmdPrint_Click builds a matching print query for the same
' kind, fills DS_Rpt and passes it to Mdl_Reprot_Load. For the call kinds, Name_tmp_G_Report and
' then the SQL tail are appended right after "FROM Call_Event", so together they must continue
' that clause as valid SQL.
Imports System.Data.SqlClient
Imports RALVELIN.Tools

Public Class frm_Prv

    ''' <summary>
    ''' Each RENMENO_ routine sets this to its own name, so it names the routine that built the grid
    ''' last.
    ''' </summary>
    Dim MainName As String
    Dim SQL_Report As String
    Dim Name_tmp_G_Report As String
    ''' <summary>
    ''' Set from the Integer passed to the constructor. Every dispatch in this form selects on it.
    ''' </summary>
    Dim Noe_Report As Zen_Noe_Prv

    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub New(Name_tmp_Report As String, Noe_Report As Integer, zCaption As String, Optional SQL_Report As String = Nothing)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Me.Text = zCaption
        ' Runs before the fields below are set, so it cannot rely on them.
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        Me.Noe_Report = Noe_Report
        Me.Name_tmp_G_Report = Name_tmp_Report
        Me.SQL_Report = SQL_Report
        ' The grid needs its connection before Frm_Load calls RENMENO.
        MSH.xCon = RALVELIN_Data.Con
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
        lbl_Error.Text = ""
        Call RENMENO(SQL_Report)
    End Sub
    Private Sub MSH_DoubleClick(sender As Object, e As EventArgs) Handles MSH.DoubleClick
        Call cmdSelect_Click(cmdSelect, Nothing)
    End Sub
    Private Sub DGW_KeyDown(sender As Object, e As KeyEventArgs) Handles MSH.KeyDown
        ' Enter with Ctrl calls cmdSelect_Click even when the button is hidden. cmdSelect_Click
        ' returns at once in that case, so both paths behave the same.
        If e.KeyCode = Keys.Enter Then
            If e.Control Then
                Call cmdSelect_Click(cmdSelect, Nothing)
            Else
                If cmdSelect.Visible Then
                    Call cmdSelect_Click(cmdSelect, Nothing)
                End If
            End If
        End If
    End Sub

    Public Sub RENMENO(Sql_str As String)
        ' Every RENMENO_ routine hides cmdSelect again. It stays visible only when Noe_Report matches
        ' none of the cases.
        Me.cmdSelect.Visible = True
        ' Errors raised inside the RENMENO_ routines also end up in this handler.
        On Error GoTo Line_Error
        ' The outgoing, incoming and missed kinds share one grid layout. Call_Dtl uses a layout
        ' with an extra in/out column.
        Select Case Noe_Report
            Case Zen_Noe_Prv.zn_P_Users : Call RENMENO_Users(Sql_str)
            Case Zen_Noe_Prv.zn_C_Out : Call RENMENO_Call(Sql_str)
            Case Zen_Noe_Prv.zn_C_IN : Call RENMENO_Call(Sql_str)
            Case Zen_Noe_Prv.zn_C_Mis : Call RENMENO_Call(Sql_str)

            Case Zen_Noe_Prv.Call_Dtl : Call RENMENO_Call_Dtl(Sql_str)

        End Select
        Exit Sub
Line_Error:
        ' The error is reported under "RENMENO_" plus the form caption, not the name of the
        ' routine that failed.
        RALVELIN_Error.Error_Box(Err, Me, "RENMENO_" & Me.Text)
    End Sub

    Public Sub cmdSelect_Click(sender As Object, e As EventArgs) Handles cmdSelect.Click
        Dim Tmp_Code As String = ""
        If Not cmdSelect.Visible Then Exit Sub
        ' Rows whose first cell does not read as a number of at least 1 are ignored, e.g. "0" or
        ' "abc" both give Val 0.
        If Val(MSH.CurrentDataRow(0)) < 1 Then Exit Sub
        Tmp_Code = MSH.CurrentDataRow(0)
        Select Case Noe_Report
            Case Zen_Noe_Prv.zn_P_Users
        End Select

    End Sub

    Public Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        Dim DA_Rpt As New SqlDataAdapter
        Dim DS_Rpt As New DataSet
        Dim Rpt_Name As String = Nothing
        Dim Rpt_SQL_String As String = "SELECT " & _
                                       "Code_IT AS [کد تماس], Tel_IT AS [تلفن تماس], " & _
                                       "Noe_IT AS [کد نوع تماس],dbo.Get_Noe_T(Noe_IT) as [نوع تماس]," & _
                                       "Code_CU AS [کد مشتری], Security AS [طبقه بندی], " & _
                                       "Fori AS فوریت, Matn AS توضیحات, " & _
                                       "Date_IT AS [تاریخ تماس], Time_IT AS [ساعت تماس], " & _
                                       "Code_User AS [کد کاربر], BGN AS وضعیت, " & _
                                       "Code_C_Elat AS [کد علت تماس], " & _
                                       "Code_C_Proje AS [کد پروژه], Code_C_Natije AS [کد نتیجه], " & _
                                       "Name_CM AS مشتری, Name_C_Elat AS [علت تماس], " & _
                                       "Name_C_Proje AS پروژه, Name_C_Natije AS نتیجه " & _
                                       "FROM " & Name_tmp_G_Report_Tamas

        ' The print query must return the columns the named report expects, so each kind pairs its
        ' query with its Rpt_Name.
        Select Case Noe_Report
            Case Zen_Noe_Prv.zn_P_Users
                ' For users, Name_tmp_G_Report is used as the table itself, with no join to
                ' User_Setting.
                If Not RALVELIN_Data.Open_Data(Me, DS_Rpt, "SELECT " & _
                                                      "ID_SU AS [كد عمليات], " & _
                                                      "Code_User AS [كد كاربر], DTF AS تاريخ, Name_Com AS [نام كامپيوتر], " & _
                                                      "Noe_SU AS نوع,dbo.Get_User_OP(Noe_SU) as [نوع عمليات], Time_SU AS [تاريخ و ساعت], " & _
                                                      "Code_SU AS [كد حذفي], Matn_SU AS توضيحات " & _
                                                      "FROM " & _
                                                      Name_tmp_G_Report, , "عمليات كاربران") Then Exit Sub
                Rpt_Name = "C_User_OP"
            ' All four call kinds share one print query and the "CI_Tamas" report. SQL_Report is
            ' appended so the print uses the same tail as the grid.
            Case Zen_Noe_Prv.zn_C_Out, _
                Zen_Noe_Prv.zn_C_IN, _
                Zen_Noe_Prv.Call_Dtl, _
                Zen_Noe_Prv.zn_C_Mis

                If Not RALVELIN_Data.Open_Data(Me, DS_Rpt, _
                                "SELECT ID_Call as [کد تماس],Code_Line as [خط],time_call_S as [زمان شروع],time_call_E as [زمان پایان],Tel,dbo.Get_Name(tel) as [نام],Datediff(second,Time_call_S,Time_Call_E) as [زمان مکالمه],Matn as [توضیحات],Code_User as [کد کاربر] FROM " & _
                                 "Call_Event " & _
                                 Name_tmp_G_Report & SQL_Report, , "تماسها") Then Exit Sub
                Rpt_Name = "CI_Tamas"
            ' Any other kind prints nothing.
            Case Else
                Exit Sub
        End Select

        ' In VB an empty string also equals Nothing, so an empty Rpt_Name skips printing too.
        If Rpt_Name <> Nothing Then Call Mdl_Reprot_Load(Me, DS_Rpt, Rpt_Name, Me.Text)

    End Sub

    Public Sub RENMENO_Users(ByVal Sql_str As String)
        MainName = "RENMENO_Users"
        cmdSelect.Visible = False
        Me.Width = 1000
        Dim SQL_Str2 As String = "Select ID_SU as [كد], O.Code_User as [كد كاربر],Name_User as [نام كاربر],DTF as [تاريخ],Name_Com as [كامپيوتر],Time_Su as [ساعت],Code_SU as [كد حذفي],Matn_SU as [فرم],dbo.Get_User_OP(Noe_SU) as [عمليات] " & _
                                 "From " & _
                                 Name_tmp_G_Report & " As O" & _
                                 " Inner Join " & _
                                 "User_Setting U On O.Code_User = U.Code_User Where O.Code_User > 0"

        MSH.Initialize(SQL_Str2, False, "", "", "", 0)

        ' Counting from 0 in the select order, filter cells 2 and 7 are the user name and form
        ' columns, which get drop-down filters.
        MSH.Grid.FilterRow.Cells(2).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(7).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo

    End Sub
    Public Sub RENMENO_Call(ByVal Sql_str As String)
        MainName = "RENMENO_Call"
        cmdSelect.Visible = False
        Me.Width = 1000
        ' The time is built from unpadded parts, so 09:05:03 shows as "9:5:3".
        Dim SQL_Str2 = " SELECT ID_Call as [کد تماس],Code_Line as [خط],dbo.MiladiTOShamsi(Time_Call_S) as [تاریخ],LTRIM(DATEPART(hh, time_call_S)) + ':' + LTRIM(DATEPART(mi, time_call_S))+ ':' + LTRIM(DATEPART(ss, time_call_S)) as [زمان],Call_Event.Tel as [تلفن],"
        SQL_Str2 &= " dbo.Get_Name(tel) as [نام]"
        SQL_Str2 &= ",Datediff(second,time_call_S,time_call_E) as [زمان مکالمه] FROM Call_Event " & Name_tmp_G_Report & Sql_str

        ' The query yields seven columns, matching the seven widths given to Resize_Grid.
        MSH.Initialize(SQL_Str2, True, "6", "", "", 0)
        Call MSH.Resize_Grid("100,50,100,100,150,350,100", "")

    End Sub
    Public Sub RENMENO_Call_Dtl(ByVal Sql_str As String)

        MainName = "RENMENO_Call_Dtl"
        cmdSelect.Visible = False
        Me.Width = 1000
        ' IS_In values other than 0 or 1, including NULL, leave the call type column NULL.
        Dim SQL_Str2 = " SELECT ID_Call as [کد تماس],Code_Line as [خط],case IS_In When 0 then 'تماس خروجی' When 1 then 'تماس ورودی'  end as [نوع تماس],dbo.MiladiTOShamsi(Time_Call_S) as [تاریخ],LTRIM(DATEPART(hh, time_call_S)) + ':' + LTRIM(DATEPART(mi, time_call_S))+ ':' + LTRIM(DATEPART(ss, time_call_S)) as [زمان],Call_Event.Tel as [تلفن],"

        SQL_Str2 &= " dbo.Get_Name(tel) as [نام]"
        SQL_Str2 &= ",Datediff(second,time_call_S,time_call_E) as [زمان مکالمه] FROM Call_Event " & Name_tmp_G_Report & Sql_str

        ' This layout has eight columns, matching the eight widths below.
        MSH.Initialize(SQL_Str2, True, "7", "", "", 0)
        Call MSH.Resize_Grid("100,70,150,150,100,150,350,100", "")

    End Sub
End Class
