''' <summary>
''' Edits or creates one AT_Forosh row. The key passed to the constructor decides the mode: a
''' positive key loads that row in L_data, and any other key asks Max_Data for the next code. Saving
''' checks the code and name boxes first. S_Data then builds an UPDATE or an INSERT based on
''' EditMode, and a successful command closes the dialog with Yes.
''' </summary>
Public Class frm_T_Forosh
#Region "Declare "

    Dim TableCode As Long
    ''' <summary>
    ''' Only L_data sets this, and only when the row exists, so a positive key with no matching row
    ''' still saves as an insert.
    ''' </summary>
    Dim EditMode As Boolean = False
#End Region

#Region "Sub New"
    Public Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode
        InitializeComponent()
    End Sub
#End Region

#Region "Event Form"
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.TableCode > 0 Then
            Me.L_data()
        Else
            Me.txtCode.Text = RALVELIN_Data.Max_Data(Me, "AT_Forosh", "Code_Forosh", 1)
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not Me.txtCode.Check_Validate(Nothing) Then Exit Sub
        If Not Me.txtName.Check_Validate(Nothing) Then Exit Sub
        If Me.S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
#End Region

#Region "Load && Save Data"

    Public Sub L_data()
        On Error GoTo L0
        Dim DB As New DataSet
        If Not RALVELIN_Data.Open_Data(Me, DB, "Select * from AT_Forosh Where Code_Forosh = " & Me.TableCode, , "DB") Then
            Exit Sub
        End If
        Dim TB As DataTable = DB.Tables("DB")
        If TB.Rows.Count = 0 Then
            Exit Sub
        Else
            Me.EditMode = True
            ' Columns are read by position (0 code, 1 name, 2 account), so the table's column
            ' order must not change.
            Me.txtCode.Text = TB.Rows(0).Item(0).ToString
            Me.txtName.Text = TB.Rows(0).Item(1).ToString
            Me.Z_ACC1.ID = TB.Rows(0).Item(2).ToString
            User_Info1.Z_Load(TB.Rows(0).Item("Code_User"))
        End If
        TB = Nothing
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    Private Function S_Data() As Boolean
        Dim strSQL As String = ""
        If Me.EditMode Then
            strSQL = " Update AT_Forosh Set "
            strSQL = strSQL & "Code_Forosh = " & Me.txtCode.Z_Val
            ' Doubling single quotes keeps the name inside the SQL string literal.
            strSQL = strSQL & ",Name_Forosh = '" & Me.txtName.Text.Trim.Replace("'", "''") & "'"
            strSQL = strSQL & ",ACC_M = '" & Replace(CStr(Me.Z_ACC1.ID), "'", "''") & "'"
            strSQL = strSQL & ",Code_User =" & RALVELIN_User.z_User.Code_User
            strSQL = strSQL & ",Date_Update = Getdate()"
            ' The WHERE clause uses the loaded key, so the code itself can be changed to a new
            ' value.
            strSQL = strSQL & " Where Code_Forosh =" & Me.TableCode
        Else
            ' There is no column list, so the values must follow the table's column order, ending
            ' with the date and a literal 1.
            strSQL = "Insert into AT_Forosh values(" & Me.txtCode.Z_Val
            strSQL = strSQL & ",'" & Me.txtName.Text.Trim.Replace("'", "''") & "'"
            strSQL = strSQL & ",'" & Replace(CStr(Me.Z_ACC1.ID), "'", "''") & "'"
            strSQL = strSQL & ", " & RALVELIN_User.z_User.Code_User
            strSQL = strSQL & ",Getdate(),1)"
        End If

        Return RALVELIN_Data.Sql_Command(Me, strSQL, True, "", Nothing)
    End Function

#End Region

End Class
