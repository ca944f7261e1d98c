' A dialog that edits one contact entry: a user in Z_Users, a choice in COM_Fori and free text in
' txtAdd. The caller presets the public x fields, and loading fills the controls from them when
' xID is above zero. Saving copies the control values back into those fields and sets DialogResult
' to Yes, so the caller reads the results from the fields after the dialog closes.
Imports RALVELIN.Data

Public Class frm_C_J_Contact

    Public TableCode As String
    Public TableName As String

    ''' <summary>
    ''' The caller sets these before showing the form, and S_Data overwrites them on save.
    ''' </summary>
    Public xID As Long
    Public xLozom As String
    Public xMatn As String
    Public xName As String

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Closes without copying the controls back, so the fields keep the caller's values.
        Me.Dispose()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Sub New()

        ' InitializeComponent Call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent Call.

    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Defaults to the second item; L_data may then replace the text.
        COM_Fori.SelectedIndex = 1
        If xID > 0 Then L_data()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_Users.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "")
        Else
            S_Data()
        End If

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles COM_Fori.KeyPress, Z_Users.Z_KeyLost, txtAdd.KeyPress
        Dim se As Object = sender.Name
        ' Chr(13) is Enter, which steps focus through Z_Users, COM_Fori, txtAdd and then CmdSave.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case Z_Users.Name
                    Focus_(COM_Fori)
                Case COM_Fori.Name
                    Focus_(txtAdd)

                Case txtAdd.Name
                    Focus_(CmdSave)

            End Select
        End If
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.Enter
        Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.Leave
        Mdl_LostFocus(sender, True)
    End Sub

    Sub L_data()
        On Error GoTo L0

        Z_Users.ID = xID
        COM_Fori.Text = xLozom
        txtAdd.Text = xMatn

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0

        ' Val yields 0 when the ID does not start with digits.
        xID = Val(Z_Users.ID)
        xName = Z_Users.Text

        xLozom = COM_Fori.Text
        xMatn = txtAdd.Text.Trim

        S_Data = True
        ' On error this line is skipped, so DialogResult is not Yes and the function returns its
        ' default False.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Exit Function
L0:

        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

End Class
