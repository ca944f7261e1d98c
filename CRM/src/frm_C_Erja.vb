' Edits one record held in the indexed store SQL_Erja, which lives outside this class. On load
' both combo boxes start at their first item and the text box gets TableName, then the controls
' are filled from slots 2 to 6 when slot 2 is above zero. Save requires Z_Users and Z_Mozo, writes
' the controls back to the same slots and sets DialogResult to Yes for the caller.
Imports RALVELIN.Tools
Imports RALVELIN.Public.MouseKeybord
Imports System.Windows.Forms

Public Class frm_C_Erja
#Region " Class Menber "

    Public TableCode As String
    Public TableName As String
    Private EditMode As Boolean = False

#End Region

#Region " Class Events "

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        ' Closes without touching SQL_Erja or DialogResult, so the caller does not see Yes.
        Me.Dispose()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
#End Region

#Region " Class Procidures "
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        COM_Fori.SelectedIndex = 0
        COM_Mahr.SelectedIndex = 0
        txtMatn.Text = TableName
        ' A zero in slot 2 means no record to load, so the defaults set above stay.
        If SQL_Erja(2) > 0 Then L_data()

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Z_Users.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Users, Z_Users.Caption, "")
        ElseIf Z_Mozo.Text = "" Then
            RALVELIN_Error.EmptyError(Z_Mozo, Z_Mozo.Caption, "")
        Else
            S_Data()
        End If
    End Sub



    Private Sub TextBox_KeyPress(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Users.Z_KeyLost, COM_Mahr.KeyPress, COM_Fori.KeyPress, txtMatn.KeyPress, Z_Mozo.Z_KeyLost
        ' Reads Name late-bound from sender; Enter moves focus from Z_Users to Z_Mozo, COM_Mahr,
        ' COM_Fori, then txtMatn.
        Select Case sender.Name
            Case Z_Users.Name
                If e.KeyChar = Chr(13) Then Z_Mozo.Focus()
            Case Z_Mozo.Name
                If e.KeyChar = Chr(13) Then Focus_(COM_Mahr)
            Case COM_Mahr.Name
                If e.KeyChar = Chr(13) Then Focus_(COM_Fori)
            Case COM_Fori.Name
                If e.KeyChar = Chr(13) Then Focus_(txtMatn)
            Case txtMatn.Name
        End Select
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.Enter
        Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.Leave
        Mdl_LostFocus(sender, True)
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Z_Users.ID = SQL_Erja(2)
        Z_Mozo.ID = SQL_Erja(3)
        ' Combo choices are stored as item positions, so reordering the items changes what saved
        ' values mean.
        COM_Mahr.SelectedIndex = SQL_Erja(4)
        COM_Fori.SelectedIndex = SQL_Erja(5)
        txtMatn.Text = SQL_Erja(6)
        Exit Sub
L0:
        RALVELIN_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        ' Val turns a non-numeric ID into 0, which a later load reads as no record.
        SQL_Erja(2) = Val(Z_Users.ID)
        SQL_Erja(3) = Val(Z_Mozo.ID)
        SQL_Erja(4) = COM_Mahr.SelectedIndex
        SQL_Erja(5) = COM_Fori.SelectedIndex
        SQL_Erja(6) = txtMatn.Text.Trim
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        ' Returning here keeps the error handler below from running on success.
        Return True
L0:
        RALVELIN_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
#End Region

End Class
