Public Class frm_S_Estehlak
    Dim Tmp_K_G_Report As String
    Dim xPercent As Integer
    Dim Condition As String
    ''' <summary>
    ''' Takes the temp table name to select assets from, an optional extra filter appended raw after
    ''' the year test (so it must begin with its own connector such as " AND ..."), and the
    ''' depreciation percent, which defaults to 100.
    ''' </summary>
    Public Sub New(ByVal Tmp_K_G_Report As String, Optional ByVal Condition As String = Nothing, Optional ByVal xPercent As Integer = 100)
        Me.xPercent = xPercent
        Me.Tmp_K_G_Report = Tmp_K_G_Report
        Me.Condition = Condition
        Me.InitializeComponent()
        ' Runs after InitializeComponent and before Load, so the grid already has a connection
        ' when the first combo selection triggers RENMENO.
        MSH.xCon = RALVELIN_Data.Con
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        RALVELIN_Data.FillComboBox(Me, cmbDore, "Select Code_Dore from AT_Dore", False, -1)
        ' Selecting the last period raises SelectedIndexChanged, which loads the grid on open.
        cmbDore.SelectedIndex = cmbDore.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Builds the period's closing date from the combo text: "1402" gives "1402/12/01", while a
    ''' shorter code such as "02" is prefixed with 13 to give "1302/12/01".
    ''' </summary>
    Private Function Get_Date_Estehlak() As String
        If Len(cmbDore.Text) = 4 Then
            Return cmbDore.Text & "/12/01"
        Else
            Return "13" & cmbDore.Text & "/12/01"
        End If
    End Function
    Sub RENMENO()
        Dim xWhere As String = ""
        ' VB compares a Nothing string as empty, so an empty Condition also skips the filter.
        If Condition <> Nothing Then
            ' Keeps assets whose Date_F year is at most the period year, e.g. "1402" taken from
            ' "1402/12/01".
            xWhere = " AND left(Date_F,4) <= '" & Get_Date_Estehlak().Substring(0, 4) & "'" & Condition & ""
        End If

        Dim Sql As String
        Sql = "Select cast(1 as bit) as [انتخاب],Code_Amval as [کد اموال],Name_Amval as [عنوان],Price_First as [قیمت خرید],dbo.Get_Price_END(Code_Amval) as [آخرین قیمت], ltrim(Omr_Amval) + ':'+ ltrim(Omr_Mah) " & _
           " as [عمر مفید],Price_ES as [حد استهلاک]"
        ' The book value column repeats both function calls with the same date and percent as the
        ' amount column, so the two stay consistent.
        Sql = Sql & ",dbo.Get_Estehlak(Code_Amval,'" & Get_Date_Estehlak() & "'," & xPercent & ",0) as [مبلغ استهلاک],dbo.Get_Price_END(Code_Amval) + dbo.Get_Estehlak(Code_Amval,'" & Get_Date_Estehlak() & "'," & xPercent & ",0) as [ارزش دفتری] from AT_Amval" & _
                " Where Price_First > 0 AND Code_Amval in (Select Code_Amval From " & Tmp_K_G_Report & " Where Code_Amval>0 " & xWhere & ")"

        ' Assets already depreciated in this or any later year are left out, so saved rows drop
        ' off when RENMENO reruns.
        Sql = Sql & " AND Code_Amval Not In (Select Code_Amval From A_Estehlak Where Code_Dore >= " & Val(cmbDore.Text) & " )"

        MSH.Initialize(Sql, True, "3,4,5,6", "7,8", "", -1, Nothing, "")
        MSH.Resize_Grid("50,70,200,100,100,70,70,120,120", "")
        ' Column 0 is the cast(1 as bit) column, so every row starts ticked and the user unticks
        ' the assets to skip.
        MSH.Columns(0).ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
        MSH.ReadOnly(0) = False
        MSH.Columns(0).ActAsSelector = True
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The result is dropped straight into an IN (...) list, so it must be comma-separated
        ' codes; with nothing ticked the save stops here.
        Dim xCheck As String = MSH.GetCheckedInGrid("کد اموال", 0)
        If xCheck = Nothing Then Exit Sub
        If CmdSave.Visible = False Then Exit Sub
        If RALVELIN_Error.MDL_MsgBox("استهلاک محاسبه و ذخیره شود؟", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Question, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.Normal) <> MsgBoxResult.Yes Then Exit Sub

        Dim Sql_Estehlak = " insert into A_Estehlak (Date_Estehlak ,Code_Dore ,Code_Amval ,Price_Estehlak ,Code_User ,Date_Update ,BGN ,Code_S) "
        ' The amount uses the same date and percent as the grid; the entry carries that date, from
        ' which the next period's depreciation is counted.
        Sql_Estehlak = Sql_Estehlak & " Select '" & Get_Date_Estehlak() & "'," & Val(cmbDore.Text) & ",Code_Amval,dbo.Get_Estehlak(Code_Amval,'" & Get_Date_Estehlak() & "'," & xPercent & ",0)," & RALVELIN_User.z_User.Code_User & ",getdate(),1,null" & _
                    " From AT_Amval " & _
                    " Where Price_First > 0 " & _
                    " AND Code_Amval in (" & xCheck & ")"

        ' The grid reloads only when the insert succeeds; on failure the ticks and rows stay as
        ' they were.
        If RALVELIN_Data.Sql_Command(Me, Sql_Estehlak, True, "", Nothing) = True Then
            RALVELIN_Error.MDL_MsgBox("محاسبه و ذخیره استهلاک با موفقیت انجام شد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Information, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.Normal)
            RENMENO()
        End If

    End Sub


    Private Sub cmbDore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDore.SelectedIndexChanged
        RENMENO()
    End Sub
End Class
