' A dialog form adds or edits one AT_Shobe row, chosen by the code passed to the constructor. On
' load, a positive code makes L_data read that row into the text boxes and the five account
' pickers, and switches the form to edit mode. Otherwise the code box is prefilled from Max_Data
' over Code_Shobe. Saving validates code and name, then S_Data builds an UPDATE or an INSERT
' depending on EditMode and runs it, and the dialog closes with Yes on success.
Imports System.Data.SqlClient
Imports RALVELIN.Tools.Mdls
Imports RALVELIN.Error.languages
Imports RALVELIN.HardLock.lic

Public Class frm_T_Shobe

    ''' <summary>
    ''' Key of the row to edit; zero or less means a new row.
    ''' </summary>
    Dim TableCode As Long
    ''' <summary>
    ''' Set only when L_data finds the row, and it decides whether S_Data updates or inserts.
    ''' </summary>
    Dim EditMode As Boolean = False


    Public Sub New(ByVal TableCode As Long)

        Me.TableCode = TableCode

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Shobe", "Code_Shobe", 1)
        End If
    End Sub


    Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If txtCode.Check_Validate() = False Then Exit Sub
        If txtName.Check_Validate() = False Then Exit Sub
        If S_Data() = True Then Me.DialogResult = DialogResult.Yes

    End Sub


    Public Sub L_data()
        On Error GoTo L0
        Dim MY_DATA As New DataSet
        If RALVELIN_Data.Open_Data(Me, MY_DATA, "Select * from AT_Shobe Where Code_Shobe = " & TableCode, , "DB") = False Then Exit Sub
        Dim TB As DataTable = MY_DATA.Tables("DB")
        ' If no row matches, EditMode stays False, so saving inserts a new row instead.
        If TB.Rows.Count = 0 Then
            Exit Sub
        End If
        EditMode = True
        ' Columns are read by position: code, name, then the five account IDs in the same order as
        ' the INSERT values.
        txtCode.Text = TB.Rows(0).Item(0).ToString
        txtName.Text = TB.Rows(0).Item(1).ToString
        Z_ACC1.ID = TB.Rows(0).Item(2).ToString
        Z_ACC2.ID = TB.Rows(0).Item(3).ToString
        Z_ACC3.ID = TB.Rows(0).Item(4).ToString
        Z_ACC4.ID = TB.Rows(0).Item(5).ToString
        Z_ACC5.ID = TB.Rows(0).Item(6).ToString
        User_Info1.Z_Load(TB.Rows(0).Item("Code_User"))
        TB = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)

    End Sub

    Private Function S_Data() As Boolean

        Dim Str As String = ""
        If EditMode = True Then
            Str = " Update AT_Shobe Set "
            ' The WHERE clause uses the original TableCode, so the code itself can be changed;
            ' single quotes are doubled in each text value.
            Str &= "Code_Shobe = " & txtCode.Z_Val
            Str &= ",Name_Shobe = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            Str &= ",ACC_M = '" & Z_ACC1.ID.Replace("'", "''") & "'"
            Str &= ",ACC_E = '" & Z_ACC2.ID.Replace("'", "''") & "'"
            Str &= ",ACC_A = '" & Z_ACC3.ID.Replace("'", "''") & "'"
            Str &= ",ACC_T = '" & Z_ACC4.ID.Replace("'", "''") & "'"
            Str &= ",ACC_F = '" & Z_ACC5.ID.Replace("'", "''") & "'"
            Str &= ",Code_User =" & RALVELIN_User.z_User.Code_User
            Str &= ",Date_Update = Getdate()"
            Str &= " Where Code_Shobe =" & TableCode
        Else
            ' The INSERT is positional, so the values must follow the table's column order, with
            ' the trailing 1 filling the last column.
            Str = "Insert into AT_Shobe values(" & txtCode.Z_Val
            Str &= ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            Str &= ",'" & Z_ACC1.ID.Replace("'", "''") & "'"
            Str &= ",'" & Z_ACC2.ID.Replace("'", "''") & "'"
            Str &= ",'" & Z_ACC3.ID.Replace("'", "''") & "'"
            Str &= ",'" & Z_ACC4.ID.Replace("'", "''") & "'"
            Str &= ",'" & Z_ACC5.ID.Replace("'", "''") & "'"
            Str &= ", " & RALVELIN_User.z_User.Code_User
            Str &= ",Getdate(),1)"
        End If
        ' CmdSave_Click uses this result to decide whether to close the dialog.
        Return RALVELIN_Data.Sql_Command(Me, Str)


    End Function


End Class
