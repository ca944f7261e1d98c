Imports System.Net
Imports System.Threading
Imports Xunit
Imports RALVELIN.VOIP
Imports RALVELIN.Chat

''' <summary>
''' The phone line (RALVELIN.VOIP), chat (RALVELIN.Chat) and Telegram (RALVELIN.Telegram) parts against their stand-ins, each started
''' in-process on a free 127.0.0.1 port (stubs/Asterisk, stubs/ChatServer) or kept locally (stubs/TLSharp).
''' </summary>
Public Class CommsTests

    ''' <summary>Runs the UI queue (Invoke calls from the readers) until the condition holds or 10 s pass.</summary>
    Private Shared Function WaitFor(ByVal Condition As Func(Of Boolean)) As Boolean
        Dim Until As Date = Now.AddSeconds(10)
        Do Until Condition() OrElse Now > Until
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return Condition()
    End Function

    <Fact>
    Public Sub Ringing_call_from_Asterisk_shows_on_the_line_with_the_callers_number()
        Dim Ami As New Asterisk.AmiServer("crm", "secret")
        Dim Port As Integer = Ami.Start(IPAddress.Loopback, 0)
        Dim Line As New CallLine
        Dim Handle As IntPtr = Line.Handle
        Dim Asked As Z_Contact = Nothing
        AddHandler Line.Find_Number, Sub(F As Form, C As Z_Contact) Asked = C
        Try
            Assert.True(Line.Connect("201", "127.0.0.1", Port, "crm", "secret", "021", "9"))
            Ami.SendEvent("Event: Newstate" & vbLf & "ChannelState: 5" & vbLf & "CallerIDNum: 201" & vbLf &
                          "ConnectedLineNum: 22334455" & vbLf & "Uniqueid: 1700000000.1" & vbLf)
            Assert.True(WaitFor(Function() Line.Status = Z_Asterisk.Status_Line.RingIN))
            Assert.Equal("22334455", Asked.TelNumber)
        Finally
            Line.Logoff()
            For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                If TypeOf F Is RALVELIN.VOIP.Notification Then F.Close() ' the ring pop-up; other tests' windows stay
            Next
            Ami.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Chat_message_from_one_client_reaches_the_other_through_the_server()
        Dim Server As New ChatServer.ChatServer
        Dim Port As Integer = Server.StartServer(IPAddress.Loopback, 0)
        Dim A As New Chat_Client(Chat_Client.Noe_Software.CRM, 1, "علی", "127.0.0.1", Port)
        Dim B As New Chat_Client(Chat_Client.Noe_Software.CRM, 2, "رضا", "127.0.0.1", Port)
        Dim Got As MessageEventArgs = Nothing
        Dim Texts As New Concurrent.ConcurrentQueue(Of String)
        AddHandler B.Recived, Sub(S As Object, E As MessageEventArgs)
                                  Texts.Enqueue(E.Message)
                                  If E.Message <> "سلام، خوبی؟" Then Return
                                  Got = E
                                  ' B's reader is held here, so the next two messages wait in its socket and come in one read.
                                  Thread.Sleep(500)
                              End Sub
        Try
            A.Enabled = True
            B.Enabled = True
            Thread.Sleep(300)
            A.Send("2", "سلام، خوبی؟", Chat_Client.Noe_Event_Chat.Chat_Send)
            Assert.True(WaitFor(Function() Got IsNot Nothing))
            Assert.Equal(1L, Got.User_Send)
            Assert.Equal("علی", Got.User_Send_Name)
            A.Send("2", "دوم", Chat_Client.Noe_Event_Chat.Chat_Send)
            A.Send("2", "سوم", Chat_Client.Noe_Event_Chat.Chat_Send)
            Assert.True(WaitFor(Function() Texts.Contains("سوم")))
            Assert.Contains("دوم", Texts)
        Finally
            A.Dispose()
            B.Dispose()
            Server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Telegram_message_is_sent_through_the_stand_in()
        ' A signed-in session with one contact, as the stand-in keeps it in "<phone>.dat".
        Dim Phone As String = "00989120000001"
        Dim Store As New TLSharp.Core.FileSessionStore
        Dim Session As New TLSharp.Core.Session(Store, Phone)
        Session.TLUser = New TeleSharp.TL.TLUser With {.id = 1, .phone = Phone}
        Session.Contacts.Add(New TeleSharp.TL.TLUser With {.id = 2, .phone = "00989120000002"})
        IO.File.Delete(Phone & ".dat")
        Try
            Dim Client As New RALVELIN.Telegram.Telegram("+989120000001", Session.ToBytes())
            Assert.True(Client.Z_Connect().Result)
            Assert.True(Client.Z_Sent_Message_To_Phone("+989120000002", "سلام").Result)
            Dim Sent = Store.Load(Phone).Messages.Single()
            Assert.Equal("سلام", Sent.message)
            Assert.Equal(2, CType(Sent.to_id, TeleSharp.TL.TLPeerUser).user_id)
            ' A number that is not a contact yet is imported and gets the message at once.
            Assert.True(Client.Z_Sent_Message_To_Phone("+989120000003", "درود").Result)
            Assert.Equal(2, Store.Load(Phone).Messages.Count)
        Finally
            IO.File.Delete(Phone & ".dat")
        End Try
    End Sub
End Class
