' Wraps a web SMS service held in one shared module-level object, and uses it to send messages
' singly, all at once or in fixed-size batches, query delivery statuses, read received messages
' and check credit. SetCredentials stores the user name and password that each service call passes
' along, and applies the timeout and network credentials, so it should run first. The send methods
' read a first returned value of 1000 or more as success and anything lower as an error code,
' which GetResultDescription turns into text. Error paths return Err.Number instead of raising.
Imports RALVELIN.SMS.WS_SmsApp

Namespace SmsGateway
Friend Module clsSms_Custom

    Public ResultText As String


       Private UserName As String

        Private Password As String

        Public SenderNumber As String

        Private SmsService As New v2

        ''' <summary>
        ''' Codes 1 to 8 get a fixed text. Any other code falls through and comes back as its own
        ''' number in string form, so 42 gives "42".
        ''' </summary>
        Function GetResultDescription(ByVal e As Integer) As String


            Dim o As String = e

            Select Case e

                Case 1
                    O = "؟?"

                Case 2
                    O = "خِطَاُك ؟?,;"

                Case 3
                    O = "?إِعَدادات تِقنِيَهُ غَيٌرِ صَحِِيحَه !"

                Case 4
                    O = "?إِسَمُ حِسَابٌ عَلَي ٱلِأنتِرنَتّ أَوْ رَقِمَ مُشَتَرِكٌ غَيٌرِ صَحِِيحّ"

                Case 5
                    O = "؟كَلمةِ ألمرُورِ عَلَي ٱلِأنتِرنَتّ خِطًُأْ   "

                Case 6
                    O = "!يَرجي إِدخالٌ ألِبّريدُ  الكتروني عَلَي ٱلِأنتِرنَتّ صَحَيح"

                Case 7
                    O = "?أَلمبَلغُ غَيٌرِ صَحِِيحَاً"

                Case 8
                    O = "؟أَلمبَلغُ ألمُطلوبٌ يَتَخَطي رَصِيدَكَ"

            End Select

            GetResultDescription = o


        End Function

        ''' <summary>
        ''' Empty arguments keep the stored values, so a call with no arguments reapplies the
        ''' existing credentials and the 60-second timeout.
        ''' </summary>
        Function SetCredentials(Optional ByVal o As String = "", Optional ByVal s As String = "") As Boolean

            If o <> "" Then UserName = o
            If s <> "" Then Password = s

            SmsService.Timeout = 60000
            SmsService.Credentials = New System.Net.NetworkCredential(UserName, Password)
            SetCredentials = True

        End Function

        ''' <summary>
        ''' Sends s and a as one-element arrays. If the first returned value is below 1000, it is
        ''' stored in e and 0 is returned; otherwise the value itself is returned.
        ''' </summary>
        Function SendSingle(ByVal s As String, ByVal a As String, ByRef e As Integer) As Double

            Dim o As Long = SmsService.SendSMS(UserName, Password, New String() {SenderNumber}, New String() {s}, New String() {a}, Nothing, Nothing, Nothing)(0)

            If o < 1000 Then

                e = o
                SendSingle = 0

            Else

                SendSingle = o

            End If


        End Function

        ''' <summary>
        ''' Splits o and s into chunks of oo entries and sends each chunk, collecting the returned
        ''' values in order into a. With 5 entries and oo = 2, the chunks cover indexes 0-1, 2-3 and
        ''' then 4, with the last chunk shrunk to one. A chunk whose first value is below 1000 stops
        ''' the loop and returns that code, and a is left unchanged.
        ''' </summary>
        Public Function SendBatches(ByRef o() As String, ByRef s() As String, ByRef a() As Double, ByVal oo As Long) As Integer

            On Error GoTo ErrorHandler

            Dim e As Integer = oo
            Dim o2() As String
            Dim s2() As String
            Dim l As Long()
            Dim pxtr() As Double = {}
            Dim f As Object

            For f = 0 To o.Length - 1 Step e


                Select Case o.Length - f

                    Case 0

                    Case Is >= e

                        e = oo

                    Case Is < e

                        e = o.Length - f

                End Select

                ReDim o2(e - 1)
                ReDim s2(e - 1)
                ReDim l(e - 1)

                Array.Copy(o, f, o2, 0, e)
                Array.Copy(s, f, s2, 0, e)

                l = SmsService.SendSMS(UserName, Password, New String() {SenderNumber}, o2, s2, Nothing, Nothing, Nothing)

                If l(0) >= 1000 Then

                    ' Waits two seconds after each successful chunk before sending the next
                    ' request.
                    Threading.Thread.Sleep(2000)
                    ' Grows pxtr by e entries so the copy at offset f fits, because f equals the
                    ' count already stored.
                    ReDim Preserve pxtr(pxtr.Length + e - 1)
                    Array.Copy(l, 0, pxtr, f, e)

                Else

                    SendBatches = CInt(l(0))
                    Exit Function

                End If

            Next

            a = pxtr

            Exit Function

