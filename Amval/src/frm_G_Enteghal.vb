''' <summary>
''' A filter dialog that builds a report over asset transfer records (A_Enteghal joined to their
''' detail rows, personnel, assets and goods). The caller passes a base condition to the
''' constructor. Each ticked checkbox enables its from/to inputs and adds one range condition when
''' the report is run. CmdReport_Click saves the combined query as a view under a generated
''' temporary name. It then opens either a preview form or a voucher form on that view, and finally
''' runs Del_Filde with the view name.
''' </summary>
Public Class frm_G_Enteghal
    ''' <summary>
    ''' Condition text appended directly after "Where A_Enteghal.Code_Enteghal &gt; 0", so it must
    ''' be empty or start with an operator such as " AND ".
    ''' </summary>
    Dim SQL_String As String

    Public Sub New(ByVal SQL_String As String)

        Me.SQL_String = SQL_String
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both date bounds start at MeDate, so turning on the date filter without edits selects a
        ' single day.
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CHB_Contact.CheckedChanged, CHB_Date.CheckedChanged, CHB_Khadamat.CheckedChanged, CHB_Person.CheckedChanged, CHB_Price.CheckedChanged, CHB_Groh.CheckedChanged, CHB_Vaziat.CheckedChanged, CHB_Shobe.CheckedChanged
        ' The sender is late-bound and matched by name; checking a box enables its pair of range
        ' inputs and their labels, and unchecking disables them again.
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
            Case CHB_Person.Name
                Z_Person1.Enabled = sender.Checked
                Z_Person2.Enabled = sender.Checked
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

    Public Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Dim StrReport As String
        ' Every checked filter below is appended as " AND ...", extending the caller's base
        ' condition in the order shown.
        StrReport = SQL_String
        If CHB_Contact.Checked = True Then
            ' Val turns a non-numeric ID into 0, so an empty picker gives a bound of 0; the column
            ' name comes from the picker's Name_Code plus "_V".
            StrReport = StrReport & " AND A_Enteghal." & Z_Contact1.Name_Code & "_V Between " & Val(Z_Contact1.ID) & " AND " & Val(Z_Contact2.ID)
        End If
        If CHB_Khadamat.Checked = True Then
            StrReport = StrReport & " AND A_Enteghal." & Z_Khadamat1.Name_Code & " Between " & Val(Z_Khadamat1.ID) & " AND " & Val(Z_Khadamat2.ID)
        End If
        If CHB_Date.Checked = True Then
            ' Dates are compared as quoted text, with any single quote doubled so the literal
            ' stays closed.
            StrReport = StrReport & " AND A_Enteghal.Date_Enteghal Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        End If
        If CHB_Person.Checked = True Then
            StrReport = StrReport & " AND A_Enteghal." & Z_Person1.Name_Code & " Between " & Val(Z_Person1.ID) & " AND " & Val(Z_Person2.ID)
        End If
        If CHB_Price.Checked = True Then
            ' Both bounds are numbers from Val but are wrapped in quotes, e.g. "12abc" becomes
            ' '12'.
            StrReport = StrReport & " AND A_Enteghal.SN_Enteghal Between '" & Val(z_Price1.Text) & "' AND '" & Val(z_Price2.Text) & "'"
        End If
        If CHB_Vaziat.Checked = True Then
            StrReport = StrReport & " AND A_Enteghal.Code_AT_Hazine Between " & Val(Z_Vaziat1.ID) & " AND " & Val(Z_Vaziat2.ID)
        End If
        If CHB_Shobe.Checked = True Then
            ' Code_Shobe is left unqualified, so it resolves against whichever joined table
            ' carries that column.
            StrReport = StrReport & " AND " & "Code_Shobe" & " Between " & Val(Z_Shobe1.ID) & " AND " & Val(Z_Shobe2.ID)
        End If
        If CHB_Groh.Checked Then
            Dim NG As String = RALVELIN_Data.Find_Data(Me, "Select NG From AT_Makan Where Code_AT_Makan = " & Val(Z_Groh1.ID))
            If String.IsNullOrEmpty(NG) Then
                ' When no NG value is found for the chosen group, 1 = 0 makes the result empty
                ' rather than unfiltered.
                StrReport &= " AND 1 = 0"
            Else
                ' Prefix match on NG: for NG "0102", LEFT(NG,4) = '0102' keeps places with NG 0102
                ' or 010203.
                StrReport = StrReport & " AND A_Enteghal.Code_AT_Makan in(Select Code_AT_Makan From AT_Makan Where LEFT(" & "NG," & NG.Length & ") = '" & Replace(NG, "'", "''") & "')"
            End If
        End If
        ' Temporary object name built with the "CR_Rpt_" prefix; it names the view created below.
        Dim StrDelete As String = RALVELIN_Public.Get_TMP_Name("CR_Rpt_", False)
        Dim strsql As String = " SELECT Distinct A_Enteghal_DTL.*,dbo.Get_Name_Shobe(Code_Shobe) as Name_Shobe,Date_Enteghal,SN_Enteghal,Code_AT_Hazine,Sharh_Enteghal,A_Enteghal.Code_Personel_V,A_Enteghal.Code_Personel,Code_AT_Makan,Matn_Enteghal,A_Enteghal.Level_U,A_Enteghal.Code_User,A_Enteghal.Date_Update FROM A_Enteghal "
        strsql = strsql & " Inner Join AT_Personel On A_Enteghal.Code_Personel = AT_Personel.Code_Personel "
        strsql = strsql & " Inner Join A_Enteghal_DTL On A_Enteghal.Code_Enteghal = A_Enteghal_DTL.Code_Enteghal "
        strsql = strsql & " Inner Join AT_Amval On A_Enteghal_DTL.Code_Amval = AT_Amval.Code_Amval"
        strsql = strsql & " Inner Join AT_Kala On AT_Kala.Code_Kala = AT_Amval.Code_Kala"
        strsql = strsql & " Where A_Enteghal.Code_Enteghal > 0 "
        ' If creating the view fails, the method stops here and no report form is opened.
        If Not RALVELIN_Data.Sql_Command(Me, " Create View " & StrDelete & " AS " & strsql & StrReport, True, "", Nothing) Then
            Exit Sub
        End If

        ' A click on CmdReport opens the preview form; any other sender opens the voucher form,
        ' titled with MeDate.
        If sender.name = CmdReport.Name Then
            MDL_Form_Load(Me, New frm_Prv(StrDelete, frm_Prv.Noe_Prv.Enteghal, Me.Text, Nothing), False, True)
        Else
            MDL_Form_Load(Me, New frm_Sanad(StrDelete, 5, Me.Text, "", "سند انتقال اموال مورخه " & MeDate), True, True)
        End If
        ' Runs after MDL_Form_Load returns, passing the view name; its result is not acted on.
        If Not RALVELIN_Data.Sql_Command(Me, " Del_Filde " & StrDelete, True, "", Nothing) Then
        End If
    End Sub
End Class
