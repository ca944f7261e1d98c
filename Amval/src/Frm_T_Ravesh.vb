''' <summary>
''' Edits one AT_Ravesh record. The constructor takes its code, the Load handler either loads that
''' row or proposes a new code, and the save button validates the fields and writes the row back.
''' Five radio buttons pick a type number from 0 to 4, which L_data and S_Data map in opposite
''' directions. The type also decides whether txtVahed is shown, validated and given a unit label.
''' EditMode, set only when L_data finds the row, makes S_Data issue an UPDATE instead of an INSERT.
''' </summary>
Public Class frm_T_Ravesh

    ''' <summary>
    ''' Code of the record to edit, where zero or less means a new record. It stays the key of the
    ''' UPDATE even if the user changes txtCode.
    ''' </summary>
    Dim TableCode As Long
    Dim EditMode As Boolean = False

    Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' A positive code loads the existing row; otherwise txtCode is filled from
        ' RALVELIN_Data.Max_Data over the Code_Ravesh column of AT_Ravesh.
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Ravesh", "Code_Ravesh", 1)
        End If

    End Sub

    ''' <summary>
    ''' Types 4, 2 and 3 show txtVahed with a unit label, while types 1 and 0 hide it and clear the
    ''' label. The field keeps its text when hidden, so S_Data still saves that value.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_No.CheckedChanged, RB_Most.CheckedChanged, RB_Sabet.CheckedChanged, RB_Nozol.CheckedChanged, RB_Sood.CheckedChanged

        If RB_Most.Checked Or RB_No.Checked Then
            txtVahed.Visible = False : lblVahed.Text = ""
        End If

        If RB_Sabet.Checked Then
            txtVahed.Visible = True : lblVahed.Text = "ریال"
        End If

        If RB_Nozol.Checked Then
            txtVahed.Visible = True : lblVahed.Text = "درصد"
        End If

        If RB_Sood.Checked Then
            txtVahed.Visible = True : lblVahed.Text = "درصد"
        End If


    End Sub

    Private Sub RadioButton3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RB_No.KeyPress, RB_Most.KeyPress, RB_Nozol.KeyPress, RB_Sood.KeyPress
        ' Enter walks focus through the type buttons, jumping to txtVahed when the pressed button
        ' is checked; RB_No hands focus to the save button.
        If e.KeyChar = Chr(13) Then
            Select Case sender.name
                Case RB_Most.Name
                    If sender.Checked = True Then
                        txtVahed.Focus()
                    Else
                    End If
                    RB_Nozol.Focus()
                Case RB_Nozol.Name
                    If sender.Checked = True Then
                        txtVahed.Focus()
                    Else
                        RB_Sood.Focus()
                    End If
                Case RB_Sood.Name
                    If sender.Checked = True Then
                        txtVahed.Focus()
                    Else
                        RB_No.Focus()
                    End If
                Case RB_No.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub

    Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        If Not txtName.Check_Validate(Nothing) Then Exit Sub
        ' txtVahed is validated only for the types that display it.
        If RB_Sabet.Checked Or RB_Nozol.Checked Or RB_Sood.Checked Then
            If Not txtVahed.Check_Validate(Nothing) Then Exit Sub
        End If

        If S_Data() = True Then
            ' Setting DialogResult closes a form shown with ShowDialog and tells the caller the
            ' record was saved.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If

    End Sub

    Sub L_data()
        On Error GoTo L0

        Dim Ds As New DataSet
        With RALVELIN_Data
            If .Open_Data(Me, Ds, "Select * from AT_Ravesh Where Code_Ravesh = " & TableCode, , "DB") = False Then Exit Sub
        End With
        Dim Dt As DataTable = Ds.Tables("DB")
        If Dt.Rows.Count = 0 Then
            Exit Sub
        End If
        ' EditMode is set only after a row is found, so a missing code leaves the form blank and
        ' saving inserts a new row.
        EditMode = True
        txtCode.Text = Dt.Rows(0)("Code_Ravesh")
        txtName.Text = Dt.Rows(0)("Name_Ravesh")
        txtVahed.Text = Dt.Rows(0)("Vahed_Ravesh")
        ' Maps the stored type to a button, the reverse of S_Data; for example, 2 checks RB_Nozol
        ' and is saved back as 2.
        Select Case Dt.Rows(0)("Noe_Ravesh")
            Case 0
                RB_No.Checked = True
            Case 1
                RB_Most.Checked = True
            Case 2
                RB_Nozol.Checked = True
            Case 3
                RB_Sood.Checked = True
            Case 4
                RB_Sabet.Checked = True
        End Select
        Dt = Nothing
        Exit Sub
' Runtime errors above, such as converting a null column, land here.
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True)
    End Sub

    Private Function S_Data() As Boolean
        Dim Str As String = ""
        Dim Noe As Integer
        If RB_Most.Checked = True Then Noe = 1
        If RB_Nozol.Checked = True Then Noe = 2
        If RB_Sood.Checked = True Then Noe = 3
        ' If no button is checked, Noe keeps its default of 0.
        If RB_No.Checked = True Then Noe = 0
        If RB_Sabet.Checked = True Then Noe = 4

        If EditMode = True Then
            Str = "  Update AT_Ravesh Set "
            Str &= " Code_Ravesh = " & txtCode.Z_Val()
            Str &= ",Name_Ravesh = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            Str &= ",Noe_Ravesh = " & Noe
            ' Val turns an empty txtVahed into 0 and reads only the leading number, so "12a" gives
            ' 12.
            Str &= ",Vahed_Ravesh = " & Val(txtVahed.Text)
            Str &= ",Date_Update = getdate()"
            ' Matches on the original TableCode, so this statement can also change the record's
            ' own code.
            Str &= " Where Code_Ravesh =" & TableCode
        Else
            Str = "Insert into AT_Ravesh (Code_Ravesh ,Name_Ravesh ,Noe_Ravesh ,Vahed_Ravesh ,BGN ,Date_Update" &
            " ) values(" & txtCode.Z_Val() & ",'" & txtName.Text.Trim.Replace("'", "''") & "'," & Noe & "," & Val(txtVahed.Text)
            Str &= ",1,getdate())"
        End If
        With RALVELIN_Data
            ' On failure the function returns False, so CmdSave_Click leaves the dialog open.
            If .Sql_Command(Me, Str, True, "", Nothing) = False Then Exit Function
        End With
        Return True
    End Function

End Class
