' Wraps a single shared SMS web-service client so the rest of the program can send single or
' batched messages, query delivery states and fetch received messages. Connect stores the
' credentials and checks the service, and SetProxy optionally routes traffic, so both should run
' before any send or receive call. Every send and receive call reuses the stored user name,
' password and SenderNumber. Send replies are turned into numeric ids by ParseLong, and most calls
' report failure by returning Err.Number rather than throwing.
Option Strict Off
Option Explicit On

Imports RALVELIN.EMVC.Controllers.uiController
Imports RALVELIN.EMVC.Controllers.lnvController
Imports RALVELIN.EMVC.Controllers
Imports RALVELIN.EMVC.Input
Imports RALVELIN.EMVC.Subs
Imports RALVELIN.SMS.WS_Rahyab
Imports System.IO
Imports System.Xml

Namespace SmsGateway
Module modWebService

    Public StatusMessage As String
    ''' <summary>
    ''' One client instance is shared by every function, so its Timeout and Proxy settings apply to
    ''' all later calls.
    ''' </summary>
    Dim smsService As New sms
    Dim userName As String
    Dim password As String
    Public SenderNumber As String
    ''' <summary>
    ''' Codes without a Case here return Nothing, so callers must handle a missing text.
    ''' </summary>
    Public Function GetErrorText(ByVal errorCode As Integer) As String
        Dim text As String = Nothing
        Select Case errorCode
            Case 0
                text = Messages(20042) 'سيستم در حال حاضر قادر به ارسال پيامک نمي باشد
            Case 1
                text = Messages(20096) 'تعداد ارسال در هر دقيقه از سيستم بيش از حد مجاز است
            Case 2
                text = Messages(20142) 'شماره پيام بايد بين 0 و 2.000.000.000 باشد
            Case 5
                text = Messages(20192) 'گيرنده نامشخص، فرستنده بلاک شده
            Case 14
                text = Messages(20246) 'VPN فرستنده فعال نشده
            Case 15
                text = Messages(20308) 'عدم تطبيق مهندسي، عدم تطبيق محتوا
            Case 16
                text = Messages(20416) 'فرستنده ناشناخته
            Case 17
                text = Messages(20462) 'مناسب پابلک
            Case 18
                text = Messages(20502) 'مناسب پرايويت
            Case 19
                text = Messages(20576) 'محتواي پيام ارسال شده مغاير با محتواي پيام ثبت شده است
            Case 23
                text = Messages(20638) ' اعتبار کافي نيست
        End Select
        Return text
    End Function


    ''' <summary>
    ''' An empty argument keeps the previously stored value, so calling Connect() again only
    ''' re-checks the service. The credentials are not validated here; only the HelloWorld reply is
    ''' compared.
    ''' </summary>
    Public Function Connect(Optional newUserName As String = "", Optional newPassword As String = "") As Boolean

        If newUserName <> "" Then
            userName = newUserName
        End If
        If newPassword <> "" Then
            password = newPassword
        End If
        ' The timeout is in milliseconds, so this is 60 seconds.
        smsService.Timeout = 60000
        If smsService.HelloWorld <> Messages(20998) Then 'Hello World
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns 0 when the reply lacks the expected prefix, and 0 is what the send functions treat
    ''' as failure.
    ''' </summary>
    Private Function ParseLong(ByVal response As String) As Long
        Dim value As Long
        If Left(response, 8) = Messages(21024) Then '<long>
            ' Mid is 1-based, so this skips exactly the 8 characters just compared and parses the
            ' rest as XML.
            Dim reader As New IO.StringReader(Mid(response, 9))
            Dim document As New XmlDocument
            document.XmlResolver = Nothing
            document.Load(reader)
            Dim nodeReader As New XmlNodeReader(document)
            Do While nodeReader.Read
                Select Case nodeReader.NodeType
                    Case XmlNodeType.Element
                        ' If several matching elements occur, the last one wins, and Val yields 0
                        ' for non-numeric text.
                        If nodeReader.Name = Messages(21044) Then
                            value = Val(nodeReader.ReadString)
                        End If
                End Select
            Loop
        Else
            value = 0
        End If

        Return value
    End Function
    Public Function SendSms(ByVal receiver As String, ByVal text As String, ByRef status As Integer) As Double
        Dim response As String
        response = smsService.doSendSMS(userName, password, SenderNumber, receiver, text, True)

        SendSms = ParseLong(response)
        ' Only a zero id changes status, to 2, after showing the raw reply; on success status is
        ' left as the caller passed it.
        If SendSms = 0 Then
            MsgBox(response)
            status = 2
        End If
    End Function
    ''' <summary>
    ''' Returns 0 on success, with ids holding one entry per receiver in order. On any error it
    ''' returns Err.Number and leaves ids unassigned. The texts array must be at least as long as
    ''' receivers.
    ''' </summary>
    Public Function SendSmsBatch(ByRef receivers() As String, ByRef texts() As String, ByRef ids() As Double, ByVal batchSize As Long) As Integer
        Dim index As Object
        On Error GoTo ErrHandler
        Dim count As Integer = batchSize
        Dim batchReceivers() As String
        Dim batchTexts() As String
        Dim batchIds() As Long
        Dim allIds(-1) As Double
        ' The Step is evaluated once when the loop starts, so later changes to count only resize
        ' the final batch. Example: 5 receivers with batchSize 2 gives batches of 2, 2 and 1 at
        ' index 0, 2 and 4.
        For index = 0 To receivers.Length - 1 Step count
            Select Case receivers.Length - index
                Case 0
                Case Is >= count
                    count = batchSize
                Case Is < count
                    count = receivers.Length - index
            End Select
            ReDim batchReceivers(count - 1)
            ReDim batchTexts(count - 1)
            ReDim batchIds(count - 1)
            Array.Copy(receivers, index, batchReceivers, 0, count)
            Array.Copy(texts, index, batchTexts, 0, count)
            Dim flags(batchReceivers.Length - 1) As Boolean
            For flagIndex As Integer = 0 To batchReceivers.Length - 1
                flags(flagIndex) = True
            Next
            Dim batchResults() As String = smsService.doSendArraySMS(userName, password, SenderNumber, batchReceivers, batchTexts, flags)
            ' If the service returns fewer results than sent, the remaining batchIds stay 0.
            For resultIndex As Integer = 0 To Math.Min(batchResults.Length, count) - 1
                batchIds(resultIndex) = ParseLong(batchResults(resultIndex))
            Next
            ' The thread pauses 2 seconds after every batch, including the last one, so total time
            ' grows with the number of batches.
            System.Threading.Thread.Sleep(2000)
            ' allIds grows by this batch's count, so after the last batch its length equals
            ' receivers.Length.
            ReDim Preserve allIds(allIds.Length + count - 1)
            Array.Copy(batchIds, 0, allIds, index, count)
        Next
        ids = allIds
        Return 0
ErrHandler:
        Return Err.Number
    End Function
    ''' <summary>
    ''' Sends everything in one call. ids is sized from the service's reply rather than from
    ''' receivers. The function returns 2 when the reply is empty.
    ''' </summary>
    Public Function SendSmsArray(ByRef receivers() As String, ByRef texts() As String, ByRef ids() As Double) As Integer
        On Error GoTo ErrHandler
        Dim unusedIds() As Long = Nothing
        Dim flags(receivers.Length - 1) As Boolean
        For flagIndex As Integer = 0 To receivers.Length - 1
            flags(flagIndex) = True
        Next
        Dim results() As String = smsService.doSendArraySMS(userName, password, SenderNumber, receivers, texts, flags)
        ReDim ids(results.Length - 1)
        For resultIndex As Integer = 0 To results.Length - 1
            ids(resultIndex) = ParseLong(results(resultIndex))
        Next
        If results.Length <= 0 Then Return 2
        Return 0
ErrHandler:
        Return Err.Number
    End Function
    ''' <summary>
    ''' On error it sets errorCode and returns Nothing, the default return value.
    ''' </summary>
    Public Function GetDelivery(ByRef ids() As Double, ByRef errorCode As Integer, ByVal count As Long) As Integer()
        On Error GoTo ErrHandler
        Dim parts() As String = Nothing
        Dim states() As Integer = Nothing
        Dim idList As String = ""
        For idIndex As Integer = 0 To ids.Length - 1
            ' A separator is appended after every id, including the last, and the reply is split
            ' on the same separator.
            idList = idList & CDbl(ids(idIndex)) & Messages(21066)
        Next
        parts = Split(smsService.getDelivery(userName, idList), Messages(21066))
        ReDim states(parts.Length - 1)
        For partIndex As Integer = 0 To parts.Length - 1
            ' Val turns empty or non-numeric parts into 0.
            states(partIndex) = Val(parts(partIndex))
        Next
        Return states
