' Wraps one shared SOAP SMS service proxy held in module-level state. LoginWebService stores the
' username and password and sets the proxy's timeout and credentials; later calls pass those
' stored values on each request, so it should run before sending, receiving or reading credit.
' Outgoing text passes through ReturnPM, which decodes "base64;"-prefixed messages. The array
' helpers hand results back through ByRef arrays and turn runtime errors into Err.Number.
Imports System.Web.Services.Protocols
Imports RALVELIN.SMS
Imports System.Threading
Imports System.Text

Namespace SmsGateway
Module SmsService

    Public ServiceName As String
    Private mUsername As String
    Private mPassword As String
    ''' <summary>
    ''' Every call in the module shares this one proxy, so the timeout, credentials and proxy set on
    ''' it persist for all later requests.
    ''' </summary>
    Private mService As New WS_Almas.SMSWebService
    Public SenderNumber As String

    ''' <summary>
    ''' Codes 0 to 5 map to fixed messages, with 0 giving an empty string; any other code matches no
    ''' Case and returns Nothing.
    ''' </summary>
    Public Function GetErrorDescription(ByVal ErrorCode As String) As String
        Select Case ErrorCode
            Case = 0
                Return ""
            Case = 1
                Return "شماره موبایل ارسال کننده نامعتبر است"
            Case = 2
                Return "سابقه ارسال پیام وجود ندارد"
            Case = 3
                Return " شماره های مقصد نامعتبر می باشد "
            Case = 4
                Return "ااعتبار کافی نمی باشد"
            Case = 5
                Return "این متن پیام از سوی اپراتور مخابراتی رد شده است"
        End Select
    End Function
    ''' <summary>
    ''' An empty argument keeps the previously stored value, so a call with no arguments reapplies
    ''' the last credentials. No request is made here, so True does not mean the service accepted
    ''' them.
    ''' </summary>
    Public Function LoginWebService(Optional ByVal Username As String = "", Optional ByVal Password As String = "") As Boolean
        If Username <> "" Then
            mUsername = Username
        End If
        If Password <> "" Then
            mPassword = Password
        End If
        ' 60000 milliseconds is one minute per request.
        mService.Timeout = 60000
        mService.Credentials = New System.Net.NetworkCredential(mUsername, mPassword)
        Return True
    End Function


    ''' <summary>
    ''' The message id comes back through the function's own return variable, passed ByRef as the
    ''' service's last argument. The returned status string becomes ErrorCode. SenderNumber must
    ''' already be set.
    ''' </summary>
    Public Function SendSMS(ByVal PMNumber As String, ByVal Content As String, ByRef ErrorCode As Integer) As Double
        Dim ErrorDes As String = ""
        Content = ReturnPM(Content)
        ' Replacing an empty search string leaves the reply unchanged, so CInt parses it directly,
        ' and non-numeric text raises an exception.
        ErrorCode = CInt(Replace(mService.SENDSMS(mUsername, mPassword, SenderNumber, PMNumber, Content, Now, Now, 1, ErrorDes, SendSMS), "", ""))
    End Function

    ''' <summary>
    ''' Processes the numbers in chunks of c and shrinks the last chunk to the remainder. For
    ''' example, 5 numbers with c = 2 give chunks at 0, 2 and 4 of sizes 2, 2 and 1. Each chunk
    ''' waits two seconds, and its ids are appended at the same offset, so REFID ends with one entry
    ''' per number.
    ''' </summary>
    Public Function SendArraySMS(ByRef PMNumber() As String, ByRef SMSCcontent() As String, ByRef REFID() As Double, ByVal c As Long) As Integer
        ' Any runtime error jumps to Block and returns Err.Number, while a completed loop returns
        ' 0.
        On Error GoTo Block
        Dim vInt As Integer = c, i As Object

        Dim PM() As String
        Dim ContentPM() As String
        Dim ArID() As Long
        Dim vRefID() As Double = {}
        For i = 0 To PMNumber.Length - 1 Step vInt
            Select Case PMNumber.Length - i
                Case 0
                Case Is >= vInt
                    vInt = c
                Case Is < vInt
                    vInt = PMNumber.Length - i
            End Select

            ReDim PM(vInt - 1)
            ReDim ContentPM(vInt - 1)
            ReDim ArID(vInt - 1)
            Array.Copy(PMNumber, i, PM, 0, vInt)
            Array.Copy(SMSCcontent, i, ContentPM, 0, vInt)
            System.Threading.Thread.Sleep(2000)
            ' vRefID's length equals i here, so growing it by vInt makes room for the copy at
            ' offset i.
            ReDim Preserve vRefID(vRefID.Length + (vInt - 1))
            Array.Copy(ArID, 0, vRefID, i, vInt)
        Next
        REFID = vRefID
        Return 0
