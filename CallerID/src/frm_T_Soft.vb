''' <summary>
''' Lets the user view and replace the query behind the List_Tel database view. On load, L_data
''' reads the view's stored definition from syscomments, strips the CREATE header and shows the rest
''' in txtName. On save, S_Data sends ALTER VIEW with the edited text, and the dialog closes with
''' Yes only when that command succeeds.
''' </summary>
Public Class frm_T_Soft

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call L_data()

    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.GotFocus
        Call Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.LostFocus
        Call Mdl_LostFocus(sender, True)
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If txtName.Text = "" Then
            RALVELIN_Error.EmptyError(txtName, "SQL", "")
            Exit Sub
        End If

        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub

    Sub L_data()
        On Error GoTo L0

        Dim DS As New DataSet
        ' When Open_Data returns False, the text box is left unchanged.
        If RALVELIN_Data.Open_Data(Me, DS, "SELECT text FROM syscomments Where ID = (SELECT id from sysobjects Where name= 'List_Tel')", Nothing, "DB") = False Then Exit Sub
        With DS.Tables("DB")
            If .Rows.Count() = 0 Then Exit Sub
            ' Only the first row is used, and Replace is case-sensitive, so the header is stripped
            ' only on an exact match including CRLF.
            txtName.Text = Replace(.Rows(0).Item(0).ToString(), "CREATE View List_Tel as " & Chr(13) & Chr(10), "")
        End With
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        Dim Com As String = ""
        ' This prefix mirrors the header L_data strips, so the box holds only the query body.
        Com &= "Alter View List_Tel as " & Chr(13) & Chr(10) & txtName.Text.Trim()

        S_Data = RALVELIN_Data.Sql_Command(Me, Com, True, "", Nothing)
    End Function

End Class
