' Wraps a shared SMS web service object for logging in, checking credit, querying delivery states
' and reading received messages. Login should run first: it saves the credentials and sets the
' timeout and network credentials on the shared WebService object. The query methods then send the
' saved UserName and Password with each call. The batch methods split the input arrays into
' chunks, call the service once per chunk, pause between calls and append each chunk's results to
' a growing array.
Namespace SmsGateway
Module SmsWebService


    Public ServiceName As String
    Private UserName As String
    Private Password As String
    Public SenderNumber As String
    ''' <summary>
    ''' Declared without a type, so it is an Object and every member call on it is resolved at run
    ''' time.
    ''' </summary>
    Private WebService


    Public Function GetErrorMessage(code As Integer) As String
        Dim text As String
        ' The code converts to its string form here, so a code outside 1 to 8 comes back as its
        ' number, e.g. 42 gives "42".
        text = code
        Select Case code
            Case 1
                text = "No Enought Credit."
            Case 2
                text = "No Recipients."
            Case 3
                text = "No ReceiveNumber."
            Case 4
                text = "No (EstedadArray)."
            Case 5
                text = "Error Connecting To Webservice."
            Case 6
                text = "Not Supported."
            Case 7
                text = "The specified message id number not found."
            Case 8
                text = "No Message."
        End Select
        GetErrorMessage = text
    End Function


    Public Function Login(Optional ByVal user As String = "", Optional ByVal pass As String = "") As Boolean

        ' An empty argument keeps the credential saved earlier, so Login() with no arguments
        ' reuses the previous user and password.
        If user <> "" Then
            UserName = user
        End If
        If pass <> "" Then
            Password = pass
        End If


        ' The timeout is in milliseconds, so this is 60 seconds.
        WebService.Timeout = 60000

        WebService.Credentials = New System.Net.NetworkCredential(UserName, Password)


        Return True
    End Function


    Public Function CheckCredit(ByVal number As String, ByVal text As String, ByRef credit As Integer) As Double


        Dim reply() As Long
        reply = WebService.GetCredit(UserName, Password, New String() {number}, SenderNumber, text, False)


        ' A reply of 1000 or more becomes the return value and leaves credit unchanged; a reply of
        ' 3 is written to credit and the function returns 0.
        If reply(0) >= 1000 Then

            CheckCredit = reply(0)
            Exit Function

        End If

        credit = reply(0)


    End Function

    Public Function GetStatesInBatches(ByRef toNumbers() As String, ByRef fromNumbers() As String, ByRef states() As Double, ByVal batchSize As Long) As Integer

        On Error GoTo err

        Dim i2 As Integer
        i2 = batchSize

        Dim to2(i2 - 1) As String
        Dim from2(i2 - 1) As String
        Dim ES2(i2 - 1) As Long
        Dim allStates(-1) As Double

        ' Step is evaluated once, so i always advances by batchSize. With 7 numbers and batchSize
        ' 3, chunks start at 0, 3 and 6 with sizes 3, 3 and 1. fromNumbers must be at least as
        ' long as toNumbers.
        For i = 0 To toNumbers.Length - 1 Step i2

            If toNumbers.Length - i = 0 Then Exit For

            If toNumbers.Length - i >= i2 Then
                i2 = batchSize
            ElseIf toNumbers.Length - i < i2 Then

                i2 = toNumbers.Length - i

            End If


            ReDim to2(i2 - 1)
            ReDim from2(i2 - 1)
            ReDim ES2(i2 - 1)


            Array.Copy(toNumbers, i, to2, 0, i2)


            Array.Copy(fromNumbers, i, from2, 0, i2)


            ES2 = WebService.GetMessageState(UserName, Password, New String() {SenderNumber}, to2, from2, Nothing, Nothing, Nothing)

            ' A first state below 1 aborts the whole run and becomes the return value, and states
            ' is left unassigned.
            If ES2(0) < 1 Then

                GetStatesInBatches = ES2(0)
                Exit Function

            End If


            System.Threading.Thread.Sleep(2000)

            ' /// verticle
            ReDim Preserve allStates(0 To allStates.Length + i2 - 1)
            ' allStates has just grown by i2, so the chunk's results land at offset i, right after
            ' the earlier chunks.
            Array.Copy(ES2, 0, allStates, i, i2)


        Next i

        ' On success the return value stays 0.
        states = allStates

        Exit Function
