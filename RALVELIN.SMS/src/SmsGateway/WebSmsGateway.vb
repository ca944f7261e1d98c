' Wraps one shared web service client for sending SMS, reading delivery statuses and fetching
' received messages. Login stores the user name and password in module fields, and every later
' call reads them from there, so Login has to run before the other calls. Originator is the sender
' for both send paths and is also passed to getMessages. Batch sending splits parallel recipient
' and text arrays into chunks, calls multiSend for each chunk, and gathers the returned message
' ids into one Double array. Runtime errors are caught with On Error and returned to the caller as
' Err.Number.
Option Strict Off
Option Explicit On

Imports System.Net
Namespace SmsGateway
Module WebSmsGateway
    ''' <summary>
    ''' Every function uses this one instance, so the Timeout, Credentials and Proxy set by Login
    ''' and SetProxy stay in effect for all later calls.
    ''' </summary>
    Dim webService As New RALVELIN.SMS.WS_Websms.samWSDL
    ''' <summary>
    ''' These are set only when Login gets non-empty arguments, so calling Login again with empty
    ''' arguments keeps the earlier credentials.
    ''' </summary>
    Private userName As String
    Private userPassword As String
    Public Originator As String
    ''' <summary>
    ''' Codes that are not listed, including 3, 4, 20, 21 and 22, leave text as Nothing, and Nothing
    ''' is what the caller receives.
    ''' </summary>
    Public Function GetStatusText(ByVal statusCode As Integer) As String
        Dim text As String = Nothing
        'Initialisierung der Status Codes
        Select Case statusCode
            Case 0
                text = msg.s20042
            Case 1
                text = msg.s20096
            Case 2
                text = msg.s20142
            Case 5
                text = msg.s20192
            Case 14
                text = msg.s20246
            Case 15
                text = msg.s20308
            Case 16
                text = msg.s20416
            Case 17
                text = msg.s20462
            Case 18
                text = msg.s20502
            Case 19
                text = msg.s20576
            Case 23
                text = msg.s20638
            Case 3, 4, 20, 21, 22
        End Select

        GetStatusText = text
    End Function

    Public Function Login(Optional ByVal user As String = "", Optional ByVal password As String = "") As Boolean
        'Benutzer (userName) und Passwort (userPassword) aufnehmen in Funktions Parameter, damit die für jeden Kunden einzeln mitgegeben werden können
        If user <> "" Then
            userName = user
        End If
        If password <> "" Then
            userPassword = password
        End If

        With webService
            ' The timeout is in milliseconds, so 60000 means 60 seconds per call.
            .Timeout = 60000
            .UseDefaultCredentials = True
            ' This reads the fields after the optional overwrite above, so it always uses the
            ' latest stored credentials.
            .Credentials = New NetworkCredential(userName, userPassword)
            .accountInfoAsync(userName, userPassword)
        End With
        Login = True
    End Function
    Public Function SendMessage(ByVal recipient As String, ByVal messageText As String, ByRef status As Integer) As Double
        Dim result As Long
        Dim resultText As String = vbNullString

        ' The message is sent asynchronously with the stored credentials and Originator, and
        ' completion is not awaited here.
        webService.sendAsync(userName, userPassword, recipient, Originator, messageText)
        Return result
    End Function

    ''' <summary>
    ''' messageTexts must be at least as long as recipients because both are copied by the same
    ''' offsets. For example, 250 recipients with batchSize 100 give offsets 0, 100 and 200, with
    ''' chunk sizes 100, 100 and 50.
    ''' </summary>
    Public Function SendMultipleInBatches(ByRef recipients() As String, ByRef messageTexts() As String, ByRef messageIds() As Double, ByVal batchSize As Long) As Integer
        Dim offset As Object
        On Error GoTo ErrorHandler
        Dim currentBatch As Integer
        currentBatch = batchSize
        Dim batchRecipients As String() = Nothing
        Dim batchTexts As String() = Nothing
        Dim batchIds() As Long = Nothing
        Dim batchResults() As Long = Nothing
        Dim allIds() As Double
        ReDim allIds(-1)

        ' The Step value is evaluated once when the loop starts, so shrinking currentBatch for the
        ' last chunk does not change the stride.
        For offset = 0 To recipients.Length - 1 Step currentBatch
            Dim remaining = recipients.Length - offset
            Select Case remaining
                Case 0
                    'tue nix
                Case Is >= currentBatch
                    currentBatch = batchSize
                Case Is < currentBatch
                    ' Only the final partial chunk takes this branch, e.g. 250 - 200 = 50.
                    currentBatch = recipients.Length - offset
            End Select

            ReDim batchRecipients(currentBatch - 1)
            ReDim batchTexts(currentBatch - 1)
            ReDim batchIds(currentBatch - 1)
            ReDim batchResults(currentBatch - 1)

            'Aufteilen der Nachrichten in einzelne Arrays
            Array.Copy(recipients, offset, batchRecipients, 0, currentBatch)
            Array.Copy(messageTexts, offset, batchTexts, 0, currentBatch)

            SendMultipleInBatches = webService.multiSend(userName, userPassword, batchRecipients, Originator, batchTexts, batchResults, batchIds)
            ' A nonzero multiSend result stops the whole run, and messageIds is left unchanged
            ' because it is only assigned after the loop.
            If SendMultipleInBatches <> 0 Then Exit Function
            ' There is a two-second pause after each successful batch, including the last one.
            System.Threading.Thread.Sleep(2000)

            'Das Array um die neuen Sendungsnummern erweitern
            ReDim Preserve allIds(allIds.Length + currentBatch - 1)
            Array.Copy(batchIds, 0, allIds, offset, currentBatch)

        Next offset
        messageIds = allIds
        SendMultipleInBatches = 0
        Exit Function
ErrorHandler:
        SendMultipleInBatches = Err.Number
    End Function
    ''' <summary>
    ''' All messages go in one multiSend call, and messageIds is resized to however many ids the
    ''' service returns.
    ''' </summary>
    Public Function SendMultiple(ByRef recipients() As String, ByRef messageTexts() As String, ByRef messageIds() As Double) As Integer
        Dim result As Integer
        On Error GoTo ErrorHandler
        Dim ids() As Long = Nothing
        Dim results() As Long = Nothing
        result = webService.multiSend(userName, userPassword, recipients, Originator, messageTexts, results, ids)
        ReDim Preserve messageIds(ids.Length - 1)
        Array.Copy(ids, 0, messageIds, 0, ids.Length)
        SendMultiple = result
        Exit Function
ErrorHandler:
        SendMultiple = Err.Number
    End Function
    Public Function GetMessageStatuses(ByRef messageIds() As Double, ByRef resultCode As Integer, ByVal reserved As Long) As Integer()
        On Error GoTo ErrorHandler
        Dim statusValues() As Long = Nothing
        Dim ids(UBound(messageIds)) As Long
        'Konvertiert das Double() in ein Long() für die Übergabe
        Dim i As Integer
        For i = 0 To UBound(messageIds)
            ' Each Double id is converted to a Long, because the service call takes a Long array.
            ids(i) = Val(messageIds(i))
        Next
        resultCode = webService.getMessageStatuses(userName, userPassword, ids, statusValues)
        Dim statuses() As Integer = Nothing
        'statuses ist das byval direkt zurückgegebene Integer-Array
        ReDim statuses(statusValues.Length - 1)
        For i = 0 To statusValues.Length - 1
            ' CInt throws for a value outside the Integer range, and the handler then sets
            ' resultCode to Err.Number and the function returns Nothing.
            statuses(i) = CInt(statusValues(i))
        Next
        Return statuses

ErrorHandler:
        resultCode = Err.Number
    End Function
    Public Function GetMessages(ByRef messageIds() As Double, ByRef senders() As String, ByRef texts() As String, ByRef dates() As Date) As Integer
        Dim messageCount As Long
        On Error GoTo ErrorHandler
        Dim senderList() As String = Nothing
        Dim textList() As String = Nothing
        Dim messages() As RALVELIN.SMS.WS_Websms.gMessageArray = Nothing

        ' The service's result code is returned directly, or Err.Number if a runtime error occurs.
        Return webService.getMessages(userName, userPassword, 100, True, "", Originator, messageCount, messages)
ErrorHandler:
        Return Err.Number
    End Function
    Public Function GetCredits() As Long
        Return -1
    End Function
    Public Function SetProxy(ByVal proxy As WebProxy) As Boolean
        ' The proxy is set on the shared client, so it applies to every call made after this one.
        webService.Proxy = proxy
        SetProxy = True
    End Function

End Module
End Namespace
