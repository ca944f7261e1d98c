' Edits one AT_Hesab record. When TableCode is positive, the form loads that row into the code
' box, the name box and eight account pickers; otherwise it proposes a new code from Max_Data. On
' save, both boxes must validate, and then S_Data builds either an UPDATE or an INSERT statement
' from the controls. DialogResult is set to Yes only when that command reports success. EditMode
' is set only after a row is actually loaded, so it decides which statement is built.
Imports RALVELIN.Tools

Public Class frm_T_Hesab
    Dim TableCode As Long

    Sub New(ByVal TableCode As Long)

        Me.TableCode = TableCode
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' If the row is missing or loading fails, EditMode stays False, so a later save inserts
    ''' instead of updating.
    ''' </summary>
    Dim EditMode As Boolean = False
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            Call L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Hesab", "Code_Hesab", 1)
        End If
    End Sub
    Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not txtCode.Check_Validate Then Exit Sub
        If Not txtName.Check_Validate Then Exit Sub
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Sub L_data()

        On Error GoTo L0

        Dim rs As New DataSet
        If RALVELIN_Data.Open_Data(Me, rs, "Select * from AT_Hesab Where Code_Hesab = " & TableCode, , "DB") = False Then Exit Sub
        With rs.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            txtCode.Text = .Rows(0).Item(0).ToString
            txtName.Text = .Rows(0).Item(1).ToString

            ' Columns 0–6 are read by position (code, name, five accounts). The last three are
            ' read by name because in column order they come after the user, date and constant
            ' columns that the insert writes.
            Z_ACC1.ID = .Rows(0).Item(2).ToString
            Z_ACC2.ID = .Rows(0).Item(3).ToString
            Z_ACC3.ID = .Rows(0).Item(4).ToString
            Z_ACC4.ID = .Rows(0).Item(5).ToString
            Z_ACC5.ID = .Rows(0).Item(6).ToString

            Z_ACC6.ID = .Rows(0).Item("ACC_D").ToString
            Z_ACC7.ID = .Rows(0).Item("ACC_H").ToString
            Z_ACC8.ID = .Rows(0).Item("ACC_Z").ToString

        End With

        Exit Sub
' Any error in the load jumps here and is reported with a label built from the form's caption.
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)

    End Sub

    Private Function S_Data() As Boolean
        Dim Sql As String = ""
        If EditMode Then
            Sql = " Update AT_Hesab Set "
            Sql = Sql & "Code_Hesab = " & txtCode.Z_Val
            ' Quotes are doubled so that apostrophes in names stay inside the SQL literal.
            Sql = Sql & ",Name_Hesab = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",ACC_M = '" & Z_ACC1.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_E = '" & Z_ACC2.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_A = '" & Z_ACC3.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_T = '" & Z_ACC4.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_F = '" & Z_ACC5.ID.Replace("'", "''") & "'"

            Sql &= ",ACC_D = '" & Z_ACC6.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_H = '" & Z_ACC7.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_Z = '" & Z_ACC8.ID.Replace("'", "''") & "'"

            Sql = Sql & ",Code_User =" & RALVELIN_User.z_User.Code_User
            Sql = Sql & ",Date_Update = Getdate()"
            ' The Where clause uses the loaded TableCode, so the row's code can be changed from
            ' the text box.
            Sql = Sql & " Where Code_Hesab =" & TableCode
        Else
            ' The insert names no columns, so the values must follow the table's column order
            ' exactly.
            Sql = "Insert into AT_Hesab values(" & txtCode.Z_Val
            Sql = Sql & ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC1.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC2.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC3.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC4.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC5.ID.Replace("'", "''") & "'"

            Sql = Sql & ", " & RALVELIN_User.z_User.Code_User
            Sql = Sql & ",Getdate(),1"

            Sql &= ",'" & Z_ACC6.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC7.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC8.ID.Replace("'", "''") & "'"

            Sql = Sql & ")"
        End If

        ' CmdSave sets DialogResult only when this returns True.
        Return RALVELIN_Data.Sql_Command(Me, Sql)

    End Function

End Class