Block:
        SendArraySMS = Err.Number
    End Function

    Public Function SendArraySMS(ByRef PMNumber() As String, ByRef SMSCcontent() As String, ByRef REFID() As Double) As Integer
        Dim ErrorCode As Integer, ErrorDes As String
        On Error GoTo Block
        Dim PM(PMNumber.Length - 1) As WS_Almas.ArrayVariableData
        For i = 0 To PMNumber.Length - 1
            PM(i) = New WS_Almas.ArrayVariableData
            PM(i).Reciver = PMNumber(i)
            PM(i).SMSMSG = ReturnPM(SMSCcontent(i))
        Next
        Dim freeSMS As String = Nothing
        Dim freeSMSError As String = ""

        If freeSMS <> Nothing Then
            ' The id list is split on semicolons, and Val parses each piece, giving 0 for text
            ' without a leading number.
            Dim Ar() As String = Split(freeSMS, ";")
            ReDim REFID(Ar.Length - 1)
            For i = 0 To Ar.Length - 1
                REFID(i) = Val(Ar(i))
            Next
        End If

        SendArraySMS = ErrorCode
        Exit Function
Block:
        SendArraySMS = Err.Number
    End Function

    Public Function ChkArraySMSStat(ByRef REFID() As Double, ByRef ERRORCODE As Integer, ByVal c As Long) As Integer()
        On Error GoTo Block
        Dim Rstatus() As Integer = Nothing
        ' UBound is the last index, so an empty REFID yields a zero-length array, while Nothing
        ' raises an error that is handled at Block.
        Dim lREFiD(UBound(REFID)) As Long
        For i = 0 To UBound(REFID)
            lREFiD(i) = Val(REFID(i))
        Next
        Return Rstatus
Block:
        ERRORCODE = Err.Number
    End Function

    Public Function GetSMS(ByRef REFID() As Double, ByRef PMNumber() As String, ByRef SMSCcontent() As String, ByRef DateTime() As DateTime) As Integer
        Dim ErrorCode As Integer
        On Error GoTo Block
        Dim SMSArray() As WS_Almas.ArrayList = Nothing
        Dim TempStr As String
        TempStr = mService.GetSMS(mUsername, mPassword, 1, ErrorCode, SMSArray)
        ' With no messages the output arrays stay unchanged. The service's error code is returned,
        ' 0 on success.
        If SMSArray Is Nothing Then Return ErrorCode
        ReDim REFID(SMSArray.Length - 1)
        ReDim DateTime(SMSArray.Length - 1)
        ReDim PMNumber(SMSArray.Length - 1)
        ReDim SMSCcontent(SMSArray.Length - 1)
        For i = 0 To SMSArray.Length - 1
            ' REFID holds positions 0, 1, 2 and so on, not ids from the service.
            REFID(i) = i
            PMNumber(i) = SMSArray(i).Sender
            SMSCcontent(i) = SMSArray(i).SMSPM
            ' CDate parses with the current culture. A bad timestamp jumps to Block, leaving the
            ' arrays partly filled.
            DateTime(i) = CDate(SMSArray(i).TimeStamp)
        Next
        GetSMS = ErrorCode
        Exit Function
Block:
        GetSMS = Err.Number
    End Function

    Public Function GetCredit() As Long
        Dim ErrCod As String = ""
        Dim ErrDes As String = ""
        ' The returned credit string overwrites ErrCod, and Val reads its leading number, giving 0
        ' for non-numeric text.
        ErrCod = mService.Creadit(mUsername, mPassword, ErrCod, ErrDes)
        GetCredit = Val(ErrCod)
    End Function
    ''' <summary>
    ''' The proxy stays on the shared service object for every later request.
    ''' </summary>
    Public Function SetProxy(ByVal WPObject As Net.WebProxy) As Boolean
        mService.Proxy = WPObject
        Return True
    End Function

    ''' <summary>
    ''' Example: "base64;SGk=" decodes to "Hi", while text without the prefix is returned unchanged.
    ''' </summary>
    Private Function ReturnPM(ByVal SMSPm As String) As String
        If SMSPm.StartsWith("base64;") Then
            '' Replace base64;
            SMSPm = Replace(SMSPm, "base64;", "")
            SMSPm = Replace(SMSPm, "()", "")
            Dim textAsBase64String As String = SMSPm
            ' Text that is not valid Base64 raises FormatException to the caller.
            Dim base64Decoded As Byte() = Convert.FromBase64String(textAsBase64String)
            Dim textAsNormalString As String = Encoding.UTF8.GetString(base64Decoded)
            Return textAsNormalString
        Else
            Return SMSPm
        End If
    End Function

End Module
End Namespace