ErrorHandler:     SendBatches = Err.Number() : Exit Function


        End Function

        ''' <summary>
        ''' Sends every entry in one request. On success a receives all returned values and the
        ''' function result stays 0.
        ''' </summary>
        Public Function SendMany(ByRef o() As String, ByRef s() As String, ByRef a() As Double) As Integer

            On Error GoTo ErrorHandler

            Dim oo As Long() = Nothing
            oo = SmsService.SendSMS(UserName, Password, New String() {SenderNumber}, o, s, Nothing, Nothing, Nothing)
            ' An error code falls through to ErrorHandler, which returns oo(0). An exception
            ' raised before oo is set returns Err.Number instead.
            If oo(0) < 1000 Then


            Else

                ReDim Preserve a(oo.Length - 1)
                System.Array.Copy(oo, 0, a, 0, oo.Length)
                Exit Function

            End If

ErrorHandler:
            If oo Is Nothing Then SendMany = Err.Number Else SendMany = oo(0)

        End Function

        ''' <summary>
        ''' Converts the values in o to Long and queries their statuses a at a time, using the same
        ''' chunking as SendBatches with a half-second pause after each request. An empty reply ends
        ''' the function with no result, and errors set s and show a message box.
        ''' </summary>
        Function GetStatuses(ByRef o() As Double, ByRef s As Integer, ByVal a As Long) As Integer()
             
            On Error GoTo ErrorHandler

            Dim e() As Long
            ReDim e(UBound(o))
            Dim oo As Object

            For oo = 0 To UBound(o)

                e(oo) = Val(o(oo))

            Next

            Dim l As Integer = a
            Dim p As Long()
            Dim n() As Integer = {}
            Dim g As Object

            For g = 0 To e.Length - 1 Step l

                Select Case e.Length - g

                    Case 0


                    Case Is >= l

                        l = a

                    Case Is < l

                        l = e.Length - g

                End Select


                ReDim p(l - 1)

                Array.Copy(e, g, p, 0, l)

                Dim t As Integer() = Nothing

                t = SmsService.GetMessageStatus(UserName, Password, p)
                Threading.Thread.Sleep(500)

                ReDim Preserve n(n.Length + l - 1)

                If t.Length = 0 Then Exit Function

                Array.Copy(t, 0, n, g, l)

            Next

            GetStatuses = n

            Exit Function


ErrorHandler:         s = Err.Number
            MsgBox(Err.Description)

        End Function

        Function ReceiveMessages(ByRef o() As Double, ByRef s() As String, ByRef a() As String, ByRef oo() As Date) As Integer

            On Error GoTo ErrorHandler

            ' The output arrays are written by index and never resized, so the caller must size
            ' them to hold every returned message.
            Dim e() As Messages = SmsService.GetReceiveMessages(UserName, Password, SenderNumber, 0)
            Dim j As Object

            If e.Length > 0 Then

                For j = 0 To e.Length - 1
                    a(j) = e(j).Body
                    s(j) = e(j).SenderNumber
                    o(j) = e(j).MessageID
                    oo(j) = e(j).ReceiveDate
                Next

                ' This returns the number of messages filled.
                ReceiveMessages = e.Length

            Else

                ReceiveMessages = 0

            End If

            Exit Function

ErrorHandler:         ReceiveMessages = Err.Number

        End Function

        Function GetStatus(ByVal o As String) As Integer

            On Error GoTo ErrorHandler

            Exit Function

ErrorHandler:         GetStatus = Err.Number

        End Function

        Function GetCredit() As Double

            GetCredit = SmsService.GetCredit(UserName, Password)

        End Function

        ''' <summary>
        ''' The proxy applies to every later request made through the shared service object.
        ''' </summary>
        Function SetProxy(ByVal o As System.Net.WebProxy) As Boolean

            SmsService.Proxy = o
            SetProxy = True

        End Function

End Module
End Namespace
