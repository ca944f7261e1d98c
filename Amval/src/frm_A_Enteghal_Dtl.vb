''' <summary>
''' A dialog for entering or editing one detail row of the table named by TableName, identified by
''' TableCode. The constructor builds an extra filter for the Z_KH_DTL item picker from the parent
''' code, the source code and the V1_Anbar flag. Choosing an item fills the tag boxes and two
''' prices. Loading reads an existing row when TableCode is positive and turns on EditMode. Saving
''' then issues an UPDATE or INSERT, resets the form for the next entry and calls RENMENO on the
''' owner form.
''' </summary>
Public Class frm_A_Enteghal_Dtl
    Dim TableCode As Long, TableName As String
    Dim Parent_Code As Long
    Dim EditMode As Boolean = False
    Dim Z_Vorodi As Long, Z_Vorodi_2 As Long
    ''' <summary>
    ''' Passed as the third argument of dbo.Get_Estehlak; it stays 100 unless V1_Anbar is nonzero,
    ''' which sets it to 30.
    ''' </summary>
    Dim Persent_EZ As Integer = 100
    Dim Date_Enteghal As String

    Sub New(ByVal Parent_Code As Long, ByVal TableName As String, _
            ByVal TableCode As Long, ByVal Z_Vorodi As Long, _
            ByVal V1_Anbar As Long, ByVal Z_Vorodi_2 As Long, _
            ByVal V2_Anbar As Long, ByVal Date_Enteghal As String)
        Me.Parent_Code = Parent_Code
        Me.TableName = TableName
        Me.TableCode = TableCode
        Me.Z_Vorodi = Z_Vorodi
        Me.Z_Vorodi_2 = Z_Vorodi_2
        Me.Date_Enteghal = Date_Enteghal

        InitializeComponent()

        Me.Z_KH_DTL.IS_Tekrar = True


        ' With GroupBox5 hidden, Z_Change copies the old tag into txtPelak, so the new tag always
        ' equals the old one.
        If V2_Anbar = 1 Then Me.GroupBox5.Visible = False


        Dim SQL_View As String

        ' V1_Anbar picks the source view: 0 filters V_Jamdar by Code_Personel, any other value
        ' filters V_Jamdar_A by Code_Anbar.
        If V1_Anbar = 0 Then
            SQL_View = " V_Jamdar Where Code_Personel = " & Z_Vorodi
        Else
            SQL_View = " V_Jamdar_A Where Code_Anbar = " & Z_Vorodi
            Persent_EZ = 30
        End If

        ' For example, Parent_Code = 5 and Z_Vorodi = 0 hide items already used in A_Enteghal_Dtl
        ' under any other parent code, so items under parent 5 stay pickable.
        If Parent_Code > 0 Then
            If Z_Vorodi > 0 Then

                ' The UNION with this row's own Code_Amval keeps the saved item pickable while
                ' editing, even if the view no longer lists it.
                Dim Amval_Code As Long = RALVELIN_Data.Find_Data(Me, "Select Code_Amval from " & TableName & " Where ID_THE = " & TableCode)

                Me.Z_KH_DTL.SQL = " AND Code_Amval In (Select Code_Amval From " & SQL_View & _
                                  " Union Select " & Amval_Code & ")"
            Else
                Me.Z_KH_DTL.SQL = " AND Code_Amval Not IN (Select Code_Amval From A_Enteghal_Dtl Where Code_Enteghal <>" & Parent_Code & ")"
            End If

        Else
            If Z_Vorodi > 0 Then

                Me.Z_KH_DTL.SQL = " AND Code_Amval In (Select Code_Amval From " & SQL_View & ")"
            Else
                ' A new parent with no source hides every item already present in TableName.
                Me.Z_KH_DTL.SQL = " AND Code_Amval Not IN (Select Code_Amval From " & TableName & ")"
            End If

        End If

        Me.lbl_Fild_1.Text = Entehal_Filde_1
        Me.lbl_Fild_2.Text = Entehal_Filde_2
    End Sub

    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_KH_DTL.Z_Change

        Dim Code_Amval As Long = Me.Z_KH_DTL.Val_ID

        Get_Pelak(Me, TableCode, TableName, Find_Code_Shobe(Me, Z_Vorodi_2), _
                  Code_Amval, Me.txtPelak.Text, Me.txtPelak_Old.Text)
        ' Checked after Get_Pelak has run, so the copy wins over whatever Get_Pelak put in
        ' txtPelak.
        If Me.GroupBox5.Visible = False Then
            Me.txtPelak.Text = Me.txtPelak_Old.Text
        End If

        ' Val turns the returned text into a number; text that is not numeric gives 0.
        Me.Price_1.z_Price = Val(RALVELIN_Data.Find_Dual_Data(Me, "Select dbo.Get_Price_Z(" & Code_Amval & ")"))
        Me.Price_2.z_Price = Val(RALVELIN_Data.Find_Dual_Data(Me, "Select dbo.Get_Estehlak(" & Code_Amval & "," _
                                                         & "'" & Date_Enteghal & "'," & Persent_EZ & "," & Parent_Code & ")"))

    End Sub


    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only an existing row is loaded; a new entry starts empty with EditMode False.
        If TableCode > 0 Then L_data()

    End Sub
    Sub L_data()


        On Error GoTo L0

        Dim Ds As New DataSet
        Dim Dt As DataTable

        If RALVELIN_Data.Open_Data(Me, Ds, "Select Code_Amval,SN1,SN2,Pelak_N,Pelak from " & TableName & " Where ID_THE = " & TableCode, , "DB") = False Then Exit Sub
        Dt = Ds.Tables("DB")
        ' With no row, EditMode stays False, so a later save inserts.
        If Dt.Rows.Count = 0 Then Exit Sub

        EditMode = True

        Z_KH_DTL.ID = Val(Dt.Rows(0).Item("Code_Amval"))
        txtFild1.Text = Dt.Rows(0).Item("SN1").ToString
        txtFild2.Text = Dt.Rows(0).Item("SN2").ToString
        txtPelak.Text = Dt.Rows(0).Item("Pelak_N").ToString
        txtPelak_Old.Text = Dt.Rows(0).Item("Pelak").ToString


        Dt = Nothing
        Exit Sub
