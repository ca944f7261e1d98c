' Wraps one shared AlmasSms web service client so the rest of the program can send SMS, query
' delivery status, read received messages, change the password and check credit. Login stores the
' account name and password in module fields, and every later call passes those stored values, so
' Login must run before any other call. The package functions split large arrays into chunks of
' mPackCount, call the service once per chunk, pause between calls and append each chunk's
' results. Most functions return the service's integer result code, or Err.Number when an
' exception reaches their On Error handler.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports System.Web.Services.Protocols
Imports System.Web.Services


Namespace SmsGateway
Module AlmasGateway

    Public AuthTicket As String
    Dim accountUser As String
    Dim accountPass As String
    Dim LineNumber As String
    ''' <summary>
    ''' One client instance is shared by all calls, so the Timeout and Credentials set by Login and
    ''' the Proxy set by SetProxy apply to every later request.
    ''' </summary>
    Dim SmsService As New RALVELIN.SMS.WS_Negin.AlmasSms
    ''' <summary>
    ''' Maps a service result code to readable text; codes 3, 4, 20, 21 and 22, and any code not
    ''' listed, return Nothing.
    ''' </summary>
    Function GetStatusText(ByVal MID As Integer) As String
        GetStatusText = Nothing

        Select Case MID
            Case 0
                GetStatusText = "Package is stored successfully."
            Case 1
                GetStatusText = "melicode prameter is not valid."
            Case 2
                GetStatusText = "Places sent is less that Recipients number."
            Case 5
                GetStatusText = "senders prameter is not valid."
            Case 14
                GetStatusText = "User has no extra charge."
            Case 15
                GetStatusText = "Recipient number is not equal to senders number."
            Case 16
                GetStatusText = "Messaging service for this number is not activated."
            Case 17
                GetStatusText = "body prameter is empty."
            Case 18
                GetStatusText = "recipients prameter is empty."
            Case 19
                GetStatusText = "Sending buffer is full."
            Case 23
                GetStatusText = "Sending from this number is not possible."
            Case 91
                GetStatusText = "User has no extra charge."
            Case 3
            Case 4
            Case 20
            Case 21
            Case 22
        End Select

    End Function
    ''' <summary>
    ''' Blank arguments keep the stored values, so calling Login again with no arguments reuses the
    ''' earlier credentials; it returns True without waiting for or checking the asynchronous ticket
    ''' request.
    ''' </summary>
    Function Login(Optional ByVal userName As String = "", Optional ByVal userPass As String = "") As Boolean

        If userName <> "" Then accountUser = userName
        If userPass <> "" Then accountPass = userPass
        ' The timeout is in milliseconds, so each request may run for 60 seconds.
        SmsService.Timeout = 60000
        SmsService.Credentials = New System.Net.NetworkCredential(accountUser, accountPass)

        SmsService.GetAuthorizationTicketAsync(accountUser, accountPass)

        Login = True
    End Function

    ''' <summary>
    ''' The function's own return value is passed ByRef to Send1Sms, so the message ID comes back as
    ''' the result while errcode receives the service's result code.
    ''' </summary>
    Function SendSingle(ByVal musername As String, ByVal mpassword As String, ByRef errcode As Integer) As Double

        errcode = SmsService.Send1Sms(accountUser, accountPass, mpassword, musername, SendSingle)

    End Function
    ''' <summary>
    ''' Sends in chunks; with 5 senders and mPackCount 2, the chunks start at 0, 2 and 4 with sizes
    ''' 2, 2 and 1. mPackCount must be positive and Recipients at least as long as Senders. If any
    ''' chunk returns non-zero, the function returns that code at once and MIDs is left unchanged.
    ''' </summary>
    Function SendInPackages(ByRef Senders As String(), ByRef Recipients As String(), ByRef MIDs As Double(), ByVal mPackCount As Long) As Integer
        On Error GoTo ErrorHandler

        Dim mSize As Integer = mPackCount
        Dim Index
        Dim myrecipients() As String
        Dim mysenders() As String
        Dim mymides() As Long
        Dim RealIDs(-1) As Double

        For Index = 0 To Senders.Length - 1 Step mSize

            If (Senders.Length - (Index)) = 0 Then
                Exit For
            ElseIf (Senders.Length - (Index)) >= mSize Then
                mSize = mPackCount
            ElseIf (Senders.Length - (Index)) < mSize Then
                mSize = Senders.Length - (Index)
            End If

            ReDim mysenders(mSize - 1)
            ReDim myrecipients(mSize - 1)
            ReDim mymides(mSize - 1)


            Array.Copy(Senders, Index, mysenders, 0, mSize)
            Array.Copy(Recipients, Index, myrecipients, 0, mSize)

            ' mymides is filled by the service with the message IDs of this chunk.
            SendInPackages = SmsService.SendSms(accountUser, accountPass, myrecipients, mysenders, mymides)
            If SendInPackages <> 0 Then Exit Function

            ' Waits 2 seconds after each successful chunk before the next request.
            System.Threading.Thread.Sleep(2000)

            ' RealIDs grows by the chunk size, and its old length equals Index because every
            ' earlier chunk was full, so the copy lands right after the earlier IDs; Array.Copy
            ' widens each Long ID to Double.
            ReDim Preserve RealIDs(RealIDs.Length + mSize - 1)
            Array.Copy(mymides, 0, RealIDs, Index, mSize)


        Next Index

        MIDs = RealIDs

        Exit Function

