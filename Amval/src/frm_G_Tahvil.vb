''' <summary>
''' Lets the user narrow a handover report by ranges of contact, service, date, detail, serial,
''' status, branch and location group. Each filter group is switched on by its checkbox.
''' CmdReport_Click appends an AND clause to the base condition from the constructor for each
''' checked group, and for the transfer choice in COM_Fori. It wraps the whole SELECT in a view
''' under a generated name. That name is handed to a preview or document form, and is then passed to
''' a Del_Filde command.
''' </summary>
Public Class frm_G_Tahvil
    Dim SQL_String As String
    ''' <summary>
    ''' SQL_String is appended straight after "Where A_Tahvil.Code_Tahvil &gt; 0", so it must be
    ''' empty or begin with a clause such as " AND ...".
    ''' </summary>
    Sub New(ByVal SQL_String As String)
        Me.SQL_String = SQL_String
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both ends of the date range start at the same day, so enabling the date filter alone
        ' gives a single-day report.
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate

        ' Index 0 adds no transfer condition, because the report's Select Case only acts on 1 and
        ' 2.
        COM_Fori.SelectedIndex = 0
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Contact.CheckedChanged, CHB_Date.CheckedChanged, CHB_Khadamat.CheckedChanged, CHB_DTL.CheckedChanged, CHB_Price.CheckedChanged, CHB_Groh.CheckedChanged, CHB_Vaziat.CheckedChanged, CHB_Shobe.CheckedChanged
        ' One handler serves every filter checkbox: the sender's name picks the pair of range
        ' inputs and their two labels to enable or disable with it.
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
            Case CHB_Groh.Name
                Z_Groh1.Enabled = sender.Checked
                Z_Groh2.Enabled = sender.Checked
                lblAz_Groh.Enabled = sender.Checked
                lblTa_Groh.Enabled = sender.Checked
            Case CHB_Vaziat.Name
                Z_Vaziat1.Enabled = sender.Checked
                Z_Vaziat2.Enabled = sender.Checked
                lblAz_Vaziat.Enabled = sender.Checked
                lblTa_Vaziat.Enabled = sender.Checked
            Case CHB_Shobe.Name
                Z_Shobe1.Enabled = sender.Checked
                Z_Shobe2.Enabled = sender.Checked
                lblAz_Shobe.Enabled = sender.Checked
                lblTa_Shobe.Enabled = sender.Checked
        End Select
    End Sub

    Sub CmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Dim SQL_Query As String = SQL_String
        Dim TMP_Name, SelectSql, Namegh As String

        ' Val turns a non-numeric ID into 0 and reads only the leading digits, so "12a" becomes
        ' 12.
        If CHB_Contact.Checked Then SQL_Query = SQL_Query & " AND A_Tahvil." & Z_Contact1.Name_Code & " Between " & Val(Z_Contact1.ID) & " AND " & Val(Z_Contact2.ID)
        If CHB_Khadamat.Checked Then SQL_Query = SQL_Query & " AND A_Tahvil." & Z_Khadamat1.Name_Code & " Between " & Val(Z_Khadamat1.ID) & " AND " & Val(Z_Khadamat2.ID)
        ' The dates are compared as quoted text, with single quotes doubled so a quote in the box
        ' cannot end the literal.
        If CHB_Date.Checked Then SQL_Query = SQL_Query & " AND A_Tahvil.Date_Tahvil Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        If CHB_DTL.Checked Then SQL_Query = SQL_Query & " AND A_Tahvil." & Z_KH_DTL1.Name_Code & " Between " & Val(Z_KH_DTL1.ID) & " AND " & Val(Z_KH_DTL2.ID)
        If CHB_Price.Checked Then SQL_Query = SQL_Query & " AND A_Tahvil.SN_Tahvil Between '" & Val(z_Price1.Text) & "' AND '" & Val(z_Price2.Text) & "'"
        If CHB_Vaziat.Checked Then SQL_Query = SQL_Query & " AND A_Tahvil.Code_AT_Hazine Between " & Val(Z_Vaziat1.ID) & " AND " & Val(Z_Vaziat2.ID)
        If CHB_Shobe.Checked Then SQL_Query = SQL_Query & " AND Code_Shobe Between " & Val(Z_Shobe1.ID) & " AND " & Val(Z_Shobe2.ID)
        If CHB_Groh.Checked Then
            ' Only the first group's NG value is looked up, and it becomes a prefix for matching
            ' locations.
            Namegh = MdlsPoblic.RALVELIN_Data.Find_Data(Me, "Select NG From AT_Makan Where Code_AT_Makan = " & Val(Z_Groh1.ID))
            If String.IsNullOrEmpty(Namegh) Then
                ' A missing or empty NG adds a clause that is always false, so the report comes
                ' back empty instead of unfiltered.
                SQL_Query &= " AND 1 = 0"
            Else
                ' For example, an NG of "0102" yields LEFT(NG,4) = '0102', which matches that
                ' location and every location whose NG starts with it.
                SQL_Query = SQL_Query & " AND A_Tahvil.Code_AT_Makan in(Select Code_AT_Makan From AT_Makan Where LEFT(NG," & Namegh.Length & ") = '" & Replace(Namegh, "'", "''") & "')"
            End If
        End If

        Select Case COM_Fori.SelectedIndex
            Case 1
                ' Option 1 keeps items that have no row in A_Enteghal_Dtl, and option 2 below
                ' keeps only items that do.
                SQL_Query &= " AND A_Tahvil_DTL.Code_Amval Not In(Select Code_Amval From A_Enteghal_Dtl)"
            Case 2
                SQL_Query &= " AND A_Tahvil_DTL.Code_Amval In(Select Code_Amval From A_Enteghal_Dtl)"
        End Select

        ' One generated name serves as the view name, the data source of the opened form, and the
        ' argument to Del_Filde.
        TMP_Name = MdlsPoblic.RALVELIN_Public.Get_TMP_Name("CR_Rpt_", False)

        ' Distinct removes duplicate detail rows that the joins through personnel, asset and goods
        ' tables could repeat.
        SelectSql = " SELECT Distinct A_Tahvil_DTL.*,dbo.Get_Name_Shobe(Code_Shobe) as Name_Shobe,Date_Tahvil,SN_Tahvil,Code_AT_Hazine,Code_Anbar,Sharh_Tahvil,A_Tahvil.Code_Personel,Code_AT_Makan,Matn_Tahvil,Price_Kol,A_Tahvil.Level_U,A_Tahvil.Code_User,A_Tahvil.Date_Update FROM A_Tahvil "
        SelectSql &= " Inner Join AT_Personel On A_Tahvil.Code_Personel = AT_Personel.Code_Personel "
        SelectSql &= " Inner Join A_Tahvil_DTL On A_Tahvil.Code_Tahvil = A_Tahvil_DTL.Code_Tahvil "
        SelectSql &= " Inner Join AT_Amval On A_Tahvil_DTL.Code_Amval = AT_Amval.Code_Amval"
        SelectSql &= " Inner Join AT_Kala On AT_Kala.Code_Kala = AT_Amval.Code_Kala"
        SelectSql &= " Where A_Tahvil.Code_Tahvil > 0 "

        ' If the view cannot be created, the handler stops before any form is opened.
        If Not RALVELIN_Data.Sql_Command(Me, " Create View " & TMP_Name & " AS " & SelectSql & SQL_Query, True, "", Nothing) Then Exit Sub

        ' A sender named CmdReport opens the preview, and any other sender opens the document
        ' form, titled with today's date.
        If sender.name = CmdReport.Name Then
            MDL_Form_Load(Me, New frm_Prv(TMP_Name, frm_Prv.Noe_Prv.Tahvil, Me.Text, Nothing), False, True)
        Else
            MDL_Form_Load(Me, New frm_Sanad(TMP_Name, Z_SH.Noe_RENMENO.A_Tahvil, Me.Text, "", "سند تحویل اموال مورخه " & MeDate), True, True)
        End If

        ' The result of this command does not change what the handler does.
        If Not RALVELIN_Data.Sql_Command(Me, " Del_Filde " & TMP_Name, True, "", Nothing) Then
        End If
    End Sub
End Class
