' Builds a filtered asset-custody report. It starts from a caller-supplied condition string and
' appends a range condition for each checked filter. It then creates a temporary view over
' V_Jamdar, joined to personnel, asset and item tables, and opens a preview or consumption form on
' that view. Finally it runs Del_Filde on the view name. The checkboxes only enable their inputs;
' the report handler reads them when clicked.
Imports RALVELIN.Public
Imports RALVELIN.Data
Public Class frm_G_Anbar

#Region "Form Defult Event And Property"
    Private SQL_String As String
    ''' <summary>
    ''' The stored string is appended straight after "Where V_Jamdar.Code_Personel &gt; 0", so it
    ''' must be empty or begin with a connector such as " AND".
    ''' </summary>
    Public Sub New(ByVal SQL_String As String)
        Me.SQL_String = SQL_String
        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate
        RALVELIN_Data.FillComboBox(Me, cmbDore, "Select Code_Dore from AT_Dore", False, -1)
        ' Selects the last period loaded; with no rows, Count - 1 is -1, which leaves nothing
        ' selected.
        cmbDore.SelectedIndex = cmbDore.Items.Count - 1
    End Sub
    ''' <summary>
    ''' One late-bound handler for all six filter checkboxes, dispatched by control name; each pair
    ''' of inputs and labels follows its checkbox's state.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Groh.CheckedChanged, CHB_Vaziat.CheckedChanged, CHB_Date.CheckedChanged, CHB_Contact.CheckedChanged, CHB_Shobe.CheckedChanged, CHB_Dore.CheckedChanged
        Select Case sender.name
            Case CHB_Contact.Name
                Z_Contact1.Enabled = sender.Checked
                Z_Contact2.Enabled = sender.Checked
                lblAz1.Enabled = sender.Checked
                lblTa1.Enabled = sender.Checked
            Case CHB_Date.Name
                Z_Date1.Enabled = sender.Checked
                Z_Date2.Enabled = sender.Checked
                lblAz3.Enabled = sender.Checked
                lblTa3.Enabled = sender.Checked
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
            Case CHB_Dore.Name
                cmbDore.Enabled = sender.Checked
        End Select
    End Sub

#End Region
#Region "Location And Code"
    ''' <summary>
    ''' Shared by three buttons; the sender's name later picks which report form opens on the same
    ''' view.
    ''' </summary>
    Public Sub CmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReport.Click, cmdReport_E.Click, cmdEstehlak.Click
        Dim SQL_Where As String = SQL_String, VALUES As String = ""

#Region "Add BaseOnValue"
        If CHB_Contact.Checked = True Then ' جمعدار
            ' Val turns a blank or non-numeric ID into 0, so an unset bound becomes 0 in the
            ' range.
            SQL_Where &= " AND V_Jamdar.Code_Personel Between " & Val(Z_Contact1.ID) & " AND " & Val(Z_Contact2.ID)
        End If
        If CHB_Date.Checked = True Then ' تاریخ
            ' Dates are compared as quoted text, with single quotes doubled.
            SQL_Where &= " AND V_Jamdar.Date_A Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        End If
        If CHB_Vaziat.Checked = True Then ' مرکز هزینه
            SQL_Where &= " AND V_Jamdar.Code_AT_Hazine Between " & Val(Z_Vaziat1.ID) & " AND " & Val(Z_Vaziat2.ID)
        End If
        If CHB_Shobe.Checked = True Then ' شعبه
            SQL_Where &= " AND Code_Shobe Between " & Val(Z_Shobe1.ID) & " AND " & Val(Z_Shobe2.ID)
        End If

        If CHB_Groh.Checked = True Then ' محل فیزیکی
            Dim S1 As String
            ' Only the start location's NG value is looked up.
            S1 = RALVELIN_Data.Find_Data(Me, "Select NG From AT_Makan Where Code_AT_Makan = " & Val(Z_Groh1.ID))
            If String.IsNullOrEmpty(S1) Then
                ' An unknown location adds an always-false condition, so the report comes out
                ' empty.
                SQL_Where &= " AND 1 = 0"
            Else
                ' Prefix match on NG: if S1 is "0102", LEFT(NG,4) = '0102' keeps every location
                ' whose NG starts with it.
                SQL_Where &= " AND V_Jamdar.Code_AT_Makan in(Select Code_AT_Makan From AT_Makan Where LEFT(NG," & S1.Length & ") = '" & Replace(S1, "'", "''") & "')"
            End If
        End If
        If CHB_Dore.Checked = True Then ' سال مالی
            ' The period filter is not part of the view; it is passed only to the Estehlak
            ' preview.
            VALUES = " AND Code_Dore =" & Val(cmbDore.Text)
        End If
#End Region

#Region "Add SQL"
        Dim Name_TMP As String, Sstr As String
        ' Each click gets a fresh temporary name for the view.
        Name_TMP = RALVELIN_Public.Get_TMP_Name("CR_Rpt_", False)
        Sstr = " SELECT Distinct V_Jamdar.*,dbo.Get_Name_Shobe(Code_Shobe) as Name_Shobe,Name_Amval,dbo.Get_Last_Pelak(AT_Amval.Code_Amval,Pelak) as Pelak,Date_B FROM V_Jamdar "
        Sstr &= " Inner Join AT_Personel On V_Jamdar.Code_Personel = AT_Personel.Code_Personel "
        Sstr &= " Inner Join AT_Amval On V_Jamdar.Code_Amval = AT_Amval.Code_Amval "
        Sstr &= " Inner Join AT_Kala On AT_Kala.Code_Kala = AT_Amval.Code_Kala "
        Sstr &= " Where V_Jamdar.Code_Personel > 0 "

        ' If creating the view fails, the handler exits before any form opens.
        If RALVELIN_Data.Sql_Command(Me, " Create View " & Name_TMP & " AS " & Sstr & SQL_Where, True, "", Nothing) = False Then Exit Sub
#End Region

#Region "Run Reports"
        Select Case sender.name
            Case CmdReport.Name
                MDL_Form_Load(Me, New frm_Prv(Name_TMP, frm_Prv.Noe_Prv.Jamdar, Me.Text, Nothing), False, True)
            Case cmdReport_E.Name
                MDL_Form_Load(Me, New frm_Prv(Name_TMP, frm_Prv.Noe_Prv.Estehlak, Me.Text, VALUES), False, True)
            Case cmdEstehlak.Name
                MDL_Form_Load(Me, New frm_S_Estehlak(Name_TMP, Nothing, 100), True, True)
        End Select
#End Region

        ' Runs after the chosen form is loaded and removes the temporary object by name.
        If RALVELIN_Data.Sql_Command(Me, " Del_Filde " & Name_TMP, True, "", Nothing) = False Then Exit Sub
    End Sub

#End Region

End Class
