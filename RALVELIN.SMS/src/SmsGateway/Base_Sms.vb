' Wraps one shared SMS web-service client behind module-level state, so every caller uses the same
' credentials, proxy and message text. Call login first, because it is the only place that sets
' the client's credentials and its 60-second timeout; SetProxy can be applied at any time. The
' send and delivery-status methods pass arrays to the service and return service results or VB
' error numbers. Msg_Err turns numeric codes into fixed message texts for display.
Namespace SmsGateway
Module Base_Sms
    Public LineNumber As String
    Private mUsername As String
    Private mPassword As String
    ''' <summary>
    ''' Shared body for SendSms, which reads it instead of taking the text as an argument, so it
    ''' must be set before each single send.
    ''' </summary>
    Public MessageText As String
    Private mService As New RALVELIN.SMS.WS_Hostiran.SmsWebService

    ''' <summary>
    ''' Codes 1 to 22 map to fixed texts, and code 20 gives an empty string. Any other code matches
    ''' no case, so the property returns Nothing.
    ''' </summary>
    Public ReadOnly Property Msg_Err(ByVal sCode As Integer) As String
        Get
            Select Case sCode
                Case 1
                    Msg_Err = "زبان تعريف نشده است"
                Case 2
                    Msg_Err = "تركيب نام كاربري و كلمه عبور تعيين  نشده است"
                Case 3
                    Msg_Err = "تركيب نام كاربري و كلمه عبور اشتباه مي باشد"
                Case 4
                    Msg_Err = "اعتبار كافي نيست"
                Case 5
                    Msg_Err = "انتهاي متن الزامي مي باشد"
                Case 6
                    Msg_Err = "انتهاي متن تعريف نشده است"
                Case 7
                    Msg_Err = "عدم تعريف شماره ويژه"
                Case 8
                    Msg_Err = "عدم تعريف شماره فرستنده"
                Case 9
                    Msg_Err = "عدم تعريف شماره گيرنده"
                Case 10
                    Msg_Err = "ناتوان در ثبت اطلاعات"
                Case 11
                    Msg_Err = "خطا در درج اطلاعات نشست كاربري"
                Case 12
                    Msg_Err = "ناتوان در ثبت اطلاعات"
                Case 13
                    Msg_Err = "خطا در درج اطلاعات ارسال ناگهاني"
                Case 14
                    Msg_Err = "عدم تعريف محل اتصال به بانک اطلاعاتي"
                Case 15
                    Msg_Err = "عدم تعريف مشخصات بانک اطلاعاتي"
                Case 16
                    Msg_Err = "عدم تعريف وضعيت استخراج اطلاعات"
                Case 17
                    Msg_Err = "ناتوان در برقراري ارتباط با بانک اطلاعاتي"
                Case 18
                    Msg_Err = "ناتوان در اجراي دستور مورد نظر"
                Case 19
                    Msg_Err = "عدم وجود خط براي ارسال پيامک مي باشد"
                Case 20
                    Msg_Err = "" 'خطا ناشناس
                Case 21
                    Msg_Err = "متن ارسالي در برنامه به درستي وارد نشده است. كاراكتري خارج از فرمت زبان مورد نظر درج شده است"
                Case 22
                    Msg_Err = "عدم وجود راه ارتباطي با پيامک"
            End Select
        End Get
    End Property

    ''' <summary>
    ''' An empty argument keeps the credentials stored by an earlier call, so login("", "")
    ''' reapplies the last pair. No request is made, so the result is True even for wrong
    ''' credentials.
    ''' </summary>
    Public Function login(Optional ByVal Username As String = "", Optional ByVal Password As String = "") As Boolean
        If Username <> "" Then mUsername = Username
        If Password <> "" Then mPassword = Password
        mService.Timeout = 60000
        mService.Credentials = New System.Net.NetworkCredential(mUsername, mPassword)
        Return True
    End Function
    ''' <summary>
    ''' Returns the service's send result as a Double. ID is never assigned.
    ''' </summary>
    Public Function SendSms(ByVal sNum As String, ByVal dNum As String, ByRef ID As Integer) As Double
        Dim Ret As Double = mService.send(sNum, dNum, MessageText, 0)
        Return Ret
    End Function
    ''' <summary>
    ''' Sends pDstNo and pSmsBody in batches of size items, pausing two seconds after each batch. On
    ''' success pBlockID is replaced by the collected ids and the result is 0. On an error the
    ''' result is Err.Number and pBlockID is left untouched.
    ''' </summary>
    Public Function SendSmsGroup(ByRef pDstNo() As String, ByRef pSmsBody() As String, ByRef pBlockID() As Double, ByVal size As Long) As Integer
        On Error GoTo ErrHandler
        Dim mSize As Integer = size
        Dim i
        Dim xDstNo() As String = Nothing
        Dim xSmsBody() As String = Nothing
        Dim lngBlockID() As Integer = Nothing
        Dim ArrX() As Double = New Double() {}
        ' The Step value is read once, when the loop starts, so changing mSize only shrinks the
        ' last batch. With 5 numbers and size 2 the batches start at 0, 2 and 4 and hold 2, 2 and
        ' 1 items.
        For i = 0 To pDstNo.Length - 1 Step mSize
            If pDstNo.Length - i = 0 Then
                Exit For
            ElseIf pDstNo.Length - i >= mSize Then
                mSize = size
            ElseIf pDstNo.Length - i < mSize Then
                mSize = pDstNo.Length - i
            End If
            ReDim xDstNo(mSize - 1)
            ReDim xSmsBody(mSize - 1)
            ReDim lngBlockID(mSize - 1)
            Array.Copy(pDstNo, i, xDstNo, 0, mSize)
            Array.Copy(pSmsBody, i, xSmsBody, 0, mSize)
            lngBlockID = mService.sendOneToOne(xDstNo, xSmsBody, Nothing, Nothing)
            Call System.Threading.Thread.Sleep(2000)
            ' Grows the result by the batch length, so batch i's ids land at offset i, the same
            ' position as their numbers.
            ReDim Preserve ArrX(ArrX.Length + mSize - 1)
            Array.Copy(lngBlockID, 0, ArrX, i, mSize)
        Next
        pBlockID = ArrX
        Return 0
ErrHandler:
        SendSmsGroup = Err.Number
    End Function


    ''' <summary>
    ''' Sends all messages in one call. Integer ids are widened into the resized Double array
    ''' pBlockID.
    ''' </summary>
    Public Function SendSmsGroup(ByRef pDstNo() As String, ByRef pSmsBody() As String, ByRef pBlockID() As Double) As Integer
        On Error GoTo ErrHandler
        Dim lngBlockID() As Integer = Nothing

        lngBlockID = mService.sendOneToOne(pDstNo, pSmsBody, Nothing, Nothing)

        ReDim Preserve pBlockID(lngBlockID.Length - 1)
        Array.Copy(lngBlockID, 0, pBlockID, 0, lngBlockID.Length)

        Return 0
ErrHandler:
        SendSmsGroup = Err.Number
    End Function
    ''' <summary>
    ''' Queries delivery status one id at a time. Ret is written only on error, so callers should
    ''' clear it first. On error the result is Nothing.
    ''' </summary>
    Public Function getDeliveryStatus(ByRef ID() As Double, ByRef Ret As Integer) As Integer()
        On Error GoTo ErrHandle
        Dim IDX() As Long
        Dim RetS() As Integer = Nothing
        ReDim IDX(UBound(ID))
        For i As Integer = 0 To UBound(ID)
            ' Val converts each Double id to a number, and assigning it to Long rounds it. For
            ' example, 12.6 becomes 13.
            IDX(i) = Val(ID(i))
        Next
        ReDim RetS(UBound(ID))
        For i As Integer = 0 To IDX.Length - 1
            RetS(i) = mService.deliveryStatus(IDX(i))
        Next
        Return RetS
ErrHandle:
        Ret = Err.Number
        Exit Function

    End Function
    ''' <summary>
    ''' Does the same as getDeliveryStatus, but in chunks of size ids, with a half-second pause
    ''' after each chunk. Results stay in the same order as the ids.
    ''' </summary>
    Public Function getDeliveryStatusGroup(ByRef ID() As Double, ByRef Ret As Integer, ByVal size As Long) As Integer()
        On Error GoTo ErrHandle
        Dim IDX() As Long
        Dim i
        ReDim IDX(UBound(ID))
        For i = 0 To UBound(ID)
            IDX(i) = Val(ID(i))
        Next
        Dim mSize As Integer = size
        Dim xID() As Long = Nothing
        Dim RetS() As Integer = New Integer() {}

        For i = 0 To IDX.Length - 1 Step mSize
            If IDX.Length - i = 0 Then
                Exit For
            ElseIf IDX.Length - i >= mSize Then
                mSize = size
            ElseIf IDX.Length - i < mSize Then
                mSize = IDX.Length - i
            End If
            ReDim xID(mSize - 1)
            Array.Copy(IDX, i, xID, 0, mSize)
            Dim RetX() As Integer = Nothing
            ReDim RetX(mSize - 1)
            For j As Integer = 0 To xID.Length - 1
                RetX(j) = mService.deliveryStatus(xID(j))
            Next
            Call System.Threading.Thread.Sleep(500)
            ' Extends RetS by the chunk length, so chunk i's statuses are copied to offset i.
            ReDim Preserve RetS(RetS.Length + mSize - 1)
            If RetX.Length = 0 Then Return Nothing
            Array.Copy(RetX, 0, RetS, i, mSize)
        Next

        Return RetS
ErrHandle:
        ' Errors here show a message box, report the code through Ret and return Nothing.
        Ret = Err.Number
        MsgBox(Err.Description)
        Exit Function
    End Function
    ''' <summary>
    ''' Has the same body as getDeliveryStatus.
    ''' </summary>
    Public Function getDeliveryStatus23(ByRef ID() As Double, ByRef Ret As Integer) As Integer()
        On Error GoTo ErrHandle
        Dim IDX() As Long
        Dim RetS() As Integer = Nothing
        ReDim IDX(UBound(ID))
        For i As Integer = 0 To UBound(ID)
            IDX(i) = Val(ID(i))
        Next
        ReDim RetS(UBound(ID))
        For i As Integer = 0 To IDX.Length - 1
            RetS(i) = mService.deliveryStatus(IDX(i))
        Next

        Return RetS
