' Builds a report or chart of rows from Call_Event that match the criteria the user has switched
' on. Each check box enables its own input controls, and the click handler turns every checked
' criterion into an AND clause on one WHERE string. That string defines a temporary view. The
' report button passes the filter to frm_Prv, while the chart button builds a second view over the
' first for MDL_Chart_Load. Each view name is passed to Del_Filde after use.
Imports RALVELIN.Tools

Public Class frm_G_Contact

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Call Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

#Region "F"

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate
        CMB_Noe.SelectedIndex = 0
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHB_Tabaghe.CheckedChanged, CHB_Contact.CheckedChanged, CHB_Date.CheckedChanged, CHB_Vahed.CheckedChanged, CHB_Reval.CheckedChanged
        ' Late-bound dispatch on the sender's name, so each box's Checked state is copied onto
        ' only its own inputs.
        Select Case sender.name
            Case CHB_Contact.Name
                Z_Contact1.Enabled = sender.Checked
            Case CHB_Date.Name
                Z_Date1.Enabled = sender.Checked
                Z_Date2.Enabled = sender.Checked
                lblAz3.Enabled = sender.Checked
                lblTa3.Enabled = sender.Checked
            Case CHB_Tabaghe.Name
                txtLine1.Enabled = sender.Checked
                txtLine2.Enabled = sender.Checked
                lblaz10.Enabled = sender.Checked
                lblTa10.Enabled = sender.Checked
            Case CHB_Vahed.Name
                txtTime1.Enabled = sender.Checked
                txtTime2.Enabled = sender.Checked
                lblaz11.Enabled = sender.Checked
                lblTa11.Enabled = sender.Checked
            Case CHB_Reval.Name
                CMB_Noe.Enabled = sender.Checked
        End Select
    End Sub


    Public Sub CmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Chart.Click, CmdReport.Click
        ' The always-true base clause lets every criterion begin with AND; with only the date box
        ' checked, the result is " Where ID_Call > 0  AND dbo.MiladiTOShamsi(Time_Call_S) Between
        ' '…' AND '…' ".
        Dim Filter = " Where ID_Call > 0 "
        If CHB_Contact.Checked = True Then
            ' Val gives 0 for an empty or non-numeric contact ID.
            Filter = Filter & " AND  Tel in (Select Tel From List_Tel Where Code_T = " & Val(Z_Contact1.ID) & ")"
        End If
        If CHB_Date.Checked = True Then
            ' Quotes are doubled so the date text stays inside the SQL literal, and the comparison
            ' is on the converted date as text.
            Filter = Filter & " AND dbo.MiladiTOShamsi(Time_Call_S) Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        End If
        If CHB_Tabaghe.Checked = True Then
            Filter = Filter & " AND Code_Line Between " & Val(txtLine1.Text) & " AND " & Val(txtLine2.Text)
        End If

        If CHB_Vahed.Checked = True Then
            ' Call length in seconds, inclusive; for example, 30 and 120 keep calls lasting from
            ' 30 to 120 seconds.
            Filter = Filter & " AND Datediff(second,time_call_S,time_call_E) Between " & Val(txtTime1.Text) & " AND " & Val(txtTime2.Text)
        End If
        If CHB_Reval.Checked = True Then
            ' The combo's index is used directly as the IS_In value, where 0 is outgoing and 1 is
            ' incoming, as the chart labels show.
            Filter = Filter & " AND IS_In = " & CMB_Noe.SelectedIndex
        End If

        Dim NameTable0 As String = RALVELIN_Public.Get_TMP_Name("C_Rpt_", False)
        Dim SQLCreat As String = " Create View " & NameTable0 & " AS  SELECT * FROM Call_Event " & Filter

        ' If the first view cannot be created, the handler stops before anything else is created.
        If RALVELIN_Data.Sql_Command(Me, SQLCreat, True, "", Nothing) = False Then Exit Sub

        If sender.name = Me.CmdReport.Name Then
            MDL_Form_Load(Me, New frm_Prv(Filter, 16, Me.Text, Nothing), False, True)
        Else
            Dim NameTable As String = RALVELIN_Public.Get_TMP_Name("C_Rpt_", False)
            Dim SQL As String = " Create View " & NameTable & " AS" + _
            " Select Datediff(second,time_call_S,time_call_E) as Price,dbo.MiladiTOShamsi(Time_Call_S) as Date_Chart"
            SQL = SQL & ",case IS_In When 0 then 'تماس خروجی' When 1 then 'تماس ورودی'  end as [نوع تماس] "
            SQL = SQL & ",dbo.MiladiTOShamsi(Time_Call_S) as [تاریخ]"
            ' The chart view reads from the filtered view, so the filter is written only once.
            SQL = SQL & "From " & NameTable0 & " "

            If RALVELIN_Data.Sql_Command(Me, SQL, True, "", Nothing) = False Then
                Call RALVELIN_Data.Sql_Command(Me, " Del_Filde " & NameTable0, True, "", Nothing)
                Exit Sub
            End If

            MDL_Chart_Load(Me, NameTable, False, "تماس")

            If RALVELIN_Data.Sql_Command(Me, " Del_Filde " & NameTable, True, "", Nothing) = False Then
                Call RALVELIN_Data.Sql_Command(Me, " Del_Filde " & NameTable0, True, "", Nothing)
                Exit Sub
            End If
        End If

        ' This cleanup runs after either button's path succeeds.
        Call RALVELIN_Data.Sql_Command(Me, " Del_Filde " & NameTable0, True, "", Nothing)

    End Sub

#End Region

End Class