err:
        GetStatesInBatches = Err.Number
    End Function


    Public Function GetStates(ByRef toNumbers() As String, ByRef fromNumbers() As String, ByRef states() As Double) As Integer

        On Error GoTo err

        Dim if2() As Long

        ' Makes one call for all numbers at once, without batching, and resizes states to the
        ' reply's length.
        if2 = WebService.GetMessageState(UserName, Password, New String() {SenderNumber}, toNumbers, fromNumbers, Nothing, Nothing, Nothing)


        If if2(0) < 1 Then
            GetStates = if2(0)
            Exit Function
        End If


        ReDim states(0 To if2.Length - 1)
        Array.Copy(if2, 0, states, 0, if2.Length)

        Exit Function

err:
        GetStates = Err.Number
    End Function


    Public Function GetStatesById(ByRef messageIds() As Double, ByRef count As Integer, ByVal batchSize As Long) As Integer()

        On Error GoTo err

        Dim e2(UBound(messageIds)) As Long

        For i = 0 To UBound(messageIds)
            ' Each id is converted with Val and stored as a Long before batching.
            e2(i) = Val(messageIds(i))
        Next

        Dim i2 As Integer
        i2 = batchSize
        Dim CU(i2 - 1) As Long
        Dim CU2() As Integer
        ReDim CU2(-1)

        For i = 0 To e2.Length - 1 Step i2

            If e2.Length - i = 0 Then Exit For

            If e2.Length - i >= i2 Then
                i2 = batchSize
            ElseIf e2.Length - i < i2 Then

                i2 = e2.Length - i

            End If

            ReDim CU(i2 - 1)

            Array.Copy(e2, i, CU, 0, i2)


            Dim TN() As Integer
            TN = Nothing

            TN = WebService.GetMessageState(UserName, Password, CU)

            System.Threading.Thread.Sleep(500)


            ' /// verticle
            ReDim Preserve CU2(0 To CU2.Length + i2 - 1)

            ' CU2 has already been grown at this point. An empty reply returns Nothing and drops
            ' all earlier chunks.
            If TN.Length = 0 Then

                GetStatesById = Nothing
                Exit Function
            End If

            Array.Copy(TN, 0, CU2, i, i2)

        Next i

        GetStatesById = CU2
        Exit Function
err:
        ' On error a message box is shown and the function returns Nothing.
        MsgBox(Err.Description)
    End Function

    Public Function ReceiveMessages(ByRef messageIds() As Double, ByRef senders() As String, ByRef bodies() As String, ByRef receiveDates() As Date) As Integer

        On Error GoTo err

        Dim co As RALVELIN.SMS.WS_SmsApp.Messages()
        co = WebService.GetAllReceiveSms(UserName, Password, SenderNumber, 0)

        If co.Length > 0 Then
            ' The caller's arrays must already be large enough for every message. Otherwise the
            ' index error jumps to the handler, which returns Err.Number.
            For i As Integer = 0 To co.Length - 1
                bodies(i) = co(i).Body
                senders(i) = co(i).SenderNumber
                messageIds(i) = co(i).MessageID
                receiveDates(i) = co(i).ReceiveDate
            Next i
            ReceiveMessages = co.Length
            Exit Function
        Else
            ReceiveMessages = 0
        End If


        Exit Function
err:
        ReceiveMessages = Err.Number
    End Function

    Public Function OpenSession(value As String) As Integer

        On Error GoTo err

        Exit Function
err:
        OpenSession = Err.Number
    End Function

    Public Function GetBaseCredit() As Double

        ' No error handler here, so a failure in the service call reaches the caller as an
        ' exception.
        Return WebService.CheckBaseCredit(UserName, Password)

    End Function

    Public Function SetProxy(proxy As System.Net.WebProxy) As Boolean

        WebService.Proxy = proxy

        Return True

    End Function

End Module
End Namespace
