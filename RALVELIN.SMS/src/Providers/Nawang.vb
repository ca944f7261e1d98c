' Wraps a SOAP SMS web service behind one module that keeps the account name, password, sender
' number and a single shared service proxy. Login (and optionally SetProxy) should run first,
' because every send, status and receive call passes the stored credentials and sender number.
' Calls return zero or negative on success and a positive service code on failure, which ErrorText
' turns into text. Bulk calls split their arrays into batches, pause between service requests and
' join the per-batch results back into one array in input order.
Imports RALVELIN.SMS.WS_SmsG
Imports System.Threading

Namespace Providers
Module Nawang
    '-------------------------------------------
    Public Info As String
    ''' <summary>
    ''' Reused by every service call after Login stores it.
    ''' </summary>
    Private _Username As String
    Private _Password As String
    Public SenderNumber As String
    '-------------------------------------------
    Private Service As New samWSDL
    '-------------------------------------------
    Public Function ErrorText(ByVal x As Integer) As String
        Dim r As String
        ' Implicit conversion makes unmapped codes come back as their own digits, for example 99
        ' gives "99".
        r = x
        Select Case x
            Case 1 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15224)
            Case 2 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15294)
            Case 3 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15350)
            Case 11 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15402)
            Case 21, 22 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15448)
            Case 51 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15502)
            Case 52 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15574)
            Case 53 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15652)
            Case 54 : r = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(15738)
        End Select

        Return r
    End Function
    '-------------------------------------------
    Public Function Login(Optional ByVal Username As String = "", Optional ByVal Password As String = "") As Boolean
        ' Empty arguments keep the earlier values, so a later Login() only re-applies the timeout
        ' and stored credentials.
        If Username <> "" Then _Username = Username
        If Password <> "" Then _Password = Password
        ' Sixty seconds per request, in milliseconds.
        Service.Timeout = 60000

        Dim x As New System.Net.NetworkCredential(_Username, _Password)
        Service.Credentials = x
        ' No request is made here, so wrong credentials only show up as codes from later calls.
        Return True
    End Function
    '-------------------------------------------
    Public Function SendMessage(ByVal Messages As String, ByVal Numbers As String, ByRef Code As Integer) As Double
        Dim r As Long, i As Integer

        ' The service writes the new message id into r by reference.
        i = Service.send(_Username, _Password, Messages, SenderNumber, Numbers, r, Nothing)
        If Val(i) <> 27 Then
            ' Zero or negative means success, so the id is returned and Code is left unchanged.
            If Val(i) <= 0 Then
                Return r
            Else
                Code = i
            End If
        Else
            ' Code 27 is returned directly and Code is not set.
            Return Val(i)
        End If

        ' Failure path: the caller reads the reason from Code, not from the return value.
        Return 0
    End Function
    '-------------------------------------------
    Public Function SendMessages(ByRef Messages() As String, ByRef Numbers() As String, ByRef MessagesId() As Double, ByVal Count As Long) As Integer
        Dim i As Object, j As Integer
        Dim _Messages(), _Numbers() As String, _id() As Long

        On Error GoTo Err

        Dim Cnt As Integer
        Cnt = Count
        Dim _MessagesId() As Double = {}

        ' With 5 messages and Count 2, batches start at 0, 2 and 4; the last one sees 1 remaining
        ' and shrinks Cnt to 1.
        For i = 0 To Messages.Length - 1 Step Cnt
            Select Case Messages.Length - i
                Case 0
                Case Is >= Cnt
                    Cnt = Count
                Case Is < Cnt
                    Cnt = Messages.Length - i
            End Select

            ReDim _Messages(Cnt - 1), _Numbers(Cnt - 1), _id(Cnt - 1)
            Array.Copy(Messages, i, _Messages, 0, Cnt)
            ' Numbers must be at least as long as Messages, or the copy raises and the handler
            ' returns its error number.
            Array.Copy(Numbers, i, _Numbers, 0, Cnt)
            j = Service.multiSend(_Username, _Password, _Messages, SenderNumber, _Numbers, Nothing, _id)

            If j <= 0 Then
                Thread.Sleep(2000)
                ' The result array grows by one batch, and ids are copied at the same offset i as
                ' their messages.
                ReDim Preserve _MessagesId(_MessagesId.Length + Cnt - 1)
                Array.Copy(_id, 0, _MessagesId, i, Cnt)
            Else
                ' The first failing batch stops the run, and MessagesId is left unassigned.
                Return j
            End If
        Next
        MessagesId = _MessagesId
        Return 0
Err:
        Return Err.Number
    End Function
    '------------------------------------------------------
    Public Function SendMultiple(ByRef Messages() As String, ByRef Numbers() As String, ByRef MessagesId() As Double) As Integer
        Dim r As Integer

        On Error GoTo Err
        Dim ma() As Long = Nothing
        r = Service.multiSend(_Username, _Password, Messages, SenderNumber, Numbers, Nothing, ma)
        If r <= 0 Then
            ' The ids are resized to however many the service returned, then copied in.
            ReDim Preserve MessagesId(ma.Length - 1)
            Array.Copy(ma, 0, MessagesId, 0, ma.Length)
            ' Leaving here returns the function's default of 0.
            Exit Function
        End If
Err:
        ' Without a runtime error, r still holds the service's positive failure code.
        If Err.Number <> 0 Then r = Err.Number
        SendMultiple = r
    End Function
    '------------------------------------------------------
    Public Function GetStatuses(ByRef MessagesId() As Double, ByRef Code As Integer, ByVal Count As Long) As Integer()
        Dim i As Object, Cnt, Cnt1 As Integer

        On Error GoTo Err
        ' Ids are converted to Long because the status request takes Long ids.
        Dim _MessagesId(UBound(MessagesId)) As Long

        For i = 0 To UBound(MessagesId)
            _MessagesId(i) = Val(MessagesId(i))
        Next

        Cnt = Count
        Dim sz() As Long
        Dim iCode() As Long = {}
        For i = 0 To _MessagesId.Length - 1 Step Cnt
            Dim st() As Long
            Select Case _MessagesId.Length - i
                Case 0
                Case Is >= Cnt
                    Cnt = Count
                Case Is < Cnt
                    Cnt = _MessagesId.Length - i
            End Select
            ReDim sz(Cnt - 1)
            Array.Copy(_MessagesId, i, sz, 0, Cnt)

            st = Nothing
            ReDim st(Cnt - 1)
            Cnt1 = Service.getMessageStatuses(_Username, _Password, sz, st)
            ' Half a second pause between status batches.
            Thread.Sleep(500)

            ReDim Preserve iCode(iCode.Length + Cnt - 1)
            ' An empty status reply ends the whole call with Nothing.
            If st.Length = 0 Then Return Nothing
            Array.Copy(st, 0, iCode, i, Cnt)
        Next

        ' Each Long status passes through its string form to become an Integer.
        Return Array.ConvertAll(iCode, Function(u As Long) Int32.Parse(u))
Err:
        ' Any runtime error shows a message box and returns Nothing.
        MsgBox(Err.Description)
    End Function
    '-------------------------------------------
    Public Function ReceiveMessages(ByRef MessagesID() As Double, ByRef Numbers() As String, ByRef Messages() As String, ByRef _Date() As DateTime) As Integer
        Dim a1 As Integer

        On Error GoTo Err
        Dim a2() As gMessageArray = Nothing
        Dim I As Integer
        ' Incoming messages for SenderNumber are fetched into a2.
        Dim R As Integer = Service.getMessages(_Username, _Password, 0, True, "", SenderNumber, a1, a2)

        If R > 0 Then Return R
        ' With no messages, the caller's four arrays are left as they were.
        If a2.Length > 0 Then
            ReDim Messages(a2.Length - 1)
            ReDim Numbers(a2.Length - 1)
            ReDim MessagesID(a2.Length - 1)
            ReDim _Date(a2.Length - 1)

            For I = 0 To a2.Length - 1
                Messages(I) = a2(I).message
                Numbers(I) = a2(I).from
                MessagesID(I) = a2(I).messageId
                _Date(I) = a2(I).date
            Next
        End If
        Return 0
Err:
        MsgBox(Err.Description)
        Return Err.Number
    End Function
    Public Function Check(ByVal x As String) As Integer
        On Error GoTo Err
        ' Always returns 0.
        Return 0
Err:
        Return Err.Number
    End Function

    Public Function GetBalance() As Double
        ' Nothing becomes 0 for a Double.
        Return Nothing
    End Function
    '------------------------------------------------------
    Public Function SetProxy(ByVal x As System.Net.WebProxy) As Boolean
        ' Affects every later request on the shared service proxy.
        Service.Proxy = x
        Return True
    End Function
End Module
End Namespace
