''' <summary>
''' A report-filter form over User_Opr rows. Each check box enables a from/to input pair (user,
''' code, date or time) or the report-kind combo, and Enter moves focus along a fixed chain that
''' skips disabled inputs. Clicking the report button turns each checked filter into an AND clause
''' and creates a temporary view with those clauses. It then opens the preview form on that view and
''' afterwards runs Del_Filde on the view name, so the view must exist before the preview is loaded.
''' </summary>
Public Class frm_ST_G_User
 
    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the form's controls already exist when the form is
        ' handed over.
        Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The combo's index is later used directly as the Noe_SU value, so this starts the filter
        ' at value 0; both dates default to MeDate, giving a one-day range.
        CMB_Report.SelectedIndex = 0
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxTCode2.KeyPress, TxTCode1.KeyPress, Z_SH1.Z_KeyLost, Z_SH2.Z_KeyLost, CMB_Report.KeyPress, Z_Date1.Z_KeyLost, Z_Date2.Z_KeyLost, MaskedTextBox1.KeyPress, MaskedTextBox2.KeyPress
        ' Every key typed in the two code boxes is handed to MDL_Num_Adad before the Enter test,
        ' not only Enter.
        If sender.name = TxTCode1.Name OrElse sender.name = TxTCode2.Name Then RALVELIN_Public.MDL_Num_Adad(e, "")
        If e.KeyChar <> Chr(Keys.Enter) Then Exit Sub
        Dim _Name As Object
        _Name = sender.Name
        ' Within each pair the first box leads to the second, and the second leads to the next
        ' check box in the chain.
        If _Name = Z_SH1.Name Then Z_SH2.Focus()
        If _Name = Z_SH2.Name Then CHB_Delete.Focus()
        If _Name = TxTCode1.Name Then TxTCode2.Focus()
        If _Name = TxTCode2.Name Then CHB_Date.Focus()
        If _Name = Z_Date1.Name Then Z_Date2.Focus()
        If _Name = Z_Date2.Name Then CHB_Saat.Focus()
        If _Name = MaskedTextBox1.Name Then MaskedTextBox2.Focus()
        If _Name = MaskedTextBox2.Name Then CHB_Noe.Focus()
        If _Name = CMB_Report.Name Then CmdReport.Focus()
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxTCode2.GotFocus, TxTCode1.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxTCode2.LostFocus, TxTCode1.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub

    ''' <summary>
    ''' Each check box toggles only its own inputs and labels; control names are distinct, so at
    ''' most one branch matches.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CHB_USER.CheckedChanged, CHB_Date.CheckedChanged, CHB_Saat.CheckedChanged, CHB_Noe.CheckedChanged, CHB_Delete.CheckedChanged
        Dim _Me As Object
        _Me = sender.name
        If _Me = CHB_USER.Name Then
            Z_SH1.Enabled = sender.Checked
            Z_SH2.Enabled = sender.Checked
            lblAz1.Enabled = sender.Checked
            lblTa1.Enabled = sender.Checked
            Exit Sub
        End If
        If _Me = CHB_Delete.Name Then
            TxTCode1.Enabled = sender.Checked
            TxTCode2.Enabled = sender.Checked
            lblAzP.Enabled = sender.Checked
            lblTaP.Enabled = sender.Checked
            Exit Sub
        End If
        If _Me = CHB_Date.Name Then
            Z_Date1.Enabled = sender.Checked
            Z_Date2.Enabled = sender.Checked
            lblAz2.Enabled = sender.Checked
            lblTa2.Enabled = sender.Checked
            Exit Sub
        End If
        If _Me = CHB_Saat.Name Then
            MaskedTextBox1.Enabled = sender.Checked
            MaskedTextBox2.Enabled = sender.Checked
            lblAz3.Enabled = sender.Checked
            lblTa3.Enabled = sender.Checked
            Exit Sub
        End If
        If _Me = CHB_Noe.Name Then
            CMB_Report.Enabled = sender.Checked
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter on a check box goes into its inputs when they are enabled, otherwise straight to the
    ''' next check box; the last box falls through to the report button.
    ''' </summary>
    Private Sub CheckBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CHB_Noe.KeyPress, CHB_USER.KeyPress, CHB_Saat.KeyPress, CHB_Date.KeyPress, CHB_Delete.KeyPress
        If e.KeyChar <> Chr(Keys.Enter) Then Exit Sub
        Dim _Me As Object
        _Me = sender.Name
        If _Me = CHB_USER.Name Then
            If Z_SH1.Enabled Then
                Z_SH1.Focus()
            Else
                CHB_Delete.Focus()
            End If
            Exit Sub
        End If
        If _Me = CHB_Delete.Name Then
            If TxTCode1.Enabled Then
                TxTCode1.Focus()
            Else
                CHB_Date.Focus()
            End If
            Exit Sub
        End If
        If _Me = CHB_Date.Name Then
            If Z_Date1.Enabled Then
                Z_Date1.Focus()
            Else
                CHB_Saat.Focus()
            End If
            Exit Sub
        End If
        If _Me = CHB_Saat.Name Then
            If MaskedTextBox1.Enabled Then
                MaskedTextBox1.Focus()
            Else
                CHB_Noe.Focus()
            End If
            Exit Sub
        End If
        If _Me = CHB_Noe.Name Then
            If CMB_Report.Enabled Then
                CMB_Report.Focus()
            Else
                CmdReport.Focus()
            End If
        End If
    End Sub

    Public Sub CmdReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdReport.Click
        Dim _Rpt, _Table_Rpt As String
        Dim _Me As Object
        _Rpt = ""
        ' Val gives 0 for non-numeric text, so these values need no quoting; IDs "12" and "30"
        ' give " AND User_Opr.Code_User Between 12 AND 30 ".
        If CHB_USER.Checked Then _Rpt &= " AND User_Opr.Code_User Between " & Val(Z_SH1.ID) & " AND " & Val(Z_SH2.ID) & " "
        If CHB_Delete.Checked Then _Rpt &= " AND User_Opr.Code_SU Between " & Val(TxTCode1.Text) & " AND " & Val(TxTCode2.Text) & " "
        ' Text values are wrapped in single quotes with any embedded quote doubled.
        If CHB_Date.Checked Then _Rpt &= " AND DTF Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "
        ' Style 14 cut to varchar(5) leaves hh:mi, which is compared as text with the mask box
        ' contents.
        If CHB_Saat.Checked Then _Rpt &= " AND CONVERT(varchar(5), Time_SU, 14) Between '" & Replace(MaskedTextBox1.Text, "'", "''") & "' AND '" & Replace(MaskedTextBox2.Text, "'", "''") & "' "
        ' The selected position itself is the stored code, so the combo item order must match the
        ' Noe_SU values.
        If CHB_Noe.Checked Then _Rpt &= " AND User_Opr.Noe_SU = " & CMB_Report.SelectedIndex
        _Table_Rpt = RALVELIN_Public.Get_TMP_Name("ST_Rpt_", False)
        _Me = sender.name
        ' The view is created only when the report button is the sender; any other sender skips
        ' creation.
        If _Me = CmdReport.Name Then
            ' The fixed Code_User > 0 condition lets every filter start with AND; with no box
            ' checked, the view holds all rows with a positive user code. If creation fails, the
            ' preview is never opened.
            If RALVELIN_Data.Sql_Command(Me, " Create View " & _Table_Rpt & " AS SELECT * From User_Opr Where Code_User > 0 " & _Rpt, True, "", Nothing) = False Then Exit Sub
        End If
        Call MDL_Form_Load(Me, New frm_Prv(_Table_Rpt, 1, "گزارش كاربران", Nothing), False, True)
        ' Runs only after MDL_Form_Load returns, once the preview has used the view.
        If RALVELIN_Data.Sql_Command(Me, " Del_Filde " & _Table_Rpt, True, "", Nothing) = False Then Exit Sub
    End Sub

End Class
