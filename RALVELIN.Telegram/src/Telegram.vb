' Wraps a TLSharp TelegramClient for one phone number. It normalizes the number, seeds a
' file-based session store from supplied bytes, connects, and runs a code-based login when the
' session is not yet authorized. It then resolves a phone number or @username to a user peer in
' order to send text or read messages. Z_Connect must run before any method that uses client,
' because client is only created there. Results reach callers through events, and the connect,
' login, send and read methods show caught exceptions in a message box instead of rethrowing them.
Imports TLSharp.Core
Imports System.Threading.Tasks
Imports TeleSharp.TL
Imports TeleSharp.TL.Messages

Public Class Telegram
    ' Property Basic
    Public Event New_Auth(ByVal Sender As Object, ByVal Z_HashCode As String, ByVal Z_PhoneCode As String)
    Public Event Connected(ByVal Sender As Object)
    Public Event UserAuthorized(ByVal Sender As Object)
    Public Event Sending(ByVal Sender As Object)
    Public Event Recive_Meesage(ByVal Sender As Object, ByVal Messages As TLMessage)
    Public Event Recive_History(ByVal Sender As Object, ByVal Messages As TLMessage)
    ''' <summary>
    ''' Holds the normalized number, which is used as both the login phone and the session key.
    ''' </summary>
    Property Z_MyPhone As String
    Private WithEvents client As TelegramClient
    ''' <summary>
    ''' Written only by Z_Connect: True after a successful connect even if the login step did not
    ''' finish, and False when the connect fails or throws.
    ''' </summary>
    Private cIS_Connected As Boolean


    ''' <summary>
    ''' Fix_Number runs first so the ".dat" name matches the one Save_Session reads. Supplied
    ''' session bytes are stored only when that file is absent, so an existing session file wins
    ''' over the argument.
    ''' </summary>
    Public Sub New(ByVal Z_MyPhone As String, Optional ByVal Session() As Byte = Nothing)
        Me.Z_MyPhone = Fix_Number(Z_MyPhone)
        Dim Fn As String = Me.Z_MyPhone + ".dat"
        If System.IO.File.Exists(Fn) = False Then
            If Session Is Nothing = False Then
                Call Load_Session_FromBytes(Session)
            End If
        End If
        Task.Delay(100)
    End Sub
    ''' <summary>
    ''' Requires Z_Connect to have created client first.
    ''' </summary>
    Function IS_UserAuthorized() As Boolean
        Return client.IsUserAuthorized()
    End Function
    ' Make New Sesion
    Public Sub Load_Session_FromBytes(ByVal bytes() As Byte)
        Dim se As Session = Nothing
        Dim s As TLSharp.Core.FileSessionStore = New TLSharp.Core.FileSessionStore
        se = Session.FromBytes(bytes, s, Me.Z_MyPhone)
        s.Save(se)
    End Sub
    ''' <summary>
    ''' Returns the session file's bytes for this phone so they can be handed back to the
    ''' constructor later. If the file is missing, the result is the preallocated array of 2049 zero
    ''' bytes (indices 0 to 2048). After an error the result is Nothing.
    ''' </summary>
    Public Function Save_Session() As Byte()
        Try
            Dim rt(2048) As Byte
            Dim Fn As String = Me.Z_MyPhone + ".dat"
            If System.IO.File.Exists(Fn) Then
                rt = System.IO.File.ReadAllBytes(Fn)
            End If
            Return rt
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Nothing
    End Function
    ' Conect to Telegerm
    Function IS_Connected() As Boolean
        Return cIS_Connected
    End Function
    ''' <summary>
    ''' Examples: "+989121234567" becomes "00989121234567" through Replace. "989121234567" gains a
    ''' leading "00" and gives the same result. "09121234567" is unchanged. Only the 98 code is
    ''' rewritten.
    ''' </summary>
    Private Function Fix_Number(ByVal Phone_Number As String) As String
        Dim rt As String = Phone_Number.Replace("+98", "0098")
        If rt.StartsWith("98") Then
            rt = "00" + rt
        End If
        Return rt
    End Function
    ''' <summary>
    ''' Builds a fresh client on each call, replacing any earlier one. When the connection succeeds
    ''' but the session is not authorized, it awaits the interactive login before reporting success,
    ''' so the result is True even if that login was cancelled or failed.
    ''' </summary>
    Public Async Function Z_Connect() As Task(Of Boolean)
        Task.Delay(1500)
        Try
            Dim mfsession = New FileSessionStore()
            Me.client = New TelegramClient(0, "YOUR_API_HASH", mfsession, Me.Z_MyPhone, Nothing)
            Dim rt As Boolean = Await Me.client.ConnectAsync(False)
            If rt = True Then
                RaiseEvent Connected(Me)
                If Me.IS_UserAuthorized Then
                    RaiseEvent UserAuthorized(Me)
                Else
                    ' Register the phone ? 
                    Await Z_MakeAuth()
                End If
                Me.cIS_Connected = True
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.cIS_Connected = False
        Return False
    End Function
    ''' <summary>
    ''' Requests a code for Z_MyPhone, shows the returned hash, prompts for the received code, then
    ''' signs in with the phone, hash and code. Input whose Val is 0 (empty, non-numeric or "0")
    ''' stops before New_Auth is raised. New_Auth fires before MakeAuthAsync, so handlers see the
    ''' code even if sign-in then fails.
    ''' </summary>
    Public Async Function Z_MakeAuth() As Task
        Try
            Dim hash As String = Await Me.client.SendCodeRequestAsync(Me.Z_MyPhone)
            MsgBox(hash)
            Task.Delay(1500)
            Dim code As String = InputBox("لطفا کد فعال سازی را وارد کنید")
            If Val(code) = 0 Then Exit Function
            RaiseEvent New_Auth(Me, hash, code)
            Dim user As TLUser = Await Me.client.MakeAuthAsync(Me.Z_MyPhone, hash, code)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Has no exception handling, so failures surface as a faulted task for the caller.
    ''' </summary>
    Public Async Function Z_IS_Register(ByVal Phone_Number As String) As Task(Of Boolean)
        Return Await client.IsPhoneRegisteredAsync(Fix_Number(Phone_Number))
    End Function
    ''' <summary>
    ''' Input starting with "@" is compared case-insensitively against each contact's username. Any
    ''' other input is compared after normalizing both sides, so "+98912..." matches a contact
    ''' stored as "98912...". One peer object is overwritten for each contact and returned at the
    ''' first match.
    ''' </summary>
    Public Async Function Get_ID_Contact(ByVal Phone_Number As String) As Task(Of TeleSharp.TL.TLInputPeerUser)
        If Phone_Number = Nothing Then Return Nothing
        Phone_Number = Fix_Number(Phone_Number)
        Dim contacts As TeleSharp.TL.Contacts.TLContacts = Await client.GetContactsAsync()
        Dim User_id As New TeleSharp.TL.TLInputPeerUser
        For i = 0 To contacts.users.lists.Count - 1
            Dim mm As TLUser = contacts.users.lists.Item(i)
            If Left(Phone_Number, 1) = "@" Then
                User_id.user_id = mm.id
                User_id.access_hash = CLng(mm.access_hash)
                If UCase("@" & mm.username) = UCase(Phone_Number) Then
                    Return User_id
                End If
            Else
                User_id.user_id = mm.id
                User_id.access_hash = CLng(mm.access_hash)
                If Fix_Number(mm.phone) = Phone_Number Then
                    Return User_id
                End If
            End If
        Next

        ' When no contact matches, the number is imported as a new contact and the imported user
        ' is returned; Nothing is returned only if the import yields no user.
        Dim nwcontact As New TeleSharp.TL.TLVector(Of TeleSharp.TL.TLInputPhoneContact)
        ' The import request carries one contact with fixed names, and the first TLUser in the
        ' reply fills the same peer object.
        Dim ff As New TLInputPhoneContact
        ff.phone = Phone_Number
        ff.first_name = "Test"
        ff.last_name = "Test"
        nwcontact.lists.Add(ff)
        Dim fue As New TeleSharp.TL.Contacts.TLRequestImportContacts
        fue.contacts = nwcontact
        Dim g As TeleSharp.TL.Contacts.TLImportedContacts = Await client.SendRequestAsync(Of TeleSharp.TL.Contacts.TLImportedContacts)(fue)
        For Each nu As TLAbsUser In g.users.lists
            Dim nm As TLUser = TryCast(nu, TLUser)
            If nm IsNot Nothing Then
                User_id.user_id = nm.id
                User_id.access_hash = CLng(nm.access_hash)
                Return User_id
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' True means SendMessageAsync completed and Sending was raised. Any exception is shown and
    ''' gives False.
    ''' </summary>
    Public Async Function Z_Sent_Message_To_Phone(ByVal Phone_Number As String, ByVal Send_Text As String) As Task(Of Boolean)
        Try
            Dim Send_To As TeleSharp.TL.TLInputPeerUser = Await Get_ID_Contact(Phone_Number)
            ' False here covers a number for which no user could be found or imported.
            If Send_To Is Nothing Then Return False
            Await client.SendMessageAsync(Send_To, Send_Text)
            Task.Delay(300)
            RaiseEvent Sending(Me)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function
    Public Async Function Z_Sent_Picture_To_Phone(ByVal Phone_Number As String, ByVal Pic_Name As String, ByVal Pic_File() As Byte) As Task(Of Boolean)
        Try
            Dim Send_To As TeleSharp.TL.TLInputPeerUser = Await Get_ID_Contact(Phone_Number)
            If Send_To Is Nothing Then Return False
            Dim hfile As Boolean
            Task.Delay(500)
            If hfile Then
                RaiseEvent Sending(Me)
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Reads the picture from Pic_Dir and delegates to the byte-array overload. A missing file
    ''' returns False without any server call.
    ''' </summary>
    Public Async Function Z_Sent_Picture_To_Phone(ByVal Phone_Number As String, ByVal Pic_Name As String, ByVal Pic_Dir As String) As Task(Of Boolean)
        Try
            Dim Pic_File() As Byte = Nothing
            If System.IO.File.Exists(Pic_Dir) Then
                Pic_File = System.IO.File.ReadAllBytes(Pic_Dir)
                Return Await Me.Z_Sent_Picture_To_Phone(Phone_Number, Pic_Name, Pic_File)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Loads the user's dialogs and raises Recive_Meesage, in list order, for each incoming message
    ''' (out = False) in the returned message list. Entries that are not TLMessage are skipped.
    ''' </summary>
    Public Async Function Z_Get_Messages(ByVal Ofset As Integer, ByVal Limit As Integer, ByVal Max_ID As Integer) As Task
        Try
            Dim Mm As TLDialogs = Await client.GetUserDialogsAsync()
            If Mm Is Nothing = False Then
                Dim Ch As List(Of TLAbsMessage) = Mm.messages.lists
                For i = 0 To Ch.Count - 1
                    Dim K As TLMessage = TryCast(Ch.Item(i), TLMessage)
                    If K IsNot Nothing AndAlso K.out = False Then
                        RaiseEvent Recive_Meesage(Me, K)
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Resolves the peer the same way the send methods do. The history call takes its arguments in
    ''' the order offset, Max_ID, Limit, which differs from this method's parameter order.
    ''' </summary>
    Public Async Function Z_Get_History(ByVal Phone_Number As String, ByVal Ofset As Integer, ByVal Limit As Integer, ByVal Max_ID As Integer) As Task
        Try
            Dim Send_To As TeleSharp.TL.TLInputPeerUser = Await Get_ID_Contact(Phone_Number)
            If Send_To Is Nothing Then Exit Function
            Dim lh As TLAbsMessages = Await client.GetHistoryAsync(Send_To, Ofset, Max_ID, Limit)
            If lh Is Nothing Then
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function
End Class
