Imports RALVELIN.Chat.State

''' <summary>
''' Asks for the chat server's address and port and keeps them in AppState; OK means they were
''' given.
''' </summary>
Public Class frmLogin
    ''' <param name="Show_Current">True fills the boxes with the address and port in AppState.</param>
    Public Sub New(ByVal Show_Current As Boolean)
        ' This call is required by the designer.
        InitializeComponent()
        If Show_Current Then
            txt_Server.Text = AppState.ServerIp
            txt_Port.Text = AppState.ServerPort
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' A blank address or a port that is not a number keeps the form open.
        If txt_Server.Text.Trim = "" Then
            txt_Server.Focus()
            Exit Sub
        End If
        If Not IsNumeric(txt_Port.Text) Then
            txt_Port.Focus()
            Exit Sub
        End If
        AppState.ServerIp = txt_Server.Text.Trim
        AppState.ServerPort = CInt(txt_Port.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
