' Wraps one shared SOAP client in module-level functions. The stored username, password and
' SmsDomain go into every call, and timeout, credentials and proxy are set once on that client.
' Batch functions cut the input arrays into slices of batchSize, call the service per slice with a
' pause in between, and append each reply into one result array. Failures come back as integers,
' either the service's first reply element or Err.Number.
Namespace SmsGateway
Module SmsProvider
    Public RecipientList As String  '  لیست تلفن های گیرنده با کاما جدا شده
    Private userName As String 'نام کاربري
    Private userPassword As String 'کلمه عبور
    Public SmsDomain As String  ' دامنه
    ''' <summary>
    ''' A single client for the whole module, so SetCredentials and SetProxy affect every later
    ''' call.
    ''' </summary>
    Private Svc As New RALVELIN.SMS.WS_Trez.TrezSmsService
    Public ReadOnly Property ServiceName(ByVal serviceId As Integer) As String  'نام سرويس اس ام اس
        Get
            Dim Return_Value As String
            ' The number is first turned into its text, so an id outside 1 to 8, such as 9,
            ' returns "9".
            Return_Value = serviceId
            Select Case serviceId
                Case 1
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19356)
                Case 2
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19388)
                Case 3
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19466)
                Case 4
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19486)
                Case 5
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19518)
                Case 6
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19574)
                Case 7
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19646)
                Case 8
                    Return_Value = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(19738)
            End Select
            Return Return_Value
        End Get
    End Property
    ''' <summary>
    ''' Empty arguments keep the previously stored values; until non-empty ones arrive, both stay
    ''' Nothing. The pair is also attached as an HTTP NetworkCredential. Timeout is in milliseconds,
    ''' 60 seconds.
    ''' </summary>
    Public Function SetCredentials(Optional ByVal newUserName As String = "", Optional ByVal newPassword As String = "") As Boolean
        If newUserName <> "" Then userName = newUserName
        If newPassword <> "" Then userPassword = newPassword
        Svc.Timeout = 60000
        Svc.Credentials = New System.Net.NetworkCredential(userName, userPassword)
        Return True
    End Function
    ''' <summary>
    ''' A reply of 1000 or more is returned as the id. A smaller one, such as 12, goes into
    ''' errorCode and 0 is returned. Exceptions are not caught here.
    ''' </summary>
    Public Function SendSms(phoneNumber As String, message As String, ByRef errorCode As Integer) As Double 'تابع ارسال پيامك
        Const msgStartPos As Integer = 0
        Dim xreq As Double
        xreq = Svc.SendOneMessage(userName, userPassword, SmsDomain, message, phoneNumber, 1, msgStartPos)
        If xreq >= 1000 Then Return xreq
        errorCode = xreq
        Return 0
    End Function
    Public Function SendGroupSms(ByRef phoneNumbers() As String, ByRef messages() As String, ByRef messageIds() As Double, batchSize As Long) As Integer 'ارسال پيامک گروهي با پشتيباني از آرايه 
        On Error GoTo errHndl
        Dim my_res As Integer
        Dim LOOP_NUM As Integer
        Dim i As Object 'loop counter
        Dim PHONE_PART() As String
        Dim MSG_PART() As String
        Dim my_sub_responce() As Long
        Dim my_responce() As Double

        LOOP_NUM = CInt(batchSize)
        ReDim my_responce(-1)
        ' With 5 numbers and batchSize 2, i takes 0, 2 and 4, and the last slice holds 5 - 4 = 1.
        ' Step is fixed when the loop starts, so shrinking LOOP_NUM does not alter the stride.
        ' messages must be at least as long as phoneNumbers.
        For i = 0 To phoneNumbers.Length - 1 Step LOOP_NUM
            Select Case phoneNumbers.Length - i
                Case Is = 0
                Case Is >= LOOP_NUM
                    LOOP_NUM = CInt(batchSize)
                Case Is < LOOP_NUM
                    LOOP_NUM = phoneNumbers.Length - i
            End Select
            ReDim PHONE_PART(LOOP_NUM - 1)
            ReDim MSG_PART(LOOP_NUM - 1)
            ReDim my_sub_responce(LOOP_NUM - 1)
            Array.Copy(phoneNumbers, i, PHONE_PART, 0, LOOP_NUM)
            Array.Copy(messages, i, MSG_PART, 0, LOOP_NUM)
            my_sub_responce = Svc.SendMultiMessage(userName, userPassword, SmsDomain, MSG_PART, PHONE_PART, 1, Nothing)
            ' Only a slice's first id is checked. Below 1, the run stops and messageIds is left
            ' unchanged even if earlier slices were sent.
            If my_sub_responce(0) < 1 Then GoTo sendFailed
            Threading.Thread.Sleep(2000)
            ' The array grows to i + LOOP_NUM elements (2, 4, then 5), so each slice lands at its
            ' own offset.
            ReDim Preserve my_responce(my_responce.Length + LOOP_NUM - 1)
            Array.Copy(my_sub_responce, 0, my_responce, i, LOOP_NUM)
        Next i
        messageIds = my_responce
        Return 0
errHndl:
        Return Err.Number
sendFailed:
        my_res = CInt(my_sub_responce(0))
        Return my_res
    End Function
    Public Function SendMultipleSms(ByRef phoneNumbers() As String, ByRef messages() As String, ByRef messageIds() As Double) As Integer
        On Error GoTo errHndl

        Dim my_sub_responce() As Long = Nothing
        my_sub_responce = Svc.SendMultiMessage(userName, userPassword, SmsDomain, messages, phoneNumbers, 1, Nothing)
        If my_sub_responce(0) < 1 Then GoTo errHndl
        ReDim Preserve messageIds(my_sub_responce.Length - 1)
        Array.Copy(my_sub_responce, 0, messageIds, 0, my_sub_responce.Length)
        ' SendMultipleSms is still unassigned here, so success returns 0.
        Return SendMultipleSms
errHndl:
        ' If the call itself failed there is no reply, so Err.Number is returned; otherwise the
        ' first element is the result.
        If my_sub_responce Is Nothing Then Return Err.Number
        SendMultipleSms = CInt(my_sub_responce(0))
        Return SendMultipleSms
    End Function
    Public Function GetMessagesStatus(ByRef messageIds() As Double, ByRef statusCount As Integer, batchSize As Long) As Integer() 'دريافت وضعيت پيام هاي ارسالي  
        On Error GoTo errHndl
        Dim i As Object 'loop counter
        Dim resultList() As Integer
        Dim LOOP_NUM As Integer
        Dim msgIds() As Long
        statusCount = 0

        ' The Double ids are converted through Val to Long, since the service takes Long ids.
        ReDim msgIds(UBound(messageIds))
        For i = 0 To UBound(messageIds)
            msgIds(i) = Val(messageIds(i))
        Next i

        LOOP_NUM = CInt(batchSize)
        Dim MSG_PART() As Long
        ReDim resultList(-1)

        For i = 0 To msgIds.Length - 1 Step LOOP_NUM
            Dim my_sub_responce() As Integer
            Select Case msgIds.Length - i
                Case Is = 0
                Case Is >= LOOP_NUM
                    LOOP_NUM = CInt(batchSize)
                Case Is < LOOP_NUM
                    LOOP_NUM = msgIds.Length - i
            End Select
            ReDim MSG_PART(LOOP_NUM - 1)
            Array.Copy(msgIds, i, MSG_PART, 0, LOOP_NUM)
            my_sub_responce = Nothing
            my_sub_responce = Svc.GetMessageStatus(userName, userPassword, SmsDomain, MSG_PART)
            Threading.Thread.Sleep(500)
            ReDim Preserve resultList(resultList.Length + LOOP_NUM - 1)
            ' An empty reply returns Nothing, and statusCount stays 0.
            If my_sub_responce.Length = 0 Then Return Nothing
            Array.Copy(my_sub_responce, 0, resultList, i, LOOP_NUM)
        Next i
        statusCount = resultList.Length
        Return resultList
errHndl:
        ' After the message box, the unassigned function value Nothing is returned, and
        ' statusCount stays 0.
        MsgBox(Err.Description)
        Return GetMessagesStatus
    End Function

    Public Function GetReceivedMessages(ByRef ids() As Double, ByRef texts() As String, ByRef senders() As String, ByRef receiveDates() As Date) As Integer
        On Error GoTo errHndl
        Dim ReciveSms() As String
        ReciveSms = Nothing
        Dim response As String
        response = Svc.GetReciveMessage(userName, userPassword, SmsDomain)
        ' A Nothing or one-character reply counts as no messages.
        If Len(response) > 1 Then
            ReciveSms = response.Split("$"c)
            For i As Integer = 0 To ReciveSms.Length - 1
                ' Record layout: sender, text, a field that is not read, date. The text may hold
                ' hyphens, so the date is the last field and the text all between the first and the
                ' last two. The caller must size all four arrays to at least the record count.
                senders(i) = ReciveSms(i).Split("-"c)(0)
                ' For s-hi-there-x-d, Split gives 5 fields and Join takes 2 from index 1,
                ' producing hi-there. Fewer than 3 fields make the count negative and jump to
                ' errHndl.
                texts(i) = String.Join("-", ReciveSms(i).Split("-"c), 1, ReciveSms(i).Split("-"c).Length - 3)
                ' ids receive each record's position, not an id from the service.
                ids(i) = i
                ' The implicit conversion to Date raises an error for unreadable text, which
                ' returns through errHndl.
                receiveDates(i) = ReciveSms(i).Split("-"c)(ReciveSms(i).Split("-"c).Length - 1)
            Next
            Return ReciveSms.Length
        Else
            Return 0
        End If
errHndl:
        ' An error comes back negative, so it can't be read as a message count.
        Return -Err.Number
    End Function
    Public Function ProcessReceivedValue(value As String) As Integer
        On Error GoTo jude
        Return 0
jude:
        Return Err.Number
    End Function
    Public Function GetRemainingCredit() As Long
        Dim creditText As String
        ' The Single is stored as text, parsed back by Val, and rounded to Long on return.
        creditText = Svc.GetCredit(userName, userPassword, SmsDomain)
        Return Val(creditText)
    End Function
    Public Function SetProxy(proxy As System.Net.WebProxy) As Boolean
        Svc.Proxy = proxy
        Return True
    End Function


End Module
End Namespace