' Any runtime error above lands here, is shown in the error box and the method ends.
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)

    End Sub
    ''' <summary>
    ''' Returns True only when the command succeeds and the owner has been refreshed; a failed
    ''' Sql_Command returns the default False. The UPDATE leaves the Pelak column unchanged, while
    ''' the INSERT writes both Pelak_N and Pelak.
    ''' </summary>
    Private Function S_Data() As Boolean

        On Error GoTo L0
        Dim SQL As String = ""
        If EditMode = True Then

            SQL = " Update " & TableName & " Set "
            SQL = SQL & "  Code_Amval = " & Val(Z_KH_DTL.ID)
            ' Doubling single quotes keeps the typed text inside the SQL string literal.
            SQL = SQL & ", SN1 = '" & txtFild1.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ", SN2 = '" & txtFild2.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ", Pelak_N = '" & txtPelak.Text.Trim.Replace("'", "''") & "'"

            SQL = SQL & "  Where ID_THE =" & TableCode

        Else
            SQL = "Insert into " & TableName & " (Code_Amval,SN1,SN2,Pelak_N,Pelak) values("
            SQL = SQL & " " & Val(Z_KH_DTL.ID)
            SQL = SQL & ", '" & txtFild1.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ", '" & txtFild2.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ", '" & txtPelak.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ", '" & txtPelak_Old.Text.Trim.Replace("'", "''") & "'"
            SQL = SQL & ")"

        End If

        If RALVELIN_Data.Sql_Command(Me, SQL) = False Then Exit Function

        ' Runs only after a successful command; resetting TableCode and EditMode makes the next
        ' save insert a new row instead of overwriting this one.
        Empty()

        ' Late bound: the owner form must expose RENMENO, or this call raises an error.
        Dim MyRENMENO As Object = Me.Owner
        MyRENMENO.RENMENO()

        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function


    Private Sub Empty()
        Z_KH_DTL.Clear()
        txtFild1.Clear()
        txtFild2.Clear()

        TableCode = 0
        EditMode = False

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' Saves only when the picker validates; the result of S_Data is ignored and focus returns
        ' to the picker for the next entry.
        If Z_KH_DTL.Check_Validate = False Then Exit Sub
        S_Data()
        Z_KH_DTL.Focus()
    End Sub

    Private Sub CMD_Pelak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_Pelak.Click
        List_Pelak_Amval(Me, Z_KH_DTL.Val_ID)
    End Sub
End Class
