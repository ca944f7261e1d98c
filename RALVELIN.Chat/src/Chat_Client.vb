Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Math
Imports RALVELIN.Chat.State

Public Class Chat_Client

    ''' <summary>
    ''' دستگاههایی که در حال حاظر استفاده میکنن لفظ کنید
    ''' </summary>
    Enum Noe_Software
        CRM = 1
        SARRESID = 2
        Kheyrie = 3
    End Enum
    ''' <summary>
    ''' کدوم دستگاه
    ''' </summary>
    Private softwareType As Noe_Software

    Enum Noe_Event_Chat
        Chat_Login = 1
        Chat_LogOut = 2
        Chat_Send = 3
        Chat_Server_Rec = 4
        Chat_Client_Rec = 5
        Caht_Get_List_User = 6
    End Enum

    Dim sendCallback As AsyncCallback = AddressOf SendCompleted
    Dim receiveThreadStart As Threading.ParameterizedThreadStart = AddressOf ReceiveLoop
    Dim lockObject As Object = New Object
    Dim textEncoding As Text.Encoding = Encoding.UTF8
    Dim clientSocket As Socket
    Dim receiveBuffer(8191) As Byte
    ''' <summary>
    ''' لیستن کردن روی کدوم آی پی و پورت
    ''' </summary>
    Dim serverEndPoint As IPEndPoint
    ''' <summary>
    ''' کد کاریر
    ''' </summary>
    Dim codeUserValue As Long
    Public Property Code_User() As Long
        Get
            Return codeUserValue
        End Get
        Set(ByVal value As Long)
            codeUserValue = value
        End Set
    End Property
    ''' <summary>
    ''' نام کاربری
    ''' </summary>
    Dim nameUserValue As String
    Public Property Name_User() As String
        Get
            Return nameUserValue
        End Get
        Set(ByVal value As String)
            nameUserValue = value
        End Set
    End Property
    ''' <summary>
    ''' اين {آی پی و پورت} سرور براي ارتباط برقرار کردن
    ''' </summary>
    Public Property EndPoint() As IPEndPoint
        Get
            Return serverEndPoint
        End Get
        Set(ByVal value As IPEndPoint)
            serverEndPoint = value
        End Set
    End Property
    Public Property Enabled() As Boolean
        Get
            SyncLock lockObject
                Return clientSocket IsNot Nothing AndAlso clientSocket.Connected
            End SyncLock
        End Get
        Set(ByVal value As Boolean)
            SyncLock lockObject
                If Enabled = value Then Return
                If value Then
                    OpenConnection()
                    If Not Enabled Then Return

                    Send("", nameUserValue & " Connect Chat", Noe_Event_Chat.Chat_Login)

                Else
                    Send("", nameUserValue & " Connect Out Chat", Noe_Event_Chat.Chat_LogOut)
                    CloseConnection()
                End If
                RaiseEvent EnabledChange(Me, EventArgs.Empty)
            End SyncLock
        End Set
    End Property

    ''' <summary>
    ''' ENabled یعنی ارتباط با
    ''' </summary>
    Public Event EnabledChange As EventHandler
    ''' <summary>
    ''' این رویداد هنگامی به وقوع پیوسته ارتباطشون برقرار میشه و گفتگوی برقرار میشه
    ''' </summary>
    Public Event Recived As MessageEventHandler
    Public RALVELIN_Public As New RALVELIN.[Public].Poblic(System.Drawing.Color.Cyan, System.Drawing.Color.Cyan, "")
    ''' <summary>
    ''' لیست نام افرادی که در حال حاظر در حال چت هستن رو رفرش میکنه
    ''' </summary>
    Public Event Refresh_User(ByVal Users() As String)


    ''' <param name="ID_Software">دستگاه که قصد دارد این مولفه را اجرا کند</param>
    ''' <param name="Code_User">کد کابر</param>
    ''' <param name="Name_User">نام کاربر</param>
    ''' <param name="IP">آی پی سروری که قصد دارید به آن وصل شوید</param>
    ''' <param name="Port">پورتی که سرور روی آن تنظیم شده</param>
    Public Sub New(ByVal ID_Software As Noe_Software, Optional ByVal Code_User As Long = 0, Optional ByVal Name_User As String = Nothing, Optional ByVal IP As String = "127.0.0.1", Optional ByVal Port As Int32 = 2345)
        If IP = "" Then
            Dim loginForm As New frmLogin(True)
            If loginForm.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            IP = AppState.ServerIp
            Port = AppState.ServerPort
        End If

        softwareType = ID_Software
        Me.Code_User = Code_User
        Me.Name_User = Name_User

        Dim Ip_Tmp() As String = Split(IP, ".")
        Dim parsedIp As IPAddress = Nothing
        If Ip_Tmp.Length <> 4 OrElse Not IPAddress.TryParse(IP, parsedIp) Then
            Dim ips As IPAddress() = System.Net.Dns.GetHostAddresses(IP)
            EndPoint = New IPEndPoint(ips(0), Port)
        Else
            'IP address
            EndPoint = New IPEndPoint(parsedIp, Port)
        End If

    End Sub

    ''' <summary>
    ''' این تابع کار باز کردن سوکت را انجام میدهد
    ''' </summary>
    Private Sub OpenConnection()
        If serverEndPoint Is Nothing Then Return
        clientSocket = New Socket(serverEndPoint.AddressFamily, SocketType.Stream, ProtocolType.Tcp)
        Try
            clientSocket.Connect(serverEndPoint)
            Dim receiveThread As New Threading.Thread(receiveThreadStart)
            receiveThread.IsBackground = True
            receiveThread.Priority = Threading.ThreadPriority.BelowNormal
            receiveThread.Start(Nothing)
        Catch ex As System.Exception
            AppState.LogException(ex)
            CloseConnection()
        End Try
    End Sub
    Private Sub CloseConnection()
        clientSocket.Close()
        clientSocket = Nothing
    End Sub

    Public Sub Dispose()
        Enabled = False
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' تابع ارسال درخواست برای ارتباطات میکنه
    ''' </summary>
    Private Sub SendCompleted(ByVal e As IAsyncResult)
        On Error Resume Next
        If clientSocket Is Nothing Then Return
        clientSocket.EndSend(e)
    End Sub

    ''' <summary>
    ''' استفاده برقرار میشه و این تابع مسئول دریافت اطلاعات رسیده سمت
    ''' </summary>
    Private Sub ReceiveLoop(ByVal e As Object)
        Dim ComandStr As String
        Dim A As Integer

        Do
            Dim bytesRead As Integer
            Try
                bytesRead = clientSocket.Receive(receiveBuffer, 8192, SocketFlags.None)
            Catch
                bytesRead = 0
                SyncLock lockObject
                    If clientSocket IsNot Nothing AndAlso Not clientSocket.Connected Then
                        CloseConnection()
                        RaiseEvent EnabledChange(Me, EventArgs.Empty)
                    End If
                End SyncLock
            End Try
            If Enabled = False Then Exit Do

            If bytesRead <= 0 Then
                Enabled = False
                Exit Do
            End If

            ComandStr = textEncoding.GetString(receiveBuffer, 0, bytesRead)

            ' Each message starts with "ا" and its fields are Base64, so a read holding several
            ' messages is split before each "ا". With no end marker, a message cut across two reads
            ' is still not joined.
            For Each ComandStr In Text.RegularExpressions.Regex.Split(ComandStr, "(?=ا)")
                If Left(ComandStr, 1) = "ا" Then
                    Dim DS() = Split(ComandStr, "،")
                    For IJ = 1 To DS.Length - 1
                        DS(IJ) = RALVELIN_Public.Mdl_DecryptStr(DS(IJ), "^")
                    Next

                    Try
                        Dim Noe_Event As Noe_Event_Chat = CType( _
                            Val(Mid(DS(0), 2, 1)) _
                            , Noe_Event_Chat)
                        Select Case Noe_Event

                            Case Noe_Event_Chat.Chat_Client_Rec
                            Case Noe_Event_Chat.Caht_Get_List_User
                                RaiseEvent Refresh_User(Split(DS(1), "-"))
                            Case Noe_Event_Chat.Chat_Server_Rec
                                Send("", Now.ToString(), Noe_Event_Chat.Chat_Client_Rec)
                            Case Noe_Event_Chat.Chat_Send, _
                                Noe_Event_Chat.Chat_LogOut, Noe_Event_Chat.Chat_Login
                                If Val(Mid(DS(0), 3, 1)) = softwareType Then
                                    Dim Re_User As String = DS(3)
                                    Dim Is_User As Boolean = False
                                    Dim RA() = Split(Re_User, "-")
                                    If RA.Length > 0 Then
                                        For A = 0 To RA.Length - 1
                                            If Val(RA(A)) = Code_User Then Is_User = True
                                        Next
                                        Is_User = Is_User Or (Re_User = "")
                                        If Is_User Then
                                            RaiseEvent Recived(Me, New MessageEventArgs(DS(4), CLng(Val(DS(1))), DS(2), Re_User))
                                        End If
                                    End If
                                End If
                                Select Case Noe_Event
                                    Case Noe_Event_Chat.Chat_Login, Noe_Event_Chat.Chat_LogOut
                                        Threading.Thread.Sleep(50)
                                        Send_Get_User()
                                End Select

                        End Select

                    Catch ex As Exception
                        AppState.LogException(ex)
                    End Try

                End If
            Next
        Loop
    End Sub

    ''' <summary>
    ''' ارسال دستورات به سرور که هر کدام از دستورات یک کد دارند
    ''' </summary>
    Public Sub Send(ByVal R_User As String, ByVal msg As String, ByVal Noe_Event As Noe_Event_Chat)
        Dim tmpMSG As String = msg
        Dim Massage As String = ""
        Select Case Noe_Event
            Case Noe_Event_Chat.Chat_Login, Noe_Event_Chat.Chat_LogOut, Noe_Event_Chat.Chat_Send
                Massage = "ا" & Noe_Event & softwareType
                Massage &= "،" & RALVELIN_Public.Mdl_EncryptStr(codeUserValue, "^")
                Massage &= "،" & RALVELIN_Public.Mdl_EncryptStr(nameUserValue, "^")
                Massage &= "،" & RALVELIN_Public.Mdl_EncryptStr(R_User, "^")
                Massage &= "،" & RALVELIN_Public.Mdl_EncryptStr(tmpMSG, "^")
            Case Noe_Event_Chat.Chat_Client_Rec
                Massage = "ا" & Noe_Event & softwareType
                Massage &= "،" & RALVELIN_Public.Mdl_EncryptStr(codeUserValue, "^")
            Case Noe_Event_Chat.Caht_Get_List_User
                Massage = "ا" & Noe_Event & softwareType
                Massage &= "،" & RALVELIN_Public.Mdl_EncryptStr(codeUserValue, "^")
        End Select

        Dim data As Byte() = textEncoding.GetBytes(Massage)
        Try
            clientSocket.BeginSend(data, 0, data.Length, SocketFlags.None, sendCallback, Nothing)
        Catch ex As System.Exception
            AppState.LogException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' ارسال اظهار وجود برای گرفتن لیست کاربرانی که در حال حاظر آنلاین هستند
    ''' </summary>
    Public Sub Send_Get_User()
        Send("", "", Noe_Event_Chat.Caht_Get_List_User)
    End Sub


    ''' <summary>
    ''' تابع که آی پی سیستم کاربر را بر میگرداند که در حالت اس کیو ال استفاده میشه و آی پی سیستم هر کامیوتر که کاربر باشه بر میگرداند
    ''' </summary>
    Public Shared Function GetIPAddress() As String
        Dim strHostName As String = System.Net.Dns.GetHostName()
        Dim iphe As System.Net.IPHostEntry = System.Net.Dns.GetHostByName(strHostName)

        Dim ipadress As New IPAddress(iphe.AddressList(0).Address)
        Dim tmp As String = ipadress.ToString
        iphe = Nothing
        Return tmp

    End Function

End Class


Public Class MessageEventArgs
    Inherits EventArgs

    Public ReadOnly Message As String
    Public ReadOnly User_Send As Int64
    Public ReadOnly User_Send_Name As String
    Public ReadOnly User_Recive As String

    ''' <summary>
    ''' این تابع برای وقتی استفاده میشه که مولفه چت ارتباطش با سرور برفزار شده و باید به دستگاه های دیگر پیام داده بشده
    ''' دراین صورت با ارث بری از
    ''' </summary>
    Public Sub New(ByVal message As String, ByVal User_Send As Int64, ByVal User_Send_Name As String, ByVal User_Recive As String)
        Me.Message = message
        Me.User_Send = User_Send
        Me.User_Send_Name = User_Send_Name
        Me.User_Recive = User_Recive

    End Sub

End Class
Public Delegate Sub MessageEventHandler(ByVal sender As Object, ByVal e As MessageEventArgs)