ErrHandle:
        Ret = Err.Number
        Exit Function

    End Function

    Public Function updateDeliveryStatus(ByRef ID() As Double, ByRef Dst() As String, ByRef Body() As String, ByRef SendDateTime() As DateTime) As Integer

        On Error GoTo ErrHandle

        Dim IDX(), RetS() As String

        Return 0
ErrHandle:
        Return Err.Number
    End Function
    ''' <summary>
    ''' Returns the service's result, or Err.Number if the call raises an error.
    ''' </summary>
    Public Function ChangePass(ByVal nPass As String) As Integer
        On Error GoTo ErrHandle
        ChangePass = mService.changePassword(nPass)
        Exit Function
ErrHandle:
        ChangePass = Err.Number

    End Function


    ''' <summary>
    ''' Has no error handler, so service failures reach the caller as exceptions. The credit value
    ''' is converted to Long.
    ''' </summary>
    Public Function accountCredit() As Long
        Dim IDx As RALVELIN.SMS.WS_Hostiran.AccountInfo
        IDx = mService.accountInfo()
        Return IDx.credit
    End Function

    ''' <summary>
    ''' Returns True without checking pxy, and passing Nothing replaces any proxy set earlier.
    ''' </summary>
    Public Function SetProxy(ByVal pxy As Net.WebProxy) As Boolean
        mService.Proxy = pxy
        Return True
    End Function

End Module
End Namespace
