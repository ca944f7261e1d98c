' Wraps one shared SMS web service proxy with credential storage, batching and error-code
' translation. SMS_SetConnectionTT must run first, because every call passes the module's
' UserName, Password and ServiceDomain, and sends also use SenderNumber. A service result below
' one counts as failure, and its negation becomes a positive error code for GetErrorText.
Imports RALVELIN.SMS

Namespace BL
Module cSmsWse
  Public ServiceTag As String
  Private UserName As String
  Private Password As String
  Public SenderNumber As String
  Private SmsService As New WS_Sepahan.smsSendWebServiceforPHP()
  Private ServiceDomain As String = "iJWDvI28uaWuurC3iJWEvIu4tK6MtLe5tQ=="
  ''' <summary>
  ''' Codes without a case, including negatives, return Nothing, while 11 and 18 give an empty
  ''' string.
  ''' </summary>
  Public Function GetErrorText(ByVal ErrNo As Integer) As String
    Dim Txt As String = Nothing
    Select Case ErrNo
      Case 0 : Txt = "1Y7Y1v/W+uvJ6br76ur579H0t7qOs4iZkg=="
      Case 1 : Txt = "qZO5wrSZv4OUhbW1vpWS17WHl4OUiLawkQ=="
      Case 2 : Txt = "v7i6uLyQhZSUnbqRmISClI6KjYy5vJaakw=="
      Case 3 : Txt = "ybuOub66hY2Lk4y/i4uVu4uOjoLAupGSkw=="
      Case 4 : Txt = "ib6Xvrqnicqkot+osZC6speSkZag4q6Rkw=="
      Case 5 : Txt = "q7+NwrSZqYON5Iu+lJOSlIySuIOrn4iSkw=="
      Case 6 : Txt = "xbi2ubrLlpW5uL69wZS2vMGPjv+tvbi69agmFmtsv6qEwpSSme62+57w"
      Case 7 : Txt = "rrd9qJ7h46W0iJTjpA=="
      Case 8 : Txt = "jb+OgbuSnrG5wr+hjZKJto+MipSZtImUkw=="
      Case 9 : Txt = "i6i75Zqdv8qTiJWBgZWJ"
      Case 10 : Txt = "ipWBlpWFkoaHhZCEjbesirW1vsC9Y5CYlw=="
      Case 11 : Txt = ""
      Case 18 : Txt = ""
    End Select
    Return Txt
  End Function
  ''' <summary>
  ''' Empty arguments keep the stored values, so a call with no arguments just reapplies the
  ''' 60-second timeout and the credentials.
  ''' </summary>
  Public Function SMS_SetConnectionTT(Optional ByVal _UserName As String = "", Optional ByVal _Password As String = "") As Boolean
    If _UserName <> "" Then UserName = _UserName
    If _Password <> "" Then Password = _Password
    SmsService.Timeout = 60000
    SmsService.Credentials = New System.Net.NetworkCredential(UserName, Password)
    Return True
  End Function
  ''' <summary>
  ''' A result of one or more is the message id. Otherwise it is negated into ErrNo, so -3 gives
  ''' ErrNo 3 and a return of 0.
  ''' </summary>
  Public Function SMS_Send(ByVal Text As String, ByVal MobileNo As String, ByRef ErrNo As Integer) As Double
    Dim ret As Double = 0

    ret = SmsService.SendSingleSms(UserName, Password, ServiceDomain, Text, MobileNo, SenderNumber, WS_Sepahan.SmsMode.SaveInPhone)
    If ret >= 1 Then
      Return ret
    Else
      ErrNo = (ret * -1)
      Return 0
    End If

  End Function
  ''' <summary>
  ''' Sends in chunks of TotalCount: with 25 texts and TotalCount 10, i takes 0, 10 and 20, and the
  ''' last chunk shrinks to 5. Ids land in rit at offset i, keeping input order. A non-positive
  ''' first id returns its negation with Ids unchanged, an exception returns Err.Number, and success
  ''' returns 0.
  ''' </summary>
  Public Function SMS_SendBulk(ByRef Text() As String, ByRef ToPhoneNo() As String, ByRef Ids() As Double, ByVal TotalCount As Long) As Integer
    Dim i As Object, FetchCount As Integer
    On Error GoTo Catch_
    Dim BText(), BTarget() As String
    Dim BIds() As Long
    Dim rit() As Double = {}

    FetchCount = CInt(TotalCount)
    For i = 0 To Text.Length - 1 Step FetchCount
      Select Case Text.Length - i
        Case 0 : Exit For
        Case Is >= FetchCount : FetchCount = CInt(TotalCount)
        Case Is < FetchCount : FetchCount = CInt(Text.Length - i)
      End Select
      ReDim BText(FetchCount - 1), BTarget(FetchCount - 1), BIds((FetchCount - 1))
      Array.Copy(Text, i, BText, 0, FetchCount)
      Array.Copy(ToPhoneNo, i, BTarget, 0, FetchCount)
      Dim Ret_id() As Long = SmsService.SendSms(UserName, Password, ServiceDomain, BText, BTarget, SenderNumber, WS_Sepahan.SendType.DynamicText, WS_Sepahan.SmsMode.SaveInPhone)

      If Ret_id(0) > 0 Then
        ' Pauses two seconds after each accepted chunk before the next service call.
        System.Threading.Thread.Sleep(2000)
        ReDim Preserve rit(rit.Length + FetchCount - 1)
        Array.Copy(Ret_id, 0, rit, i, FetchCount)
      Else
        Return CInt(Ret_id(0) * -1)
      End If

    Next
    Ids = rit

    Exit Function
