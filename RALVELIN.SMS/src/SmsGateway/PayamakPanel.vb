' Wraps a SOAP-style SMS panel client held in one module-level instance, and every public function
' forwards the stored user name, password and sender number to it. Connect should run first,
' because it sets the credentials, the timeout and the network credential that the send, status,
' receive and credit calls reuse. Service failures come back as non-positive numbers, which
' callers negate into codes for GetErrorMessage. Batch functions split arrays into slices and
' pause between service calls.
Namespace SmsGateway
    Module PayamakPanel
        Public AccountKey As String
        Private UserName As String
        Private Password As String
        Public SenderNumber As String
        ''' <summary>
        ''' Shared by every function here, so the timeout, credentials and proxy set on it apply to
        ''' all later calls.
        ''' </summary>
        Private SmsService As New RALVELIN.SMS.WS_PayamKotah.SMSPanel

        ''' <summary>
        ''' Maps a positive error code to its Persian message; codes not listed, such as 12 to 17,
        ''' return Nothing.
        ''' </summary>
        Public Function GetErrorMessage(ByVal code As Integer) As String
            Dim message As String = Nothing
            Select Case code
                Case 0
                    message = " خطای استثناء"
                Case 1
                    message = " موجودی کافی نیست"
                Case 2
                    message = "تاریخ صحیح نیست"
                Case 3
                    message = "متن پيامک صحيح نمي باشد"

                Case 4
                    message = "شماره دهنده باید عددی 10 رقمی یا یک شماره خط اختصاصی باشد"
                Case 5
                    message = "محدودیت در ارسال به صورت دوره‌ای"
                Case 6
                    message = "پيامک تکراری میباشد"
                Case 7
                    message = "اشکال در شماره تلفن گیرنده پيامک در ردیف"
                Case 8
                    message = "سرویس متوقف شده است"
                Case 9
                    message = "امکان رزرو در ساعت وجود ندارد"
                Case 10
                    message = "پیامک خوانده نشده است."
                Case 11
                    message = "در زمان برگشت از صف خطایی رخ داده است"
                Case 18
                    message = "در ارسال چند متن به چند شماره باید تعداد متن و شماره برابر باشد "

            End Select
            Return message
        End Function

        ''' <summary>
        ''' Empty arguments keep the credentials already stored, so a call with no arguments
        ''' reapplies the previous login. It always returns True, because no request is made here.
        ''' </summary>
        Public Function Connect(Optional ByVal user As String = "", Optional ByVal pass As String = "") As Boolean
            If user <> "" Then
                UserName = user
            End If
            If pass <> "" Then
                Password = pass
            End If
            ' The timeout is in milliseconds, so 60000 means 60 seconds per request.
            SmsService.Timeout = 60000
            SmsService.Credentials = New System.Net.NetworkCredential(UserName, Password)
            Return True
        End Function

        Public Function SendFast(ByVal toNumber As String, ByVal text As String, ByRef errorCode As Integer) As Double
            Dim result As Double
            SmsService.FastSend(UserName, Password, SenderNumber, toNumber, text, False, False, False, result)
            ' A result below 1000 is taken as an error rather than a message id. For example, -3
            ' gives errorCode 3 and a return of 0.
            If result < 1000 Then
                errorCode = result * -1
                Return 0
            End If
            Return result
        End Function

        ''' <summary>
        ''' Returns 0 on success and fills ids with one id per number, in input order. On a service
        ''' error it returns the negated first id. On a runtime error it returns Err.Number and
        ''' leaves ids unchanged. texts must be at least as long as numbers.
        ''' </summary>
        Public Function SendInBatches(ByRef numbers() As String, ByRef texts() As String, ByRef ids() As Double, ByVal batchSize As Long) As Integer
            On Error GoTo L0
            Dim index As Object
            Dim size As Integer = batchSize
            Dim batchIds() As Long
            Dim allIds() As Double = {}
            ' The step is evaluated once, so it stays at batchSize. Only the final slice shrinks:
            ' 25 numbers with batchSize 10 give slices at 0, 10 and 20 of sizes 10, 10 and 5.
            For index = 0 To numbers.Length - 1 Step size
                Dim remaining As Object = numbers.Length - index
                If remaining = 0 Then
                ElseIf remaining >= size Then
                    size = batchSize
                ElseIf remaining < size Then
                    size = numbers.Length - index
                End If
                Dim numberBatch(size - 1) As String
                Dim textBatch(size - 1) As String
                ReDim batchIds(size - 1)
                Array.Copy(numbers, index, numberBatch, 0, 0 + size)
                Array.Copy(texts, index, textBatch, 0, 0 + size)
                SmsService.Send(UserName, Password, SenderNumber, numberBatch, textBatch, False, False, False, batchIds)
                ' Only the first id of a slice is checked, and slices already sent are not rolled
                ' back.
                If batchIds(0) < 1 Then GoTo L1
                ' Waits two seconds between slices before the next service call.
                System.Threading.Thread.Sleep(2000)
                ReDim Preserve allIds(allIds.Length + size - 1)
                ' Copying at index places each slice's ids at the same positions as its numbers.
                Array.Copy(batchIds, 0, allIds, index, 0 + size)
            Next
            ids = allIds
            SendInBatches = 0
            Exit Function
L0:
            SendInBatches = Err.Number
            Exit Function
L1:
            SendInBatches = batchIds(0) * -1
        End Function

        ''' <summary>
        ''' Sends everything in one call. On success the function value is never set, so it returns
        ''' the Integer default of 0. Long ids are widened to Double when copied into ids.
        ''' </summary>
        Public Function Send(ByRef numbers() As String, ByRef texts() As String, ByRef ids() As Double) As Integer
            On Error GoTo L0
            Dim sentIds() As Long = Nothing
            SmsService.Send(UserName, Password, SenderNumber, numbers, texts, False, False, False, sentIds)
            If sentIds(0) < 1 Then GoTo L1
            ReDim Preserve ids(sentIds.Length - 1)
            Array.Copy(sentIds, 0, ids, 0, sentIds.Length)
            Exit Function
L0:
            Send = Err.Number
            Exit Function
L1:
            Send = sentIds(0) * -1
        End Function

        ''' <summary>
        ''' Returns the statuses of all ids joined in order, using the same slicing as SendInBatches
        ''' with a half-second pause. It returns Nothing if a slice comes back empty. On a runtime
        ''' error it stores Err.Number in status and shows a message box.
        ''' </summary>
        Public Function GetStatuses(ByRef ids() As Double, ByRef status As Integer, ByVal batchSize As Long) As Integer()
            On Error GoTo L0
            Dim index As Object
            Dim values(UBound(ids)) As Long
            For index = 0 To UBound(ids)
                ' The service takes Long ids, so the stored Double ids are converted first.
                values(index) = Val(ids(index))
            Next
            Dim size As Integer = batchSize
            Dim batch() As Long
            Dim result() As Integer = {}
            For index = 0 To values.Length - 1 Step size
                Dim remaining As Object = values.Length - index
                If remaining = 0 Then
                ElseIf remaining >= size Then
                    size = batchSize
                ElseIf remaining < size Then
                    size = values.Length - index
                End If
                ReDim batch(size - 1)
                Array.Copy(values, index, batch, 0, 0 + size)
                Dim statuses() As Integer = Nothing
                ReDim statuses(UBound(ids))
                SmsService.GetStatus(UserName, Password, batch, statuses)
                System.Threading.Thread.Sleep(500)
                ReDim Preserve result(result.Length + size - 1)
                If statuses.Length = 0 Then Return Nothing
                Array.Copy(statuses, 0, result, index, 0 + size)
            Next
            Return result
