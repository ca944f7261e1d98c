''' <summary>
''' The form creates or edits one row of the R_Note table. On load it fills in the current user and
''' date and can take a preset from TableName. If TableCode is positive it calls L_data, which reads
''' that row and turns EditMode on. Save checks the user and text fields, then calls S_Data. S_Data
''' writes an UPDATE when EditMode is set, or an INSERT otherwise, then raises a save event with the
''' note code. Callers set TableCode and TableName before the form loads.
''' </summary>
Public Class frm_C_Note

    Public TableCode As String
    Public TableName As String
    Dim EditMode As Boolean = False


    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Dispose()
    End Sub
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Passing False hides CmdSave, so the form opens without any way to save.
    ''' </summary>
    Public Sub New(Optional ByVal isSave As Boolean = True)
        InitializeComponent()

        CmdSave.Visible = isSave
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'تعاريف اوليه فرم
        COM_Fori.SelectedIndex = 0
        COM_Mahr.SelectedIndex = 0

        Z_Users.ID = RALVELIN_User.z_User.Code_User
        Z_Date1.Text = MeDate
        Z_Time1.Reset()

        If TableName <> Nothing Then
            ' A 10-character value starting with "13" goes into the date box; for example
            ' "1399/01/15" fills Z_Date1, while "Call back" becomes the note text.
            If Mid(TableName, 1, 2) = "13" And Len(TableName) = 10 Then
                Z_Date1.Text = TableName
            Else
                txtMatn.Text = TableName
            End If
        End If

        ' A positive code loads that note for editing; otherwise the form stays in insert mode.
        If TableCode > 0 Then L_data()

    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' Only the user and the note text are required; date, time and the two combos always carry
        ' values from load.
        If Z_Users.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "")
            Exit Sub
        End If
        If txtMatn.Text = "" Then
            RALVELIN_Error.EmptyError(txtMatn, Label3.Text, "")
            Exit Sub
        End If

        S_Data()

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Users.Z_KeyLost, Z_Date1.Z_KeyLost, Z_Time1.Z_KeyLost, txtMatn.KeyPress, COM_Mahr.KeyPress, COM_Fori.KeyPress
        sender.Name
        ' Enter moves focus along Users, Date, Time, text, or Mahr, Fori, text; the text box ends
        ' the chain.
        If e.KeyChar <> Chr(13) Then Exit Sub

        Select Case sender.Name
            Case Z_Users.Name : Focus_(Z_Date1)
            Case Z_Date1.Name : Focus_(Z_Time1)
            Case Z_Time1.Name : Focus_(txtMatn)


            Case COM_Mahr.Name : Focus_(COM_Fori)
            Case COM_Fori.Name : Focus_(txtMatn)

            Case txtMatn.Name

        End Select
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtMatn.Enter
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtMatn.Leave
        Mdl_LostFocus(sender, True)
    End Sub

    Public Sub L_data()

        On Error GoTo L0
        Dim Ds As New DataSet, Dt As DataTable

        ' If the query fails or finds no row, EditMode stays False, so a later save inserts a new
        ' note instead of updating.
        If RALVELIN_Data.Open_Data(Me, Ds, "Select * from R_Note Where Code_Note = " & Val(TableCode), Nothing, "DB") = False Then Exit Sub

        Dt = Ds.Tables("DB")
        If Dt.Rows.Count = 0 Then Exit Sub


        EditMode = True

        Z_Users.ID = Dt.Rows(0).Item("Code_User")
        Z_Date1.Text = Dt.Rows(0)(2).ToString
        Z_Time1.Text = Dt.Rows(0)(3).ToString

        ' Fields are read by column position, so this depends on the column order of R_Note:
        ' Security_Note (4), then Fori_Note (5), as S_Data writes them.
        COM_Mahr.SelectedIndex = Dt.Rows(0)(4).ToString
        COM_Fori.SelectedIndex = Dt.Rows(0)(5).ToString

        txtMatn.Text = Dt.Rows(0)(6).ToString


        Dt = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim S As String = ""
        ' Date and time are combined and formatted for the SQL Cast; for example 3 March 2024 at
        ' 14:05 becomes "3/3/2024 14:05".
        Dim DateQ As String = Format(RALVELIN_Date.Mdl_Date_To_Miladi(Z_Date1.Text, Z_Time1.Text), "M/d/yyyy HH:mm")

        If EditMode Then
            S = " Update R_Note Set "

            S = S & " Code_User=" & Val(Z_Users.ID)
            ' Single quotes are doubled so the text stays inside the SQL string literal.
            S = S & ",Date_Note='" & Z_Date1.Text.Replace("'", "''") & "'"
            S = S & ",Time_Note = Cast('" & DateQ & "' as datetime)"
            S = S & ",Security_Note=" & COM_Mahr.SelectedIndex
            S = S & ",Fori_Note=" & COM_Fori.SelectedIndex
            S = S & ",Matn_Note='" & txtMatn.Text.Trim.Replace("'", "''") & "'"

            S = S & ",Code_User_Note=" & RALVELIN_User.z_User.Code_User
            S = S & ",Date_Note_S='" & MeDate & "'"
            ' Updating a note resets Is_Read to 0 and BGN to 1, the same values an insert writes.
            S = S & ",Is_Read = 0"
            S = S & ",BGN = 1"


            S = S & " Where Code_Note =" & Val(TableCode)
        Else
            S = "Insert into R_Note  (Code_User, Date_Note, Time_Note, Security_Note, Fori_Note, Matn_Note, Code_User_Note,Date_Note_S, BGN,Is_Read,BGS) values("

            S = S & " " & Val(Z_Users.ID)
            S = S & ",'" & Z_Date1.Text.Replace("'", "''") & "'"
            S = S & ", Cast('" & DateQ & "' as datetime)"
            S = S & "," & COM_Mahr.SelectedIndex
            S = S & "," & COM_Fori.SelectedIndex
            S = S & ",'" & txtMatn.Text.Trim.Replace("'", "''") & "'"

            S = S & "," & RALVELIN_User.z_User.Code_User
            S = S & ",'" & MeDate & "'"
            ' These three values follow the column list order BGN, Is_Read, BGS.
            S = S & ",1,0,1"
            S = S & ")"
        End If

        If RALVELIN_Data.Sql_Command(Me, S, True, "", Nothing) = False Then Return False

        ' On insert, the code is taken as one less than what Max_Data returns for Code_Note.
        Code_Note_T = If(EditMode, Val(TableCode), RALVELIN_Data.Max_Data(Me, "R_Note", "Code_Note", 1) - 1)

        Event_Save(Me, Event_Class.Event_Type.Note, Code_Note_T)

        ' DialogResult Yes tells the caller the save succeeded.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Return True
L0:
        ' After an error is reported, the function returns its default value, False.
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")

    End Function

End Class
