' Keeps a small window at the bottom-right of the screen that runs a caller-ID client, shows
' today's call counts and opens the line, chat, report and search windows. The Caller_Client is
' built in the constructor; Load then creates the line window, enables the client and sends a
' connect message. The client's events are passed to frm_Line, and incoming traffic is marshalled
' to the UI thread first. A timer refreshes the counts and reconnects the client. Closing the form
' logs the logout, may run an automatic backup and ends the application.
Imports RALVELIN.Tools
Imports RALVELIN.Public
Imports RALVELIN.Data
Imports System.Windows.Forms
Public Class frm_Main
    Inherits RALVELIN.Tools.Form
#Region " Properties "
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below bind to it; it exists before Load runs
    ''' because the constructor creates it.
    ''' </summary>
    Public WithEvents m_Caller_ID As Caller_Client
    Dim xFrm_Chat As frm_Chat
    Dim xFrm_Line As frm_Line
    ''' <summary>
    ''' While True, a left-button drag moves the form. xX and xY hold the cursor offset inside the
    ''' form at mouse-down.
    ''' </summary>
    Dim xBool As Boolean
    Dim xX, xY
#End Region

#Region " submain "
    ''' <summary>
    ''' Despite the Label1 names, these three handlers handle mouse events on the form itself and
    ''' let it be dragged without a title bar.
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        xBool = True
        xX = e.X
        xY = e.Y
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If xBool And e.Button = Windows.Forms.MouseButtons.Left Then
            ' Event coordinates are relative to the form. If the press was at (10,8) and the
            ' cursor is now at (15,8), the form moves 5 pixels right, which puts the cursor back
            ' at offset (10,8).
            Me.Left = Me.Left + e.X - xX
            Me.Top = Me.Top + e.Y - xY
        End If
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        xBool = False
    End Sub
#End Region

#Region " form_load "
    ''' <summary>
    ''' Forwards to the line window, which Load creates.
    ''' </summary>
    Private Sub IDCallerConnected(ByVal sender As Object, ByVal IS_Connected As Boolean) Handles m_Caller_ID.IDCallerConnected
        xFrm_Line.IDCallerConnected(sender, IS_Connected)
    End Sub
    Private Sub EnabledChange(ByVal sender As Object, ByVal IS_Enabled As Boolean) Handles m_Caller_ID.EnabledChange
        xFrm_Line.EnabledChange(sender, IS_Enabled)
    End Sub
    Private Sub Chat_Recived(ByVal sender As Object, ByVal CallerEvent As CallerEventArgs) _
        Handles m_Caller_ID.Recived
        ' The client can raise Recived off the UI thread. Invoke calls this same handler through
        ' m_SyncEvent on the UI thread, where the Else branch runs.
        If Me.InvokeRequired Then
            Me.Invoke(m_SyncEvent, New Object() {sender, CallerEvent})
        Else
            xFrm_Line.Chat_Recived(sender, CallerEvent)
            ' An incoming call while the line window is hidden opens it only if its auto checkbox
            ' is ticked.
            If CallerEvent.Status = CallerEventArgs.Status_Line.Call_IN And Not xFrm_Line.Visible = True Then
                If xFrm_Line.Z_CHB_Auto.Checked = True Then
                    xFrm_Line.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegate back to Chat_Recived, used only for the Invoke above.
    ''' </summary>
    Private m_SyncEvent As New CallerEventHandler(AddressOf Chat_Recived)
    Public Sub New()
        InitializeComponent()
        ' Puts the form in the bottom-right corner of the primary screen's working area, 5 pixels
        ' in from the right edge.
        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width - 5
        ' Runs before IP_Name and IP_PORT are read to build the client.
        Mdls_Object.Dir_Server()
        m_Caller_ID = New Caller_Client(MdlsPoblic.RALVELIN_User.z_User.Code_User, MdlsPoblic.RALVELIN_User.z_User.Name_User, _
                                       Mdls_Object.IP_Name, Mdls_Object.IP_PORT)
        MdlsPoblic.RALVELIN_Public.Mdl_Chang_Lang(Poblic.Zen_Noe_Lang.ID_PHO00)
    End Sub
    Private Sub frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        xFrm_Chat = New frm_Chat
        xFrm_Line = New frm_Line
        ' Show followed by Hide creates the line window's handle but leaves it hidden.
        xFrm_Line.Show()
        xFrm_Line.Hide()
        ' The client is enabled before the connect message is sent.
        m_Caller_ID.Enabled = True
        m_Caller_ID.Send("CI" & vbTab & "CON")
        RENMENO()
    End Sub
#End Region

#Region " form_closed "
    Private Sub form_Main_FormClosed(ByVal sender As Object, _
                                      ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Logs the logout, optionally backs up the database, then End stops the whole application,
        ' including other open forms.
        MdlsPoblic.RALVELIN_Public.User_Log(User.ZS_User_Log.zs_Logout, Nothing, Nothing)
        If MdlsBackUP.Back_UP_Auto Then MdlsPoblic.RALVELIN_Back.BackUp_Auto(Me, MdlsPoblic.RALVELIN_Data.db_Name)
        End
    End Sub
#End Region

#Region " click "
    ''' <summary>
    ''' This exits by closing the form, so the logout log and backup in FormClosed run on
    ''' this path.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdExit.Click
        Me.Close()
    End Sub


    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdShow.Click
        xFrm_Line.Show()
    End Sub

    Private Sub cmdHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdHide.Click
        xFrm_Line.Hide()
    End Sub

    Private Sub cmdMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdMain.Click
        My.Forms.MdiMainForm.Show()
    End Sub

    Private Sub cmdUser_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles cmdUser.Click
        ' Because xRez is True, the Select toggles the chat window: hidden means show, visible
        ' means hide.
        Dim xRez As Boolean = True
        ' A chat window the user closed is gone; the button opens a new one.
        If xFrm_Chat.IsDisposed Then xFrm_Chat = New frm_Chat
        Select Case xFrm_Chat.Visible
            Case False
                xFrm_Chat.Show()
            Case xRez
                xFrm_Chat.Hide()
        End Select

    End Sub
