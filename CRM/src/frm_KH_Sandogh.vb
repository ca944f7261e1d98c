' Edits one KH_Sandogh row with a code and a name. The caller passes the row key to the
' constructor; Frm_Load then either loads that row, which sets EditMode, or pre-fills a code for a
' new row. CmdSave_Click validates both boxes before S_Data builds an UPDATE or INSERT. On success
' S_Data sets DialogResult to Yes, so the calling form can tell that a save happened.
Imports RALVELIN.Data
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class frm_KH_Sandogh
    Public TableCode As Long
    Public EditMode As Boolean = False
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''' <summary>
    ''' The key is stored before InitializeComponent so Frm_Load can read it. A value of 0 or less
    ''' means a new row.
    ''' </summary>
    Public Sub New(TableCode As Long)
        Me.TableCode = TableCode
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            ' For a new row, the code box is filled from a Max_Data call on the KH_Sandogh table's
            ' Code_SN column.
            txtCode.Text = CType(RALVELIN_Data.Max_Data(Me, "KH_Sandogh", "Code_SN", 1), String)
        End If
    End Sub
    Public Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        ' Val returns 0 for text that is not numeric, so "abc" fails this check just as an empty
        ' box does.
        If Val(txtCode.Text) < 1 Then
            RALVELIN_Error.EmptyError(txtCode, Label1.Text, "")
        ElseIf txtName.Text = "" Then
            RALVELIN_Error.EmptyError(txtName, Label2.Text, "")
        Else
            S_Data()
            txtCode.Focus()
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet, DR As SqlDataAdapter = Nothing
        ' If the open fails or finds no row, EditMode stays False and a later save inserts instead
        ' of updating.
        If Not RALVELIN_Data.Open_Data(Me, DS, "Select * from KH_Sandogh Where Code_SN = " & TableCode, DR, "DB") = True Then Exit Sub
        Dim DT As DataTable = DS.Tables("DB") : If DT.Rows.Count = 0 Then Exit Sub
        EditMode = True
        With DT
            ' Columns are read by position, with 0 as the code and 1 as the name, the same order
            ' the INSERT writes.
            txtCode.Text = .Rows(0).Item(0).ToString
            txtName.Text = .Rows(0).Item(1).ToString
        End With
        DT = Nothing
        Exit Sub
L0:     RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL As String = ""
        If EditMode Then
            SQL = " Update KH_Sandogh Set "
            ' Code_SN itself can change here; the WHERE clause still matches the row by the
            ' original TableCode.
            SQL &= "Code_SN = " & Val(txtCode.Text)
            SQL &= ",Name_SN = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            SQL &= ",BGN =  " & 1
            SQL &= " Where Code_SN =" & TableCode
        Else
            ' The positional VALUES list writes code, name and then 1, the same value the UPDATE
            ' puts in BGN.
            SQL = "Insert into KH_Sandogh values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            SQL &= "," & 1 & ")"
        End If
        ' A failed command leaves the function's default return of False and does not set
        ' DialogResult.
        If Not RALVELIN_Data.Sql_Command(Me, SQL, True, "", Nothing) Then Exit Function
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:     RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    Private Sub TextBox_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress
        Select Case sender.Name
            Case txtCode.Name
                RALVELIN_Public.MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus from the code box to the name box, then to the save button.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case txtCode.Name
                    txtName.Focus()
                Case txtName.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
    Private Sub TextBox_GotFocus(sender As Object, e As System.EventArgs) Handles txtCode.GotFocus, txtName.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(sender As Object, e As System.EventArgs) Handles txtCode.LostFocus, txtName.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
End Class
