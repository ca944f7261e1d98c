''' <summary>
''' Edits one AT_Anbar record in a dialog. A positive TableCode given to the constructor loads that
''' row, and saving then updates it. Zero or less proposes the next free code and saves by insert.
''' Loading fills the code, the name and five account selectors by column position. Saving first
''' validates code and name, then runs one SQL statement. It returns DialogResult.Yes only when that
''' command succeeds.
''' </summary>
Public Class frm_T_Anbar
    Dim TableCode As Long
    ''' <summary>
    ''' Set only after a matching row is found, so a missing row is saved as an insert.
    ''' </summary>
    Dim EditMode As Boolean = False

    Public Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Anbar", "Code_Anbar", 1)
        End If
    End Sub

    Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not txtCode.Check_Validate Then Exit Sub
        If Not txtName.Check_Validate Then Exit Sub
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet
        Dim Dt As DataTable

        If Not RALVELIN_Data.Open_Data(Me, ds, "Select * from AT_Anbar Where Code_Anbar = " & TableCode, Nothing, "DB") Then Exit Sub
        Dt = ds.Tables("DB")
        ' With no row, the fields stay blank and EditMode stays False.
        If Dt.Rows.Count = 0 Then Exit Sub

        EditMode = True
        txtCode.Text = Dt.Rows(0).Item(0).ToString
        txtName.Text = Dt.Rows(0).Item(1).ToString

        Z_ACC1.ID = Dt.Rows(0).Item(2).ToString
        Z_ACC2.ID = Dt.Rows(0).Item(3).ToString
        Z_ACC3.ID = Dt.Rows(0).Item(4).ToString
        Z_ACC4.ID = Dt.Rows(0).Item(5).ToString
        Z_ACC5.ID = Dt.Rows(0).Item(6).ToString

        ' Code_User is read by name rather than position, and any failure jumps to the handler at
        ' L0.
        User_Info1.Z_Load(CLng(Dt.Rows(0)("Code_User")))
        Dt = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data() As Boolean
        Dim Sql As String = ""


        If EditMode Then
            Sql = " Update AT_Anbar Set "
            Sql &= "Code_Anbar = " & txtCode.Z_Val
            Sql &= ",Name_Anbar = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",ACC_M = '" & Z_ACC1.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_E = '" & Z_ACC2.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_A = '" & Z_ACC3.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_T = '" & Z_ACC4.ID.Replace("'", "''") & "'"
            Sql &= ",ACC_F = '" & Z_ACC5.ID.Replace("'", "''") & "'"
            Sql &= ",Code_User =" & RALVELIN_User.z_User.Code_User
            Sql &= ",Date_Update = Getdate()"
            ' The Where clause uses the constructor's TableCode, so the update can change the
            ' record's own code.
            Sql &= " Where Code_Anbar =" & TableCode

        Else
            Sql = "Insert into AT_Anbar values(" & txtCode.Z_Val
            Sql &= ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC1.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC2.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC3.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC4.ID.Replace("'", "''") & "'"
            Sql &= ",'" & Z_ACC5.ID.Replace("'", "''") & "'"
            Sql &= ", " & RALVELIN_User.z_User.Code_User
            ' Values are positional: code, name, five accounts, user, update date, then a constant
            ' 1.
            Sql &= ",Getdate(),1)"
        End If
        Return RALVELIN_Data.Sql_Command(Me, Sql)
    End Function

End Class