Catch_:
    Return Err.Number
  End Function
  ''' <summary>
  ''' When the first id is not positive, execution falls through into Catch_, which returns the
  ''' negated code. If the call threw before Ret_id was set, Err.Number is returned instead.
  ''' </summary>
  Public Function SMS_SendMulti(ByRef Text() As String, ByRef ToPhoneNo() As String, ByRef Ids() As Double) As Integer
    On Error GoTo Catch_
    Dim Ret_id() As Long = Nothing
    Ret_id = SmsService.SendSms(UserName, Password, ServiceDomain, Text, ToPhoneNo, SenderNumber, WS_Sepahan.SendType.DynamicText, WS_Sepahan.SmsMode.SaveInPhone)
    If Ret_id(0) > 0 Then
      ' Ids is resized to the returned count, so callers need not presize it.
      ReDim Preserve Ids(Ret_id.Length() - 1)
      Array.Copy(Ret_id, 0, Ids, 0, Ret_id.Length)
      Return 0
    End If
Catch_:
    If Ret_id Is Nothing Then Return Err.Number
    Return CInt(Ret_id(0) * -1)
  End Function

  ''' <summary>
  ''' Ids are converted to Int64 with Val and queried in parts of FetchCount, pausing half a second
  ''' per call. Statuses land at the same offsets as their ids, and an empty reply for any part
  ''' returns Nothing.
  ''' </summary>
  Public Function SMS_GetState(ByRef SmsIDs() As Double, ByRef Status As Integer, ByVal FetchCount As Long) As Integer()
    Dim i As Object

    On Error GoTo Catch_
    Dim BIds() As Long
    Dim BStatus() As Integer = {}

    Dim rit(UBound(SmsIDs)) As Int64

    For i = 0 To UBound(SmsIDs)
      rit(i) = Val(SmsIDs(i))
    Next

    Dim PartCount As Integer = CInt(FetchCount)
    For i = 0 To rit.Length - 1 Step PartCount
      Select Case rit.Length - i
        Case 0 : Exit For
        Case Is >= PartCount : PartCount = CInt(FetchCount)
        Case Is < PartCount : PartCount = CInt(rit.Length - i)
      End Select
      ReDim BIds((PartCount - 1))
      Array.Copy(rit, i, BIds, 0, PartCount)
      Dim tmp() As Integer = Nothing
      tmp = SmsService.GetDelivery(UserName, Password, ServiceDomain, BIds)
      System.Threading.Thread.Sleep(500)
      ReDim Preserve BStatus(BStatus.Length + PartCount - 1)
      If (tmp.Length = 0) Then
        Return Nothing
      End If
      Array.Copy(tmp, 0, BStatus, i, PartCount)

    Next
    Return BStatus
Catch_:
    ' Returns the function's implicit result, which is never assigned and so is Nothing.
    MsgBox(Err.Description)
    Return SMS_GetState
  End Function

  ''' <summary>
  ''' Writes into the caller's arrays by index, so each must already hold one element per unread
  ''' message. The count is returned, or Err.Number on an exception.
  ''' </summary>
  Public Function SMS_GetReadGHS(ByRef Ids() As Double, ByRef SenderNo() As String, ByRef SmsText() As String, ByRef Datesend() As Date) As Integer
    On Error GoTo Catch_
    Dim ret1() As String = Nothing
    Dim ret2() As String = Nothing
    Dim i2 As Integer = 0
    Dim userTmp() As WS_Sepahan.ReceiveSMS = SmsService.GetReceiveSMS(UserName, Password, ServiceDomain, WS_Sepahan.ReceiveType.UnRead, 0, "", "")
    For i2 = 0 To userTmp.Length - 1
      Ids(i2) = userTmp(i2).reciveCode
      SenderNo(i2) = userTmp(i2).FromNumber
      SmsText(i2) = userTmp(i2).SmsText
      Datesend(i2) = userTmp(i2).Date
    Next
    Return userTmp.Length

Catch_:
    Return Err.Number
  End Function


  Public Function SMS_Login(ByVal Info As String) As Integer
    On Error GoTo Catch_
    SMS_SetConnectionTT()
    Return 0
Catch_:
    Return Err.Number
  End Function

  ''' <summary>
  ''' Val reads only the leading numeric part of the reply, so text that starts non-numerically
  ''' gives 0.
  ''' </summary>
  Public Function SMS_GetCredit() As Int64
    Dim cre As String = SmsService.getCredit(UserName, Password, ServiceDomain)
    Return Val(cre)
  End Function

  Public Function SMS_setProxy(ByVal myProxy As System.Net.WebProxy) As Boolean
    SmsService.Proxy = myProxy
    Return True
  End Function

End Module
End Namespace