L0:
            status = Err.Number
            MsgBox(Err.Description)
        End Function

        ''' <summary>
        ''' Relies on late binding to read Message, From and Date from each returned object. The
        ''' caller's arrays must already be long enough, or the resulting error's number is
        ''' returned. Each path except the error path returns 0.
        ''' </summary>
        Public Function ReceiveMessages(ByRef indexes() As Double, ByRef senders() As String, ByRef texts() As String, ByRef dates() As Date, ByVal fromDate As Date) As Integer
            On Error GoTo L0
            Dim messages() As Object = Nothing
            SmsService.Get100MessagesFromDate(UserName, Password, SenderNumber, fromDate, messages)
            If messages Is Nothing Then
                Return 0
            End If
            If messages.Length > 0 Then
                Dim i As Integer
                For i = 0 To messages.Length - 1
                    texts(i) = messages(i).Message
                    senders(i) = messages(i).From
                    ' Each entry gets its position in this batch, not an id from the service.
                    indexes(i) = i
                    dates(i) = messages(i).Date
                Next
                Return 0
            Else
                Return 0
            End If
L0:
            ReceiveMessages = Err.Number
        End Function

        Public Function DeleteMessage(ByVal id As String) As Integer
            On Error GoTo L0
            Return 0
L0:
            Return Err.Number
        End Function

        Public Function GetCredit() As Long
            Dim credit As Long
            SmsService.GetCredits(UserName, Password, credit)
            Return Val(credit)
        End Function

        ''' <summary>
        ''' The proxy applies to every later call through the shared client, and the function always
        ''' returns True.
        ''' </summary>
        Public Function SetProxy(ByVal proxy As System.Net.WebProxy) As Boolean
            SmsService.Proxy = proxy
            Return True
        End Function
    End Module

End Namespace