#End Region

#Region " Calculation "
    ''' <summary>
    ''' Each filter is appended after "FROM Call_Event" and matches today by the database server's
    ''' date. Outgoing calls match on start time and incoming calls on end time. Missed calls are
    ''' incoming rows with no end time, matched on start time.
    ''' </summary>
    Dim SQL_C_Out As String = " Where IS_In = 0 AND " & _
                              "day(time_call_S)= Day(Getdate()) AND " & _
                              "Month(time_call_S)= Month(Getdate()) AND " & _
                              "year(time_call_S)= year(Getdate())"

    Dim SQL_C_IN As String = " Where IS_In = 1 AND " & _
                             "day(time_call_E)= Day(Getdate()) AND " & _
                             "Month(time_call_E)= Month(Getdate()) AND " & _
                             "year(time_call_E)= year(Getdate())"

    Dim SQL_C_Miss As String = " Where IS_In = 1 AND " & _
                               "Time_Call_E IS null AND " & _
                               "day(time_call_S)= Day(Getdate()) AND " & _
                               "Month(time_call_S)= Month(Getdate()) AND " & _
                               "year(time_call_S)= year(Getdate())"

    Private Sub RENMENO()
        ' Each count query's result goes straight into its label.
        lblCallOut.Text = MdlsPoblic.RALVELIN_Data.Find_Data(Me, "SELECT Count(*) FROM Call_Event " + SQL_C_Out)
        lblCallIN.Text = MdlsPoblic.RALVELIN_Data.Find_Data(Me, "SELECT Count(*) FROM Call_Event " + SQL_C_IN)
        lblAbort.Text = MdlsPoblic.RALVELIN_Data.Find_Data(Me, "SELECT Count(*) FROM Call_Event " + SQL_C_Miss)
        ' The user count is always shown as "1".
        lblUser.Text = "1"
    End Sub


    ''' <summary>
    ''' On every tick the counts are recomputed and the client is asked to reconnect.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RENMENO()
        m_Caller_ID.ReConnect()
    End Sub
    ''' <summary>
    ''' One handler serves three buttons. The sender's name picks the report code and today's
    ''' filter, and the report title is a fixed prefix followed by the button's Tag.
    ''' </summary>
    Private Sub cmdCallOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles cmdCallOut.Click, cmdCallIn.Click, cmdAbort.Click
        Dim xFrm_Code As Mdls_CallerID.Zen_Noe_Prv
        Dim X_SQLC As String = Nothing
        Select Case sender.name
            Case cmdCallIn.Name
                xFrm_Code = Mdls_CallerID.Zen_Noe_Prv.zn_C_IN
                X_SQLC = SQL_C_IN
            Case cmdCallOut.Name
                xFrm_Code = Mdls_CallerID.Zen_Noe_Prv.zn_C_Out
                X_SQLC = SQL_C_Out
            Case cmdAbort.Name
                xFrm_Code = Mdls_CallerID.Zen_Noe_Prv.zn_C_Mis
                X_SQLC = SQL_C_Miss
        End Select
        subMain.MDL_Form_Load(Me, _
                      New frm_Prv(X_SQLC, xFrm_Code, "گزارش " & sender.tag, Nothing), _
                      False, True)
    End Sub

#End Region


    ''' <summary>
    ''' Opens the search form with no argument.
    ''' </summary>
    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        subMain.MDL_Form_Load(Me, New frm_Find(Nothing), False, False)
    End Sub
End Class
