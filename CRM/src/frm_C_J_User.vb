' A dialog that edits one user entry: a user in Z_Users, a choice in COM_Fori and free text in
' txtAdd. The caller fills the public fields before showing it, and a positive xID loads them into
' the controls on Load. Save requires Z_Users text, then copies the control values back into the
' fields and sets DialogResult to Yes for the caller to read. Pressing Enter moves focus from
' Z_Users to COM_Fori, then txtAdd, then CmdSave.
Option Strict Off
Option Explicit On
Public Class frm_C_J_User
    Public TableCode, TableName As String
    Public xID As Long
    Public xLozom, xMatn, xName As String
    ' --------------------------------------------------- Forms' Methods and Events
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ' --------------------------------------------------- Forms' Methods and Events
    ' --------------------------------------------------- Main_Form_Events 
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This default is set before L_data, so a loaded xLozom text is applied after it.
        COM_Fori.SelectedIndex = 1
        If xID > 0 Then L_data()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_Users.Text = "" Then    'بررسي اينكه آيا نام مستخدم وارد شده است يا نه
            RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "") : Exit Sub
        End If
        S_Data()
    End Sub
    ' --------------------------------------------------- Main_Form_Events 
    ' --------------------------------------------------- Methods 
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdd.KeyPress, COM_Fori.KeyPress, Z_Users.Z_KeyLost
        Dim C As Object = sender.Name

        ' Only Enter (character 13) moves focus; other keys are left alone.
        If e.KeyChar = Chr(13) Then

            Select Case sender.Name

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
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.Leave
        Mdl_LostFocus(sender, True)
    End Sub

    Public Sub L_data()
        ' Errors while filling the controls go to Error_Box and are not raised to the caller.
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

        ' Val takes the leading number of the ID; with no leading digits it gives 0.
        xID = Val(Z_Users.ID)
        xName = Z_Users.Text
        xLozom = COM_Fori.Text
        xMatn = txtAdd.Text.Trim

        ' With ShowDialog, setting this closes the form and returns Yes, so the caller can read
        ' the x fields.
        DialogResult = Windows.Forms.DialogResult.Yes
        S_Data = True
        Exit Function
L0:
        ' After an error, DialogResult is not set and S_Data keeps its default of False.
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    ' --------------------------------------------------- Methods 
End Class
