' A chat panel control that connects a Chat_Client to a server, shows received and sent messages,
' and keeps a list of online users without duplicates. SetSession must run before Login: it stores
' the user and profile in AppState, records the expanded height and may resolve a host name to one
' address. Login builds the client from AppState and, if it does not come up enabled, retries once
' with the next resolved address; Logout disposes the client and resets that index. Client events
' may arrive off the UI thread and are passed to it with Invoke before any control is touched.
Imports System.ComponentModel
Imports System.Net
Imports RALVELIN.Chat.State
Imports RALVELIN.Chat.Resources
Imports RALVELIN.Public

Public Class Z_Chat
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Event Recive_Chat(ByVal Sender As Object, ByVal MSG As MessageEventArgs)
    Public Sub SetSession(ByVal RALVELIN_User As User, ByVal RALVELIN_Public As Poblic, ByVal Name_Server As String)
        Me.Name_Server = Name_Server
        AppState.CurrentUser = RALVELIN_User
        AppState.ProfileData = RALVELIN_Public
        ' The current height must be captured before Mini_Hide is set, since setting it to True
        ' shrinks the control to 132 and expanding later restores SmallHeight.
        SmallHeight = Me.Height
        Mini_Hide = True
        If Split(Name_Server, ".").Length <> 4 Then
            Dim LocalIP As Net.IPAddress() = System.Net.Dns.GetHostAddresses(Name_Server)
            If LocalIP.Length > DNS_Index Then
                AppState.ServerIp = LocalIP(DNS_Index).ToString
                Name_Server = AppState.ServerIp
            End If
        End If
    End Sub
#Region " _Properite "
   
    Private Name_Server As String
    Private WithEvents m_Chat As Chat_Client
    ''' <summary>
    ''' Held as a delegate so Invoke can call Recive_Chat_Add again on the UI thread.
    ''' </summary>
    Private Event_Recive_Chat_Add As MessageEventHandler = AddressOf Recive_Chat_Add
    ''' <summary>
    ''' Position in the resolved address list. SetSession and the Login retry advance through it,
    ''' and Logout sets it back to 1.
    ''' </summary>
    Private DNS_Index As Integer = 1
#End Region

#Region " _Events "
    Public Event Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event Recive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event Recives_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
#End Region


#Region " _Function "
    ''' <summary>
    ''' Returns the client's Enabled value after asking it to enable, so False means the connection
    ''' did not come up.
    ''' </summary>
    Public Function Login() As Boolean
        Dim LocalIP As Net.IPAddress()
        ' With no stored address, because a dotted address was given or too few addresses
        ' resolved, the raw server name is used.
        If AppState.ServerIp = Nothing Then AppState.ServerIp = Name_Server
        m_Chat = New Chat_Client(Chat_Client.Noe_Software.CRM, AppState.CurrentUser.z_User.Code_User, AppState.CurrentUser.z_User.Name_User, AppState.ServerIp, AppState.ServerPort)
        m_Chat.Code_User = AppState.CurrentUser.z_User.Code_User
        m_Chat.Enabled = True
        If m_Chat.Enabled Then
            Return m_Chat.Enabled
        Else
            If Split(Name_Server, ".").Length <> 4 Then
                LocalIP = System.Net.Dns.GetHostAddresses(Name_Server)
                ' The address at DNS_Index is the one just tried (set by SetSession or the last
                ' retry), so advance first to retry the following address. Each call makes only
                ' one retry.
                DNS_Index += 1
                If LocalIP.Length > DNS_Index Then
                    AppState.ServerIp = LocalIP(DNS_Index).ToString
                    m_Chat = New Chat_Client(Chat_Client.Noe_Software.CRM, AppState.CurrentUser.z_User.Code_User, AppState.CurrentUser.z_User.Name_User, AppState.ServerIp, AppState.ServerPort)
                    m_Chat.Enabled = True
                    Return m_Chat.Enabled
                Else
                    ' Clearing ServerIp makes the next Login start again from Name_Server.
                    AppState.ServerIp = Nothing
                    Return m_Chat.Enabled
                End If
            Else
                AppState.ServerIp = Nothing
                Return m_Chat.Enabled
            End If
        End If
    End Function

    Public Sub Logout()
        If m_Chat IsNot Nothing Then
            m_Chat.Enabled = False
            m_Chat.Dispose()
            DNS_Index = 1
        End If
        ' Called even when no client exists, so the controls fall back to their logged-out state,
        ' with Enabled left False.
        Enabled_Change(Nothing, Nothing)
    End Sub
#End Region


#Region " _Button "


    ''' <summary>
    ''' A settings dialog closed with OK leads straight into a login attempt.
    ''' </summary>
    Private Sub TSB_CSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Setting.Click
        Dim F_Login As New frmLogin(True)
        If F_Login.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            TSB_Login_Click(TS_Login, e)
        End If
    End Sub

    Private Sub TSB_Login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Login.Click
        Login()
    End Sub


    Private Sub TSB_LogOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_LogOut.Click
        Logout()
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Clear.Click
        txt_Revice.Clear()
    End Sub
#End Region

