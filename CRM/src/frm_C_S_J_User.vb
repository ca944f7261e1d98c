' Edits a user, a choice from the COM_Fori list and a free text in a dialog that trades data with
' its caller through public fields. The caller can set xID, xFori and xMatn before showing the
' form, and Load copies them into the controls when xID is positive. Save checks the required
' inputs, copies the control values back into the fields and returns DialogResult.Yes so the
' caller can read them. Pressing Enter moves focus from user to list to text to Save.
Imports RALVELIN.Tools
Imports RALVELIN.Public

Public Class frm_C_S_J_User
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Closes without setting DialogResult to Yes, so the caller's fields are left unchanged.
        Me.Dispose()
    End Sub
    Private Sub frmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Index 1 is the default for a new entry; L_data overrides it with xFori when editing.
        COM_Fori.SelectedIndex = 1

        If xID > 0 Then L_data()

    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' The user is checked before the text, and only the first empty one is reported. Save then
        ' stops and the dialog stays open.
        If Z_Users.Text = "" Then
            Call RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "")
            Exit Sub
        ElseIf txtAdd.Text = "" Then
            Call RALVELIN_Error.EmptyError(txtAdd, Label1.Text, "")
            Exit Sub
        End If

        Call S_Data()
    End Sub
    ''' <summary>
    ''' The Z_Users control joins this Enter chain through its Z_KeyLost event, not KeyPress.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles COM_Fori.KeyPress, Z_Users.Z_KeyLost, txtAdd.KeyPress

        Dim mas As Object = sender.name
        If e.KeyChar = Chr(13) Then
            Select Case sender.name
                Case Z_Users.Name
                    Call MouseKeybord.Focus_(COM_Fori)
                Case COM_Fori.Name
                    Call MouseKeybord.Focus_(txtAdd)
                Case txtAdd.Name
                    Call MouseKeybord.Focus_(CmdSave)
            End Select
        End If
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.Enter
        Call Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.Leave
        Call Mdl_LostFocus(sender, True)
    End Sub
    Public xID As Long
    Public xLozom As String
    Public xMatn As String
    Public xName As String
    Public xFori As Integer
    Public Sub L_data()
        On Error GoTo L0

        Z_Users.ID = xID
        COM_Fori.SelectedIndex = xFori
        txtAdd.Text = xMatn

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Public TableCode As String
    Public TableName As String
    Private Function S_Data() As Boolean
        On Error GoTo L0
        ' xLozom keeps the list's display text and xFori keeps its index.
        xID = Val(Z_Users.ID)
        xName = Z_Users.Text
        xLozom = COM_Fori.Text
        xFori = COM_Fori.SelectedIndex
        xMatn = txtAdd.Text.Trim
        ' On a modal dialog this closes the form and tells the caller to read the fields.
        Me.DialogResult = DialogResult.Yes

        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
End Class
