''' <summary>
''' Edits one contact entry through public fields that a caller sets before showing the form and
''' reads afterwards. On load, a positive xID makes L_data copy xID, xFori and xMatn into the user
''' picker, the combo and the text box. Save requires both the user picker and the text box to be
''' non-empty, then S_Data copies the controls back into the fields and sets DialogResult to Yes.
''' Pressing Enter moves focus from Z_Users to COM_Fori to txtAdd to CmdSave, and CmdExit disposes
''' the form without setting a result.
''' </summary>
Public Class frm_C_S_J_Contact
    Public TableCode As String
    Public TableName As String
    Public xID As Long, xLozom As String, xMatn As String, xName As String, xFori As Int32

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 1 is the default for a new entry; L_data overwrites it when an existing ID was
        ' passed in.
        COM_Fori.SelectedIndex = 1
        If xID > 0 Then
            L_data()
        End If

    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If Z_Users.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "")
        ElseIf txtAdd.Text = "" Then
            RALVELIN_Error.EmptyError(txtAdd, Me.Label1.Text, "")
        Else
            S_Data()
        End If

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles COM_Fori.KeyPress, txtAdd.KeyPress, Z_Users.Z_KeyLost
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' The sender is a late-bound Object, so the focus chain matches controls by their
            ' Name.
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
    Public Sub L_data()

        On Error GoTo L0
        Z_Users.ID = xID
        ' xFori must be a valid index into COM_Fori's items, or the setter raises and the handler
        ' below reports it.
        COM_Fori.SelectedIndex = xFori
        txtAdd.Text = xMatn

        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0

        ' Val turns the picker's ID into a number; non-numeric text gives 0.
        xID = Val(Z_Users.ID)
        xName = Z_Users.Text
        xLozom = COM_Fori.Text
        xFori = COM_Fori.SelectedIndex
        xMatn = txtAdd.Text.Trim


        ' On a form shown with ShowDialog, setting this closes it and returns Yes, which tells the
        ' caller the fields hold saved values.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        S_Data = True

        Exit Function
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

End Class