ErrorHandler:
        SendInPackages = Err.Number
    End Function
    ''' <summary>
    ''' Sends everything in one call. MIDs is resized to the number of IDs the service returns, and
    ''' an exception here, including one raised while reading BB, comes back as Err.Number.
    ''' </summary>
    Function SendBatch(ByRef Senders As String(), ByRef Recipients As String(), ByRef MIDs As Double()) As Integer

        On Error GoTo ErrorHandler
        Dim BB() As Long = Nothing
        SendBatch = SmsService.SendSms(accountUser, accountPass, Recipients, Senders, BB)
        ReDim Preserve MIDs(BB.Length - 1)
        Array.Copy(BB, 0, MIDs, 0, BB.Length)
        Exit Function

ErrorHandler:
        SendBatch = Err.Number
        Exit Function

    End Function
    ''' <summary>
    ''' Val converts each Double ID to a Long for the service. On an exception ErrorCode gets
    ''' Err.Number and the function returns Nothing.
    ''' </summary>
    Function GetStatuses(ByRef MIDs() As Double, ByRef ErrorCode As Integer) As Integer()

        Dim BB() As Long
        Dim Status2() As Integer = Nothing
        On Error GoTo ErrorHandler

        ReDim BB(UBound(MIDs))
        For Index = 0 To UBound(MIDs)
            BB(Index) = Val(MIDs(Index))
        Next

        ErrorCode = SmsService.GetMessageStatus(accountUser, accountPass, BB, Status2)

        Return Status2
ErrorHandler:
        ErrorCode = Err.Number
    End Function

    ''' <summary>
    ''' Queries in chunks of mPackCount with a 500 ms pause between them. Status holds only the last
    ''' chunk's result code. The function returns Nothing if a chunk comes back with no statuses, or
    ''' if an error occurs, which is shown in a message box.
    ''' </summary>
    Function GetStatusesInPackages(ByRef MIDs() As Double, ByRef Status As Integer, ByVal mPackCount As Long) As Integer()
        On Error GoTo ErrorHandler

        Dim Index
        Dim BB() As Long

        ReDim BB(UBound(MIDs))
        For Index = 0 To UBound(MIDs)
            BB(Index) = Val(MIDs(Index))
        Next

        Dim RealIDs(-1) As Integer

        Dim Temp_Mids() As Long
        Dim mySize As Integer = mPackCount


        For Index = 0 To BB.Length - 1 Step mySize

            If (BB.Length - (Index)) = 0 Then
                Exit For
            ElseIf (BB.Length - (Index)) >= mySize Then
                mySize = mPackCount
            ElseIf (BB.Length - (Index)) < mySize Then
                mySize = BB.Length - (Index)
            End If

            ReDim Temp_Mids(mySize - 1)

            Array.Copy(BB, Index, Temp_Mids, 0, mySize)

            Dim Temp_status() As Integer = Nothing
            Status = SmsService.GetMessageStatus(accountUser, accountPass, Temp_Mids, Temp_status)

            System.Threading.Thread.Sleep(500)

            ReDim Preserve RealIDs(RealIDs.Length + mySize - 1)

            If Temp_status.Length = 0 Then Return Nothing

            ' Statuses are placed at offset Index, so the output order matches the order of MIDs.
            Array.Copy(Temp_status, 0, RealIDs, Index, mySize)

        Next Index

        GetStatusesInPackages = RealIDs

        Exit Function
ErrorHandler:
        MsgBox(Err.Description)
    End Function
    ''' <summary>
    ''' Works like GetStatuses but calls GetRealMessageStatuses.
    ''' </summary>
    Function GetRealStatuses(ByRef MIDs() As Double, ByRef ErrorCode As Integer) As Integer()

        Dim BB() As Long
        Dim Status2() As Integer = Nothing

        On Error GoTo ErrorHandler

        ReDim BB(UBound(MIDs))
        For Index = 0 To UBound(MIDs)
            BB(Index) = Val(MIDs(Index))
        Next

        ErrorCode = SmsService.GetRealMessageStatuses(accountUser, accountPass, BB, Status2)

        Return Status2
ErrorHandler:
        ErrorCode = Err.Number
    End Function
    ''' <summary>
    ''' Recipients, Senders and recdate are filled by the service through ByRef. ss and sd are
    ''' local, so those outputs are not passed back to the caller.
    ''' </summary>
    Function GetReceived(ByRef MIDs() As Double, ByRef Senders() As String, ByRef Recipients() As String, ByRef recdate() As Date) As Integer

        On Error GoTo ErrorHandler

        Dim ss() As String = Nothing
        Dim sd() As String = Nothing

        GetReceived = SmsService.GetReceivedSms2(accountUser, accountPass, Recipients, Senders, ss, sd, recdate)

        Exit Function
ErrorHandler:
        GetReceived = Err.Number
    End Function
    ''' <summary>
    ''' accountPass is not updated here, so later calls keep sending the old password until Login is
    ''' called with the new one.
    ''' </summary>
    Function ChangePass(ByVal NewPass As String) As Integer
        On Error GoTo ErrorHandler

        ChangePass = SmsService.ChangePassword(accountUser, accountPass, NewPass)

        Exit Function
ErrorHandler:
        ChangePass = Err.Number
    End Function
    ''' <summary>
    ''' Has no error handler, so a service exception reaches the caller.
    ''' </summary>
    Function GetCreditAmount() As Long

        Dim mcredit As Long = 0
        SmsService.GetCredit(accountUser, accountPass, mcredit)
        GetCreditAmount = mcredit

    End Function
    ''' <summary>
    ''' Always returns True; the proxy applies to all later requests on the shared client.
    ''' </summary>
    Public Function SetProxy(ByVal sProxy As Net.WebProxy) As Boolean

        SmsService.Proxy = sProxy

        Return True
    End Function


End Module


End Namespace
