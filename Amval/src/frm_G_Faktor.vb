''' <summary>
''' Lets the user narrow a base SQL condition given to the constructor with optional range and combo
''' filters, then creates a temporarily named database view over AT_Faktor joined to AT_Faktor_DTL,
''' AT_Amval and AT_Kala. The constructor stores the base condition, Load sets combo and date
''' defaults, and the checkbox handler enables each filter's input pair. The shared click handler
''' appends every active filter, creates the view, and opens either a preview or an Estehlak form on
''' it. It then runs Del_Filde with the view's name.
''' </summary>
Public Class frm_G_Faktor
    ''' <summary>
    ''' Appended directly after the view's fixed "Where AT_Faktor.Code_F &gt; 0", so it must be
    ''' empty or begin with an AND-style condition.
    ''' </summary>
    Dim SQL_String As String
    Sub New(ByVal SQL_String As String)
        Me.SQL_String = SQL_String
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub


    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 means no filter, because the click handler adds the Level_U and IS_MAL
        ' conditions only for indexes above 0.
        COM_Fori.SelectedIndex = 0
        COM_Mahr.SelectedIndex = 0
        ' Both date bounds start equal, so enabling the date filter without edits matches that
        ' single date.
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate

    End Sub
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHB_Khadamat.CheckedChanged, CHB_Date.CheckedChanged, CHB_DTL.CheckedChanged, CHB_Price.CheckedChanged, CHB_Contact.CheckedChanged, CHB_Ghabz.CheckedChanged
        ' Dispatches on the checkbox's name. Each checkbox enables or disables its two bound
        ' inputs and their labels together.
        Select Case sender.name
            Case CHB_Contact.Name
                Z_Contact1.Enabled = sender.Checked
                Z_Contact2.Enabled = sender.Checked
                lblAz1.Enabled = sender.Checked
                lblTa1.Enabled = sender.Checked
            Case CHB_Khadamat.Name
                Z_Khadamat1.Enabled = sender.Checked
                Z_Khadamat2.Enabled = sender.Checked
                lblAz_KH.Enabled = sender.Checked
                lblTa_KH.Enabled = sender.Checked
            Case CHB_Date.Name
                Z_Date1.Enabled = sender.Checked
                Z_Date2.Enabled = sender.Checked
                lblAz3.Enabled = sender.Checked
                lblTa3.Enabled = sender.Checked
            Case CHB_DTL.Name
                Z_KH_DTL1.Enabled = sender.Checked
                Z_KH_DTL2.Enabled = sender.Checked
                lblAz4.Enabled = sender.Checked
                lblTa4.Enabled = sender.Checked
            Case CHB_Price.Name
                z_Price1.Enabled = sender.Checked
                z_Price2.Enabled = sender.Checked
                lblaz_PR.Enabled = sender.Checked
                lblTa_PR.Enabled = sender.Checked
            Case CHB_Ghabz.Name
                txtGhabz_1.Enabled = sender.Checked
                txtGhabz_2.Enabled = sender.Checked
                lblaz_Ghabz.Enabled = sender.Checked
                lblTa_Ghabz.Enabled = sender.Checked
        End Select
    End Sub

    ''' <summary>
    ''' Both buttons share the query building. The sender's name picks which form receives the view.
    ''' </summary>
    Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click, cmdEstehlak.Click
        Dim _SQL_Query As String = SQL_String
        If CHB_Contact.Checked Then
            ' Val reads leading digits and yields 0 for none, e.g. "12a" gives 12 and "" gives 0.
            ' Between is inclusive, so a lower bound above the upper one matches no rows.
            _SQL_Query = _SQL_Query & " AND AT_Faktor." & Z_Contact1.Name_Code & " Between " & Val(Z_Contact1.ID) & " AND " & Val(Z_Contact2.ID)
        End If
        If CHB_Khadamat.Checked Then
            _SQL_Query = _SQL_Query & " AND AT_Faktor." & Z_Khadamat1.Name_Code & " Between " & Val(Z_Khadamat1.ID) & " AND " & Val(Z_Khadamat2.ID)
        End If
        If CHB_Date.Checked Then
            ' Doubling quotes keeps any apostrophe in the date text inside the SQL literal.
            _SQL_Query = _SQL_Query & " AND AT_Faktor.Date_F Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        End If
        If CHB_DTL.Checked Then
            _SQL_Query = _SQL_Query & " AND AT_Faktor." & Z_KH_DTL1.Name_Code & " Between " & Val(Z_KH_DTL1.ID) & " AND " & Val(Z_KH_DTL2.ID)
        End If
        If CHB_Price.Checked Then
            _SQL_Query = _SQL_Query & " AND AT_Faktor.Price_Kol Between " & z_Price1.Z_Val() & " AND " & z_Price2.Z_Val()
        End If
        If CHB_Ghabz.Checked Then
            _SQL_Query = _SQL_Query & " AND AT_Faktor.Ghabz_F Between " & txtGhabz_1.Z_Val() & " AND " & txtGhabz_2.Z_Val()
        End If
        ' The selected index itself is the compared value, e.g. index 2 adds "Level_U = 2".
        If COM_Fori.SelectedIndex > 0 Then
            _SQL_Query = _SQL_Query & " AND AT_Faktor.Level_U = " & COM_Fori.SelectedIndex
        End If
        If COM_Mahr.SelectedIndex > 0 Then
            _SQL_Query = _SQL_Query & " AND AT_Faktor.IS_MAL = " & COM_Mahr.SelectedIndex
        End If
        Dim _Tabele_Name As String = RALVELIN_Public.Get_TMP_Name("CR_Rpt_", False)

        ' The inner joins keep only detail rows whose Code_Amval and Code_Kala have matching rows,
        ' even though only AT_Faktor and detail columns are selected.
        Dim _SQL_View As String = " SELECT Distinct AT_Faktor_DTL.*,Date_F,SN_F,Code_Forosh,Code_Anbar,Sharh_F,Takhfif_F,Price_Kol," & _
                "IS_Mal,Price_Mal,Price_Avarez,AT_Faktor.Code_User,AT_Faktor.Date_Update,Dore,Ghabz_F,AT_Faktor.Level_U FROM AT_Faktor "
        _SQL_View &= " Inner Join AT_Faktor_DTL On AT_Faktor.Code_F = AT_Faktor_DTL.Code_F "
        _SQL_View &= " Inner Join AT_Amval On AT_Faktor_DTL.Code_Amval = AT_Amval.Code_Amval"
        _SQL_View &= " Inner Join AT_Kala On AT_Kala.Code_Kala = AT_Amval.Code_Kala"
        _SQL_View &= " Where AT_Faktor.Code_F > 0 "
        ' If creating the view fails, no form opens and Del_Filde is not run.
        If Not RALVELIN_Data.Sql_Command(Me, " Create View " & _Tabele_Name & " AS " & _SQL_View & _SQL_Query, True) Then
            Exit Sub
        End If
        Select Case sender.name
            Case CmdReport.Name
                subMain.MDL_Form_Load(Me, New frm_Prv(_Tabele_Name, frm_Prv.Noe_Prv.Faktor, Me.Text), False, True)
            Case cmdEstehlak.Name
                subMain.MDL_Form_Load(Me, New frm_S_Estehlak(_Tabele_Name, " AND dbo.Get_Vaziat(Code_Amval,0) ='انبار'", 30), True, True)
        End Select
        ' Runs for either button once the form-loading call returns.
        RALVELIN_Data.Sql_Command(Me, " Del_Filde " & _Tabele_Name, True)

    End Sub


End Class