#Region " _Form "
    ''' <summary>
    ''' The newest message is put at the top of the history text. The new-message marker is shown
    ''' only while the panel is collapsed.
    ''' </summary>
    Private Sub Recive_Chat_Add(ByVal sender As Object, ByVal e As MessageEventArgs) Handles m_Chat.Recived
        If Me.InvokeRequired Then
            Me.Invoke(Event_Recive_Chat_Add, sender, e)
        Else
            RaiseEvent Recive_Chat(Me, e)
            If Mini_Hide Then pic_New.Visible = True
            txt_Revice.Text = e.User_Send & " : " & e.Message & vbNewLine & txt_Revice.Text
        End If
    End Sub

    Private Sub BTN_Send_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' A recipient is required; with the recipient box empty, focus moves there and nothing is
        ' sent.
        If txt_Resiver.Text = "" Then
            txt_Resiver.Focus()
        Else
            m_Chat.Send(txt_Resiver.Text, txt_send.Text, Chat_Client.Noe_Event_Chat.Chat_Send)
            ' The sent text is echoed locally under the sender's user code, matching the "sender :
            ' message" layout of received lines.
            txt_Revice.Text = AppState.CurrentUser.z_User.Code_User & " : " & txt_send.Text & vbNewLine & txt_Revice.Text
            txt_send.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' The client's Enabled state drives every input control. When the client is disabled or
    ''' absent, its handlers are detached so a disposed client raises nothing further here.
    ''' </summary>
    Private Sub Enabled_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Chat.EnabledChange
        Dim Enabled As Boolean = False
        If m_Chat IsNot Nothing Then
            Enabled = m_Chat.Enabled
            If Enabled = False Then
                RemoveHandler m_Chat.EnabledChange, AddressOf Enabled_Change
                RemoveHandler m_Chat.Recived, AddressOf Recive_Chat_Add
            End If

        End If
        TS_Login.Enabled = Not Enabled
        ' Connecting expands the panel and disconnecting collapses it.
        Mini_Hide = Not Enabled
        TS_LogOut.Enabled = Enabled
        btnSend.Enabled = Enabled
        txt_send.Enabled = Enabled
        txt_Revice.Enabled = Enabled
        txt_Resiver.Enabled = Enabled
        TS_Refresh.Enabled = Enabled
        ListUser.Enabled = Enabled
    End Sub

    Private Sub txt_send_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_send.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Marking the key handled keeps Enter from reaching the send box, and the message goes
            ' out as if Send were clicked.
            e.Handled = True
            BTN_Send_Click(btnSend, Nothing)
        End If
    End Sub

    Private Sub getNumber(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Resiver.KeyPress
        If sender.Name() = txt_Resiver.Name Then
            AppState.ProfileData.MDL_Num_Adad(e)
        End If
    End Sub
#End Region

#Region "  Mini History  "

    Private SmallHeight As Integer
    Private bZ_Hide As Boolean
    ''' <summary>
    ''' True collapses the control to a fixed height of 132. False restores SmallHeight and hides
    ''' the new-message marker.
    ''' </summary>
    Public Property Mini_Hide() As Boolean
        Get
            Return bZ_Hide
        End Get
        Set(ByVal value As Boolean)
            bZ_Hide = value
            Select Case value
                Case False
                    CmdHide.BackgroundImage = ChatResources.GetThirdBitmap()
                    Me.Height = SmallHeight
                    pic_New.Visible = False
                Case True
                    CmdHide.BackgroundImage = ChatResources.GetSecondBitmap()
                    Me.Height = 132
            End Select
        End Set
    End Property
    Private Sub CmdHide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdHide.Click
        Mini_Hide = Not Mini_Hide
    End Sub

    Private Sub pic_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pic_New.Click
        Mini_Hide = False
    End Sub
#End Region

#Region " Anty Null "
    Dim EmailsGlob() As String
    ''' <summary>
    ''' EmailsGlob is rebuilt from scratch on each call, dropping empty entries and repeats while
    ''' keeping first-seen order. For example, {"a", "", "b", "a"} becomes {"a", "b"}.
    ''' </summary>
    Private Sub Refresh_User(ByVal E_Mail() As String) Handles m_Chat.Refresh_User
        Dim bExist As Boolean = False
        EmailsGlob = Nothing
        For l As Integer = 0 To E_Mail.Length - 1
            bExist = False
            If EmailsGlob IsNot Nothing Then
                For K As Integer = 0 To EmailsGlob.Length - 1
                    If E_Mail(l) = EmailsGlob(K) Then bExist = True
                Next K
            Else
                ' An array with upper bound -1 has length 0, so the ReDim Preserve below can grow
                ' it one slot at a time.
                ReDim EmailsGlob(-1)
            End If
            If Not bExist And E_Mail(l) <> "" Then
                ReDim Preserve EmailsGlob(EmailsGlob.Length)
                EmailsGlob(EmailsGlob.Length - 1) = E_Mail(l)
            End If
        Next l
        Refresh_User_1()
    End Sub

    ''' <summary>
    ''' Re-enters itself on the UI thread, then fills the list and selects its last entry.
    ''' </summary>
    Private Sub Refresh_User_1()
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf Refresh_User_1))
            Exit Sub
        End If
        ListUser.Items.Clear()
        ListUser.Items.AddRange(EmailsGlob)
        ListUser.SelectedIndex = ListUser.Items.Count - 1
    End Sub

    Private Sub TS_Refresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TS_Refresh.Click
        m_Chat.Send_Get_User()
    End Sub

    ''' <summary>
    ''' Selecting a user fills the recipient box used by Send.
    ''' </summary>
    Private Sub ListUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListUser.Click
        txt_Resiver.Text = ListUser.Text
    End Sub

#End Region

End Class
