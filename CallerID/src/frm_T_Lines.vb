''' <summary>
''' Loads, edits and saves one row of the Lines table, keyed by Code_Line. The constructor stores
''' the code to edit. On load, a positive code pulls that row into the two text boxes through
''' L_data, which also sets EditMode. Otherwise txtCode is filled from RALVELIN_Data.Max_Data.
''' CmdSave_Click checks both fields, then S_Data builds an UPDATE when EditMode is set or an INSERT
''' otherwise. The dialog returns Yes only when the command reports success.
''' </summary>
Public Class frm_T_Lines
    Dim TableCode As Long
    ''' <summary>
    ''' Stays False unless L_data finds the row, so a positive TableCode with no matching row still
    ''' saves as an insert.
    ''' </summary>
    Dim EditMode As Boolean = False
    Public Sub New(ByVal TableCode As Long)
        Me.TableCode = TableCode
        InitializeComponent()
        Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then
            L_data()
        Else
            txtCode.Text = RALVELIN_Data.Max_Data(Me, "Lines", "Code_Line", 1)
        End If
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress, txtCode.KeyPress
        If sender.Name = txtCode.Name Or sender.Name = txtName.Text Then
            RALVELIN_Public.MDL_Num_Adad(e, "")
        End If
        ' Enter moves focus from code to name to Save; other keys stop here after the numeric
        ' filter.
        If e.KeyChar <> vbCr Then : Exit Sub : End If
        Select Case sender.name
            Case txtCode.Name
                txtName.Focus()
            Case txtName.Name
                CmdSave.Focus()
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtName.GotFocus, txtCode.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtName.LostFocus, txtCode.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Val gives 0 for empty or non-numeric text, so such a code fails this check.
        If Val(txtCode.Text) < 1 Then
            RALVELIN_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        End If
        If txtName.Text = "" Then
            RALVELIN_Error.EmptyError(txtName, Label2.Text, "")
            Exit Sub
        End If
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo L0

        Dim DS As New DataSet

        If Not RALVELIN_Data.Open_Data(Me, DS, "Select * from Lines Where Code_Line = " & TableCode, Nothing, "DB") Then Exit Sub
        Dim DT As DataTable
        DT = DS.Tables("DB")
        If DT.Rows.Count = 0 Then
            Exit Sub
        End If
        EditMode = True

        ' Columns are read by position, so the first two columns of Lines must be the code and the
        ' name.
        txtCode.Text = DT.Rows(0).Item(0).ToString
        txtName.Text = DT.Rows(0).Item(1).ToString

        DT = Nothing
        Exit Sub
L0:

        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean

        Dim SS As String = ""
        If EditMode Then
            SS = " Update Lines Set "
            SS = SS & "Code_Line = " & Val(txtCode.Text)
            ' Doubling single quotes keeps the name inside the SQL literal, e.g. a'b is sent as
            ' 'a''b'.
            SS = SS & ",Name_Line = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            ' Matches on the loaded TableCode, so editing txtCode changes the key: loading 5 and
            ' typing 7 sets Code_Line = 7 where Code_Line = 5.
            SS = SS & " Where Code_Line =" & TableCode
        Else
            ' Code then name; the line starts active (BGN's default).
            SS = "Insert into Lines (Code_Line, Name_Line) values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "')"
        End If
        Return RALVELIN_Data.Sql_Command(Me, SS, True, "", Nothing)
    End Function
End Class
