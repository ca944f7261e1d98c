' Windows Forms chat window that drives a Chat_Client built from the server address and user held
' in AppState. Start creates and enables the client, whose EnabledChange event then switches the
' buttons and text boxes; Stop or closing the form disposes it. Recived events may arrive off the
' UI thread, so they are re-invoked through a stored delegate before the text box is touched. Sent
' and received lines are both prepended, so the newest message shows at the top.
Imports RALVELIN.Public.Public
Imports RALVELIN.Chat.State

Public Class frmChat
    Inherits System.Windows.Forms.Form
    Private WithEvents m_Chat As Chat_Client
    Private ReadRecive As MessageEventHandler

    Public Sub New()
        ReadRecive = New MessageEventHandler(AddressOf EventChatData)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub btnStart_Click(sender As System.Object, e As System.EventArgs) Handles btnStart.Click


        m_Chat = New Chat_Client(Chat_Client.Noe_Software.CRM, AppState.CurrentUser.z_User.Code_User, "CRM_Green", AppState.ServerIp, AppState.ServerPort)

        ' A zero Code_User is treated as a failed start: the stored server IP is cleared instead
        ' of enabling the client.
        If m_Chat.Code_User <> 0 Then
            txtIP.Text = m_Chat.EndPoint.Address.ToString
            m_Chat.Enabled = True
        Else
            AppState.ServerIp = Nothing
        End If
    End Sub

    Private Sub btnStop_Click(sender As System.Object, e As System.EventArgs) Handles btnStop.Click
        If m_Chat Is Nothing = False Then
            m_Chat.Dispose()
        End If
        btnStop.Enabled = False
        btnStart.Enabled = True
    End Sub
    Private Sub btnSend_Click(sender As System.Object, e As System.EventArgs) Handles btnSend.Click
        ' An empty recipient sends nothing and just moves focus to the recipient box.
        If txt_Resiver.Text = "" Then
            txt_Resiver.Focus()
        Else
            m_Chat.Send(txt_Resiver.Text, txt_send.Text, Chat_Client.Noe_Event_Chat.Chat_Send)
            txt_Revice.Text = AppState.CurrentUser.z_User.Code_User & ": " & txt_send.Text & vbCrLf & txt_Revice.Text
            txt_send.Text = String.Empty
        End If


    End Sub

    Private Sub frmChat_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        btnStop.PerformClick()
    End Sub

    ''' <summary>
    ''' ReadRecive points back to this method, so the invoked call runs on the UI thread, where
    ''' InvokeRequired is false and it falls through to the update.
    ''' </summary>
    Private Sub EventChatData(sender As Object, e As MessageEventArgs) Handles m_Chat.Recived
        If Me.InvokeRequired Then
            Me.Invoke(ReadRecive, New Object() {sender, e})
            Return
        End If
        txt_Revice.Text = e.User_Send & ": " & e.Message & vbCrLf & txt_Revice.Text
    End Sub


    Private Sub EnabledChate_true(sender As Object, e As EventArgs) Handles m_Chat.EnabledChange
        Dim K As Boolean = False
        If m_Chat Is Nothing = False Then
            K = m_Chat.Enabled
            ' Once the client reports disabled, both handlers are detached so it raises no further
            ' events into this form.
            If K = False Then
                RemoveHandler m_Chat.EnabledChange, AddressOf EnabledChate_true
                RemoveHandler m_Chat.Recived, AddressOf EventChatData
            End If
        End If
        btnStart.Enabled = Not K
        btnStop.Enabled = K
        btnSend.Enabled = K
        txt_send.Enabled = K
        txt_Revice.Enabled = K
    End Sub
    Private Sub txt_Resiver_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_send.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Handling Enter suppresses the keystroke, so the box gets no newline and the message
            ' is sent as if Send were clicked.
            e.Handled = True
            btnSend_Click(btnSend, Nothing)
        End If
    End Sub
    Private Sub txt_send_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            btnStart_Click(btnStart, Nothing)
            txt_send.Focus()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txt_Revice.Clear()
    End Sub
End Class
