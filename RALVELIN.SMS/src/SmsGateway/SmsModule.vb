' Wraps one shared web service proxy to send SMS messages, query delivery status, read incoming
' messages and fetch account info. Connect must run first: it stores the user name and password in
' module fields and sets the proxy's timeout and credentials, and every later call passes those
' fields to the service. The send functions return the service's numeric code, which get_sms_error
' turns into text, and hand back message ids that GetDeliveryStatus uses for status lookups.
Namespace SmsGateway
Module SmsModule

    Public SmsInfo As String
    Private smsUser As String
    Private smsPass As String
    Public SenderNumber As String
    ''' <summary>
    ''' A single proxy instance used by every function here, so its timeout, credentials and proxy
    ''' settings apply to all calls.
    ''' </summary>
    Private smsService As RALVELIN.SMS.WS_Parsasms.WebService = New RALVELIN.SMS.WS_Parsasms.WebService
    ''' <summary>
    ''' Maps a service error code to a user-facing message; code 0 means success and yields an empty
    ''' string.
    ''' </summary>
    Public Function get_sms_error(ByVal errid As Integer) As String
        Select Case errid
            Case 0
                Return ""
            Case 1
                Return "لیست شماره های مقصد خالی می باشد"
            Case 2
                Return "لیست متن پیام ها خالی می باشد"
            Case 5
                Return "لیست شماره های مقصد با لیست پیامها برابری نمی کند"
            Case 14
                Return "عدم شارژ حساب کاربر"
            Case 15
                Return "محدودیت تعداد ارسال در روز یا ماه"
            Case 16
                Return "شماره مورد نظر در لیست سیاه است"
            Case 17
                Return "امکان ارسال به تمامی شماره های وارد شده وجود ندارد"
            Case 18
                Return "این شماره خطرناک است و براحتی با صندوق های پستی برخورد میکنند"
            Case 3
            Case 4
        End Select
    End Function
    ''' <param name="UserName">نام کاربری در سامانه اس ام اس</param>
    ''' <param name="Pass">رمز عبور در سامانه اس ام اس</param>
    Public Function Connect(Optional ByVal UserName As String = "", Optional ByVal Pass As String = "") As Boolean
        ' Empty arguments keep the previously stored credentials, so calling Connect() with no
        ' arguments reapplies the last ones.
        If UserName <> "" Then smsUser = UserName
        If Pass <> "" Then smsPass = Pass
        ' The timeout is in milliseconds, which gives 60 seconds per service call.
        smsService.Timeout = 60000
        Dim myCredntial As New System.Net.NetworkCredential(smsUser, smsPass)
        smsService.Credentials = myCredntial
        Return True
    End Function
    ''' <summary>
    ''' Sends one text to one number. The service code comes back through ErrorNo, and the first
    ''' returned message id is the result.
    ''' </summary>
    Public Function SendSmsUnNumerator(ByVal PhoneNumber As String, ByVal SmsText As String, ByRef ErrorNo As Integer) As Double
        Dim ds As Long() = Nothing
        Dim destStr(0) As String
        destStr(0) = PhoneNumber
        ErrorNo = smsService.SendSMS(smsUser, smsPass, SenderNumber, destStr, SmsText, ds)
        Return ds(0)
    End Function
    ''' <summary>
    ''' ارسال پیام با رکوئست آرایه
    ''' </summary>
    Public Function SendSms(ByRef destnumArr() As String, ByRef textArr() As String, ByRef destnumOutArr() As Double, ByVal NumberOfItem As Long) As Integer
        On Error GoTo ErrorHandler
        Dim PartCounter As Integer
        Dim BulkSms As Integer = NumberOfItem
        Dim Strings() As String
        Dim Strings2() As String
        Dim LongParam() As Long
        Dim numSendedArr(-1) As Long
        Dim j As Object
        ' The step is fixed at NumberOfItem when the loop starts, and only the batch size shrinks.
        ' For example, 250 numbers with NumberOfItem 100 give batches at offsets 0, 100 and 200,
        ' of sizes 100, 100 and 50.
        For j = 0 To (destnumArr.Length - 1) Step BulkSms
            Select Case (destnumArr.Length - j)
                Case 0
                Case Is >= BulkSms
                    BulkSms = NumberOfItem
                Case Is < BulkSms
                    BulkSms = (destnumArr.Length - j)
            End Select

            ReDim Strings(BulkSms - 1)
            ReDim Strings2(BulkSms - 1)
            ReDim LongParam(BulkSms - 1)
            Array.Copy(destnumArr, j, Strings, 0, BulkSms)
            Array.Copy(textArr, j, Strings2, 0, BulkSms)

            PartCounter = smsService.SendSMS(smsUser, smsPass, SenderNumber, Strings, Strings2(0), LongParam)
            If PartCounter <> 0 Then Return PartCounter
            ' Waits two seconds after each accepted batch before making the next call.
            Threading.Thread.Sleep(2000)
            ' Grows the id array by the batch size so that the copy at offset j fits.
            ReDim Preserve numSendedArr(numSendedArr.Length + BulkSms - 1)
            Array.Copy(LongParam, 0, numSendedArr, j, BulkSms)
        Next
        ReDim destnumOutArr(numSendedArr.Length - 1)
        For j = 0 To numSendedArr.Length - 1
            destnumOutArr(j) = numSendedArr(j)
        Next
        Return 0
ErrorHandler:
        Return Err.Number
    End Function
    ''' <summary>
    ''' Makes one service call per destination with its matching text and collects the first id of
    ''' each call. The result is the code of the last call only.
    ''' </summary>
    Public Function SendSms_SingleDest(ByRef destnumArr() As String, ByRef textArr() As String, ByRef destnumOutArr() As Double) As Integer
        On Error GoTo ErrorHandler
        Dim PartCounter As Integer
        Dim TextList() As String = New String(0) {}
        Dim destOut() As Long = New Long() {0}
        Dim SendNumArray() As Long
        SendNumArray = Nothing
        ReDim SendNumArray(destnumArr.Length - 1)
        For i As Integer = 0 To destnumArr.Length - 1
            ' TextList carries the single destination number for this call.
            TextList(0) = destnumArr(i)
            PartCounter = smsService.SendSMS(smsUser, smsPass, SenderNumber, TextList, textArr(i), destOut)
            SendNumArray(i) = destOut(0)
        Next

        ReDim Preserve destnumOutArr(SendNumArray.Length - 1)
        Array.Copy(SendNumArray, 0, destnumOutArr, 0, SendNumArray.Length)
        Return PartCounter
ErrorHandler:
        Return Err.Number
    End Function
    ''' <summary>
    ''' Converts the ids to Long and asks the service for one status per id. On an exception it
    ''' writes the error number to NumberOfItems and returns Nothing.
    ''' </summary>
    Public Function GetDeliveryStatus(ByRef sendNumArr() As Double, ByRef NumberOfItems As Integer, ByVal numSend As Long) As Integer()
        On Error GoTo ErrorHandler
        Dim DeliveryStatusArr() As Integer = Nothing
        Dim sendNumLongArr(UBound(sendNumArr)) As Long
        For iz As Integer = 0 To UBound(sendNumArr)
            sendNumLongArr(iz) = Val(sendNumArr(iz))
        Next
        DeliveryStatusArr = smsService.GetMultiStatus(smsUser, smsPass, sendNumLongArr)
        Return DeliveryStatusArr
ErrorHandler:
        NumberOfItems = Err.Number
    End Function
    ' این تابع برای دریافت پیامهای ورودی بدون حذف آنها از سرور دریافت
    ' اس ام اس استفاده می شود

    Public Function ReceiveMessages(ByRef sendNumArr() As Double, ByRef sndNum() As String, ByRef rcvNum() As String, ByRef rcvTime() As DateTime) As Integer
        On Error GoTo ErrorHandler
        Dim listId() As String = Nothing
        ' Fills rcvNum and sndNum from the service and returns its code, or Err.Number on an
        ' exception.
        Return smsService.GetReceiveMessages(smsUser, smsPass, SenderNumber, rcvNum, sndNum, listId)
ErrorHandler:
        Return Err.Number
    End Function
    Public Function GetWebread() As Long

        Dim er, NumberOfItems, Price As Integer
        ' Returns the AccountInfo result; the other values it writes into locals are discarded.
        GetWebread = smsService.AccountInfo(smsUser, smsPass, er, NumberOfItems, Price, Nothing)
    End Function
    ''' <summary>
    ''' Replaces the proxy on the shared service instance for all later calls and always returns
    ''' True.
    ''' </summary>
    Public Function setProxy(ByVal pro As System.Net.WebProxy) As Boolean
        smsService.Proxy = pro
        Return True
    End Function
End Module
End Namespace