ErrHandler:
        errorCode = Err.Number
    End Function
    ''' <summary>
    ''' On error it sets errorCode and returns Nothing.
    ''' </summary>
    Public Function GetStatus(ByRef ids() As Double, ByRef errorCode As Integer) As Integer()
        On Error GoTo ErrHandler
        Dim states() As Integer = Nothing
        Dim idValues(UBound(ids)) As Long
        For idIndex As Integer = 0 To UBound(ids)
            idValues(idIndex) = Val(ids(idIndex))
        Next
        Return states
ErrHandler:
        errorCode = Err.Number
    End Function
    ''' <summary>
    ''' Makes two passes over the same reply. The first pass looks for the marker element that means
    ''' there are no messages. The second pass loads the reply into a DataSet to read the rows.
    ''' </summary>
    Public Function ReceiveSms(ByRef ids() As Double, ByRef numbers() As String, ByRef texts() As String, ByRef dates() As Date) As Integer
        Dim resultCode As Long
        On Error GoTo ErrHandler
        Dim fields() As String = Nothing, parts() As String = Nothing
        Dim response As String = smsService.doReceiveSMSAll(userName, password)
        Dim document As New XmlDocument
        document.XmlResolver = Nothing
        Dim documentReader As New StringReader(response)
        document.Load(documentReader)
        Dim nodeReader As New XmlNodeReader(document)
        Do While nodeReader.Read
            Select Case nodeReader.NodeType
                Case XmlNodeType.Element
                    If nodeReader.Name = Messages(21072) Then 'string
                        ' When the marker is found, all four arrays become empty and 0 is
                        ' returned, since resultCode is never assigned.
                        If nodeReader.ReadString = Messages(21092) Then 'No Item
                            ReDim ids(-1)
                            ReDim numbers(-1)
                            ReDim texts(-1)
                            ReDim dates(-1)
                            Return resultCode
                        End If
                    End If
            End Select
        Loop
        Dim dataReader As New StringReader(response)
        Dim data As New DataSet
        data.ReadXml(dataReader)
        ' For an empty table this gives -1, which produces empty arrays and skips the loop.
        Dim lastRow As Integer = data.Tables(Messages(21124)).Rows.Count - 1
        ReDim ids(lastRow)
        ReDim numbers(lastRow)
        ReDim texts(lastRow)
        ReDim dates(lastRow)
        ' The CDbl, CStr and CDate conversions throw on null or badly formatted cells. The handler
        ' then returns Err.Number with the arrays only partly filled.
        For rowIndex As Integer = 0 To lastRow
            ids(rowIndex) = CDbl(data.Tables(Messages(21124)).Rows(rowIndex).Item(Messages(21134)))
            numbers(rowIndex) = CStr(data.Tables(Messages(21124)).Rows(rowIndex).Item(Messages(21148))) 'telNumber
            texts(rowIndex) = CStr(data.Tables(Messages(21124)).Rows(rowIndex).Item(Messages(16090))) 'Messages' Text
            dates(rowIndex) = CDate(data.Tables(Messages(21124)).Rows(rowIndex).Item(Messages(21168))) 'receivedDate
        Next
        Return resultCode
ErrHandler:
        Return Err.Number
    End Function
    Public Function DeleteMessage(ByVal id As String) As Integer
        On Error GoTo ErrHandler
        Return 0
ErrHandler:
        Return Err.Number
    End Function

    Public Function GetCredit() As Long
        Dim credit As Long = -1
        Return credit
    End Function
    ''' <summary>
    ''' Replaces the proxy on the shared client for all later calls. It always returns True.
    ''' </summary>
    Public Function SetProxy(ByVal proxy As System.Net.WebProxy) As Boolean
        smsService.Proxy = proxy
        Return True
    End Function
End Module
End Namespace
