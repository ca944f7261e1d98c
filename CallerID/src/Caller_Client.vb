''' <summary>
''' کلاس کلایت چت باید از آن ارت بری شود
''' </summary>
''' <remarks></remarks>
Public Class Caller_Client
    ''' <summary>
    ''' Each Receive reads at most this many bytes, and each read is parsed as one whole message.
    ''' </summary>
    Private Const BUFFERSIZE As Integer = 8192
    ''' <summary>
    ''' متد آسنکرون برگشت توابع اسنکرون
    ''' </summary>
    ''' <remarks></remarks>
    Private m_AsyncCallback_Send As AsyncCallback = New AsyncCallback(AddressOf AsyncCallback_Send)
    ''' <summary>
    ''' تابع پارامتری ترد که بعنوان پارامتر ریسیو دریافت میکند
    ''' </summary>
    ''' <remarks></remarks>
    Private m_ThreadStart_Read As Threading.ParameterizedThreadStart = New Threading.ParameterizedThreadStart(AddressOf ThreadStart_Read)
    ''' <summary>
    ''' تعریف یک شی خالی برای اسنکرون کردن و جلوگیری از تداخل در متد ریسیو
    ''' </summary>
    ''' <remarks></remarks>
    Private m_AsyncLock As New System.Object()
    ''' <summary>
    ''' اندکودینگ 
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Encoding As System.Text.Encoding = System.Text.Encoding.UTF8
    ''' <summary>
    ''' سوکت مورد نظر
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Socket As System.Net.Sockets.Socket
    ''' <summary>
    ''' بفر یا میانگیر که به اندازه بافر سایز شده دارد
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Buffer As Byte() = New Byte(BUFFERSIZE - 1) {}
    ''' <summary>
    ''' اندپینت آدرس ای پی و پورت
    ''' </summary>
    ''' <remarks></remarks>
    Private m_EndPoint As System.Net.IPEndPoint
    Private m_Code_User As Long
    Private m_Name_User As String
    Public Event EnabledChange(ByVal Sender As Object, ByVal IS_Enabled As Boolean) ' رویداد تغییر وضعیت کلاینت نسبت به سرور
    Public Event Recived As CallerEventHandler ' رویداد دریافت اطلاعات از سرور
    Public Event Refresh_User(ByVal Users() As String) ' رویداد دریافت اطلاعات از سرور
    Public Event IDCallerConnected(ByVal Sender As Object, ByVal IS_Connected As Boolean)
    Public Sub New(Optional ByVal Code_User As Long = 0, Optional ByVal Name_User As String = Nothing, Optional ByVal IP As String = "127.0.0.1", Optional ByVal Port As Integer = 2346)
        If IP = "" Then
        End If
        Me.Code_User = Code_User
        Me.Name_User = Name_User
        If Split(IP, ".").Length <> 4 Then
            Dim ady As System.Net.IPAddress() = System.Net.Dns.GetHostAddresses(IP)
            EndPoint = New System.Net.IPEndPoint(ady(0), Port)
        Else
            EndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(IP), Port)
        End If
    End Sub
    Public Property Code_User() As Long
        Get
            Return m_Code_User
        End Get
        Set(ByVal Value As Long)
            m_Code_User = Value
        End Set
    End Property
    Public Property Name_User() As String
        Get
            Return m_Name_User
        End Get
        Set(ByVal Value As String)
            m_Name_User = Value
        End Set
    End Property
    Public Property EndPoint() As System.Net.IPEndPoint
        Get
            Return m_EndPoint
        End Get
        Set(ByVal Value As System.Net.IPEndPoint)
            m_EndPoint = Value
        End Set
    End Property
    ''' <summary>
    ''' روشن و خاموش کردن کلاینت
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Enabled() As Boolean
        Get
            ' True only while a socket exists and reports connected, so a failed connect leaves it
            ' False.
            SyncLock Me.m_AsyncLock
                Return If(Me.m_Socket IsNot Nothing AndAlso Me.m_Socket.Connected, True, False)
            End SyncLock
        End Get
        Set(ByVal Value As Boolean)
            SyncLock Me.m_AsyncLock
                ' SyncLock is re-entrant on the same thread, so reading Enabled inside the lock
                ' does not deadlock. Setting the current value returns without raising
                ' EnabledChange.
                If Me.Enabled = Value Then Exit Property
                If Value Then
                    Start()
                Else
                    [Stop]()
                End If
                ' Reports the real socket state, so a failed Start raises False even when True was
                ' requested.
                RaiseEvent EnabledChange(Me, Me.m_Socket IsNot Nothing AndAlso Me.m_Socket.Connected)
            End SyncLock
        End Set
    End Property
    Private WithEvents BE_Reconnect As System.ComponentModel.BackgroundWorker
    Public Sub ReConnect()
        ' Start runs on a worker thread so the blocking connect does not hold up the caller.
        BE_Reconnect = New System.ComponentModel.BackgroundWorker
        AddHandler BE_Reconnect.DoWork, AddressOf Start_Reconnect
        BE_Reconnect.RunWorkerAsync()
    End Sub
    Private Sub Start_Reconnect(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        If Not Enabled Then
            Start()
            ' A link that came back is reported and asks the server for the device state again,
            ' as the first connect does (frm_Main_Load).
            If Enabled Then RaiseEvent EnabledChange(Me, True) : Send("CI" & vbTab & "CON")
        End If
    End Sub
    ''' <summary>
    ''' شروع کانکشن
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Start()
        ' The new socket replaces the old reference before connecting. If Connect fails, the error
        ' is logged rather than thrown, and the unconnected socket is closed and cleared.
        Me.m_Socket = New System.Net.Sockets.Socket(Me.m_EndPoint.AddressFamily, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp) ' socket initialiseren
        Try
            Me.m_Socket.Connect(Me.m_EndPoint) ' connect met de server (Socket.EndPoint)
            Dim m_Thread_read As Threading.Thread
            m_Thread_read = New Threading.Thread(Me.m_ThreadStart_Read) ' Eigen thread voor receiving data
            ' A background thread does not keep the process alive at exit.
            m_Thread_read.IsBackground = True ' Stop thread wanneer schijf afsluit
            m_Thread_read.Priority = Threading.ThreadPriority.BelowNormal ' Lage prioriteit, belangrijkeres dingen eerst
            m_Thread_read.Start(Nothing) ' Starten!
        Catch ex As Exception
            Error_Save(ex, "Enabled")
            If Me.m_Socket IsNot Nothing AndAlso Not Me.m_Socket.Connected Then
                Me.m_Socket.Close()
                Me.m_Socket = Nothing
            End If
        End Try
    End Sub
    Private Sub [Stop]()
        ' Only reached through Enabled while connected, so m_Socket is non-null here. Closing
        ' makes the reader's blocking Receive fail, which ends its loop.
        Me.m_Socket.Close()
        Me.m_Socket = Nothing
    End Sub
    ''' <summary>
    ''' خاموش کردن سوکت و پاک کردن کلاس در حافظه
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Dispose()
        ' Going through Enabled raises EnabledChange(False) if the client was connected.
        Me.Enabled = False
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' متد برگشتی ارسال
    ''' </summary>
    ''' <param name="ar"></param>
    ''' <remarks></remarks>
    Private Sub AsyncCallback_Send(ByVal ar As IAsyncResult)
        ' Errors from EndSend, such as a socket closed during the send, are ignored.
        On Error Resume Next
        If Me.m_Socket Is Nothing Then Exit Sub
        Me.m_Socket.EndSend(ar)
    End Sub
    ''' <summary>
    ''' تابع رسیو که بعنوان تابع آسنکرون مورد استفاده قرار میگیره
    ''' </summary>
    ''' <param name="state"></param>
    ''' <remarks></remarks>
    Private Sub ThreadStart_Read(ByVal state As System.Object)
        Dim value As Integer
        Do
            Try
                ' A failed Receive is treated like a zero-byte read, that is, a disconnect.
                value = Me.m_Socket.Receive(Me.m_Buffer, BUFFERSIZE, System.Net.Sockets.SocketFlags.None)
            Catch
                value = 0
            End Try
            ' When Stop has already closed the socket, exit without changing Enabled again.
            If Not Me.Enabled Then
                Exit Do
            End If
            ' Zero bytes means the server closed the connection. This and every event below are
            ' raised on the reader thread, so UI handlers must marshal to their own thread.
            If value <= 0 Then
                Me.Enabled = False
                Exit Do
            End If
            Dim msg_In As String = Me.m_Encoding.GetString(Me.m_Buffer, 0, value)
            If Left(msg_In, 2) = "CI" Then
                Try
                    Dim Args As String() = Split(msg_In, vbTab)
                    Dim Line As Integer
                    ' Line stays 0 when the field is missing, and Val also gives 0 for non-numeric
                    ' text.
                    If Args.Length > 2 Then Line = CInt(Val(Args(2)))
                    ' A message of just "CI" makes Args(1) throw; the Catch below logs it and the
                    ' loop continues.
                    Select Case Args(1)
                        Case "OK" ' دستگاه ارسال اطلاعات تماس را فعال کرده است
                            RaiseEvent IDCallerConnected(Me, True)
                        Case "NO"
                            RaiseEvent IDCallerConnected(Me, False)
                        ' CN and DC raise no event.
                        Case "CN" ' دستگاه بر اثر وصل نبودن کابل در تلفن قادر به ارسال علامها نبوده است لذا به سمت بار نرم افزار ارسال میشود
                        Case "DC" ' قطع شدن غیر عادی لاین در اثر وصل نبودن کابل خطوط
                        Case "DG" ' ارسال عدد حاصل از بوق و گیر خطوط تلفن
                            ' Passing through Val drops leading zeros and non-numeric text, so
                            ' "007" becomes "7".
                            RaiseEvent Recived(Me, New CallerEventArgs(Line, CallerEventArgs.Status_Line.Digit, Now, 0, CStr(Val(Args(3)))))
                        Case "OF"
                            RaiseEvent Recived(Me, New CallerEventArgs(Line, CallerEventArgs.Status_Line.Offhook, Now, 0, ""))
                        Case "ON"
                            RaiseEvent Recived(Me, New CallerEventArgs(Line, CallerEventArgs.Status_Line.Onhook, Now, 0, ""))
                        Case "IN"
                            ' Time_Start is the local receive time. A missing field or an ID
                            ' outside Integer range throws and is only logged.
                            RaiseEvent Recived(Me, New CallerEventArgs(Line, CallerEventArgs.Status_Line.Call_IN, Now, CInt(Val(Args(4))), Args(3)))
                        Case "OU"
                            RaiseEvent Recived(Me, New CallerEventArgs(Line, CallerEventArgs.Status_Line.Call_Out, Now, CInt(Val(Args(4))), Args(3)))
                    End Select
                Catch ex As Exception
                    Error_Save(ex, "Recive")
                End Try
            End If
        Loop
    End Sub
    ''' <summary>
    ''' متد ارسال
    ''' </summary>
    ''' <param name="msg">متن پیغام</param>
    ''' <remarks></remarks>
    Public Sub Send(ByVal msg As String)
        ' Sending is asynchronous. Failures when starting it, including having no socket, are
        ' logged instead of thrown.
        Dim buffer As Byte() = Me.m_Encoding.GetBytes(msg)
        Try
            Me.m_Socket.BeginSend(buffer, 0, buffer.Length, System.Net.Sockets.SocketFlags.None, Me.m_AsyncCallback_Send, Nothing)
        Catch ex As Exception
            Error_Save(ex, "Send")
        End Try
    End Sub
    Public Sub Send_Get_User()

    End Sub
    Public Enum Noe_Event_Chat
        Chat_Login = 1
        Chat_LogOut = 2
        Chat_Send = 3
        Chat_Server_Rec = 4
        Chat_Client_Rec = 5
        Caht_Get_List_User = 6
    End Enum
    Public Shared Function GetIPAddress() As String
        Dim hostName As String
        Dim ipEntry As System.Net.IPHostEntry
        Dim ipAddress As System.Net.IPAddress
        Dim ReturnIP As String = ""
        hostName = System.Net.Dns.GetHostName()
        ' Requires the first host address to be IPv4, because IPAddress.Address throws for IPv6.
        ipEntry = System.Net.Dns.GetHostByName(hostName)
        ipAddress = New System.Net.IPAddress(ipEntry.AddressList(0).Address)
        ReturnIP = ipAddress.ToString()
        ipEntry = Nothing
        Return ReturnIP
    End Function
End Class
