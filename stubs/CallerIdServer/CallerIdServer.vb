' Stand-in for the caller-ID server (not in the repo) that owns the caller-ID device and that CallerID's
' Caller_Client connects to. Wire format (Caller_Client.vb): TCP, UTF-8, no framing, so each message is one
' write, spaced apart. The client sends "CI<TAB>CON" after it connects; the server answers with the device
' state "CI<TAB>OK" and then sends "CI<TAB><code>[<TAB><line>[<TAB><number>[<TAB><ID_Call>]]]" with the codes
' OK / NO (device sending or not), CN / DC (no phone cable / line cable dropped), DG (digits dialled),
' OF / ON (handset picked up / put down), IN / OU (incoming / outgoing call with its number).
' The events it is given ("IN 1 02144556677", "OF 1", "DG 1 5", "OU 2 0912...", "ON 1", "OK" ...) are sent
' to every connected program. As the real server does, it writes the Call_Event rows the program reads:
' IN and OU insert a row (Time_Call_S now, IS_In 1 / 0) whose ID_Call goes out with the message; ON ends the
' line's call (Time_Call_E now) unless it was an incoming call never picked up, which stays a missed call
' (Time_Call_E NULL).
' Usage: mono CallerIdServer.exe [--db <connection string>] [--address A] [--port N] [--gap ms]
'                                [--file events.txt] [event ...]
' Events come from the arguments, then the file, then standard input, one per line; each waits until a
' program is connected. The address and port default to the program's setting: IP_Server and Port_Server of
' the Setting row of its database (RALVELIN_CallerID on the SQL Server stand-in at 127.0.0.1).
Imports System.Data.SqlClient
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class Server
    Public Const Default_DB As String = "Data Source=127.0.0.1;Initial Catalog=RALVELIN_CallerID;User ID=sa;Password=x;Pooling=False"
    ''' <summary>Milliseconds between two messages written to the same program.</summary>
    Public Gap_Ms As Integer = 150
    Public ReadOnly Connection_String As String
    Public Address As String = "127.0.0.1"
    Public Port As Integer = 2356
    Private Listener As TcpListener
    Private ReadOnly Clients As New List(Of Client)
    ''' <summary>The call in progress on each line: its ID_Call, whether it came in and whether it was picked up.</summary>
    Private ReadOnly Calls As New Dictionary(Of Integer, Line_Call)

    Private Class Line_Call
        Public ID_Call As Long
        Public IS_In As Boolean
        Public Answered As Boolean
    End Class

    Public Sub New(Optional ByVal Connection_String As String = Default_DB)
        Me.Connection_String = Connection_String
    End Sub

    ''' <summary>Takes the address and port from the program's Setting row (IP_Server, Port_Server).</summary>
    Public Sub Read_Setting()
        Using Con As New SqlConnection(Connection_String), Cmd As New SqlCommand("Select IP_Server, Port_Server From Setting Where Code_Set = 1", Con)
            Con.Open()
            Using R = Cmd.ExecuteReader
                If R.Read Then Address = R.GetString(0).Trim : Port = CInt(R(1))
            End Using
        End Using
    End Sub

    ''' <summary>Listens on Address:Port (port 0 takes a free one) and returns the port.</summary>
    Public Function Start() As Integer
        Listener = New TcpListener(IPAddress.Parse(Address), Port)
        ' A restarted server takes its port back at once.
        Listener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        Listener.Start()
        Port = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Dim T As New Thread(AddressOf Accept_Loop) With {.IsBackground = True}
        T.Start()
        Return Port
    End Function

    Public Sub [Stop]()
        Listener.Stop()
        SyncLock Clients
            For Each C In Clients
                C.Close()
            Next
            Clients.Clear()
        End SyncLock
    End Sub

    ''' <summary>The number of programs that have sent CI CON.</summary>
    Public ReadOnly Property Connected As Integer
        Get
            SyncLock Clients
                Return Clients.FindAll(Function(C) C.Joined).Count
            End SyncLock
        End Get
    End Property

    Private Sub Accept_Loop()
        Try
            Do
                Dim C As New Client(Listener.AcceptSocket(), Gap_Ms)
                SyncLock Clients
                    Clients.Add(C)
                End SyncLock
                Dim T As New Thread(Sub() Serve(C)) With {.IsBackground = True}
                T.Start()
            Loop
        Catch ex As Exception
            ' The listener was stopped.
        End Try
    End Sub

    Private Sub Serve(ByVal C As Client)
        Dim Buffer(8191) As Byte
        Try
            Dim N As Integer = C.Socket.Receive(Buffer)
            Do While N > 0
                If Encoding.UTF8.GetString(Buffer, 0, N).Contains("CI" & vbTab & "CON") Then
                    Console.WriteLine("<< CI CON")
                    C.Send("CI" & vbTab & "OK")
                    C.Joined = True
                End If
                N = C.Socket.Receive(Buffer)
            Loop
        Catch ex As Exception
        End Try
        SyncLock Clients
            Clients.Remove(C)
        End SyncLock
        C.Close()
    End Sub

    ''' <summary>
    ''' Plays one event ("IN 1 02144556677", "ON 1", "OK" ...; fields apart by spaces or tabs) once a
    ''' program is connected (waiting up to Wait_Ms), writing its Call_Event row first. Returns the
    ''' message sent, or Nothing for an empty line or an unknown code.
    ''' </summary>
    Public Function Feed(ByVal Text As String, Optional ByVal Wait_Ms As Integer = 30000) As String
        Dim F() As String = Text.Split(New Char() {" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries)
        If F.Length = 0 Then Return Nothing
        Dim Code As String = F(0).ToUpperInvariant
        Dim Line As Integer = If(F.Length > 1, CInt(Val(F(1))), 0)
        Dim Number As String = If(F.Length > 2, F(2), "")
        Dim Msg As String
        Select Case Code
            Case "OK", "NO", "CN", "DC"
                Msg = "CI" & vbTab & Code
            Case "OF"
                If Calls.ContainsKey(Line) Then Calls(Line).Answered = True
                Msg = "CI" & vbTab & Code & vbTab & Line
            Case "ON"
                If Calls.ContainsKey(Line) Then
                    If Calls(Line).Answered OrElse Not Calls(Line).IS_In Then
                        Execute("Update Call_Event Set Time_Call_E = GETDATE() Where ID_Call = @ID", New SqlParameter("@ID", Calls(Line).ID_Call))
                    End If
                    Calls.Remove(Line)
                End If
                Msg = "CI" & vbTab & Code & vbTab & Line
            Case "DG"
                Msg = "CI" & vbTab & Code & vbTab & Line & vbTab & Number
            Case "IN", "OU"
                Dim IS_In As Boolean = Code = "IN"
                ' An outgoing call is dialled with the handset already up.
                Dim C As New Line_Call With {.IS_In = IS_In, .Answered = Not IS_In}
                C.ID_Call = CLng(Execute("Insert into Call_Event (Code_Line, Time_Call_S, Tel, IS_In) Values (@Line, GETDATE(), @Tel, @IS_In); Select SCOPE_IDENTITY()",
                                         New SqlParameter("@Line", Line), New SqlParameter("@Tel", Number), New SqlParameter("@IS_In", IS_In)))
                Calls(Line) = C
                Msg = "CI" & vbTab & Code & vbTab & Line & vbTab & Number & vbTab & C.ID_Call
            Case Else
                Return Nothing
        End Select
        Dim Until As Date = Now.AddMilliseconds(Wait_Ms)
        Do While Connected = 0 AndAlso (Wait_Ms < 0 OrElse Now < Until)
            Thread.Sleep(50)
        Loop
        Console.WriteLine(">> " & Msg.Replace(vbTab, " "))
        SyncLock Clients
            For Each Cl In Clients
                If Cl.Joined Then Cl.Send(Msg)
            Next
        End SyncLock
        Return Msg
    End Function

    Private Function Execute(ByVal SQL As String, ByVal ParamArray Params() As SqlParameter) As Object
        Using Con As New SqlConnection(Connection_String), Cmd As New SqlCommand(SQL, Con)
            Cmd.Parameters.AddRange(Params)
            Con.Open()
            Return Cmd.ExecuteScalar
        End Using
    End Function

    ''' <summary>One connected program; its messages go out one per write, Gap ms apart.</summary>
    Private Class Client
        Public ReadOnly Socket As Socket
        Public Joined As Boolean
        Private ReadOnly Outbox As New Concurrent.BlockingCollection(Of String)

        Public Sub New(ByVal Socket As Socket, ByVal Gap As Integer)
            Me.Socket = Socket
            Dim T As New Thread(Sub()
                                    Try
                                        For Each M As String In Outbox.GetConsumingEnumerable
                                            Socket.Send(Encoding.UTF8.GetBytes(M))
                                            Thread.Sleep(Gap)
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End Sub) With {.IsBackground = True}
            T.Start()
        End Sub
        Public Sub Send(ByVal Msg As String)
            Try
                Outbox.Add(Msg)
            Catch ex As Exception
            End Try
        End Sub
        Public Sub Close()
            Outbox.CompleteAdding()
            Try
                Socket.Close()
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Class

Module Program
    Sub Main(ByVal Args() As String)
        Dim DB As String = Server.Default_DB, Address As String = Nothing, Port As Integer = -1, Gap As Integer = -1
        Dim File As String = Nothing
        Dim Events As New List(Of String)
        Dim I As Integer = 0
        Do While I < Args.Length
            Select Case Args(I)
                Case "--db" : I += 1 : DB = Args(I)
                Case "--address" : I += 1 : Address = Args(I)
                Case "--port" : I += 1 : Port = CInt(Args(I))
                Case "--gap" : I += 1 : Gap = CInt(Args(I))
                Case "--file" : I += 1 : File = Args(I)
                Case Else
                    ' An event given in the arguments is its code and the fields that follow, up to the next code.
                    If Events.Count > 0 AndAlso Not IsCode(Args(I)) Then Events(Events.Count - 1) &= " " & Args(I) Else Events.Add(Args(I))
            End Select
            I += 1
        Loop
        Dim S As New Server(DB)
        Try
            S.Read_Setting()
        Catch ex As Exception
            Console.Error.WriteLine("Setting row not read (" & ex.Message & "); using " & S.Address & ":" & S.Port)
        End Try
        If Address <> Nothing Then S.Address = Address
        If Port >= 0 Then S.Port = Port
        If Gap >= 0 Then S.Gap_Ms = Gap
        Console.WriteLine("caller-ID server stand-in on " & S.Address & ":" & S.Start())
        If File <> Nothing Then Events.AddRange(IO.File.ReadAllLines(File))
        For Each E In Events
            S.Feed(E, Timeout.Infinite)
        Next
        Dim L As String = Console.ReadLine
        Do While L IsNot Nothing
            S.Feed(L, Timeout.Infinite)
            L = Console.ReadLine
        Loop
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Function IsCode(ByVal Arg As String) As Boolean
        Return Array.IndexOf({"OK", "NO", "CN", "DC", "DG", "OF", "ON", "IN", "OU"}, Arg.ToUpperInvariant) >= 0
    End Function
End Module
