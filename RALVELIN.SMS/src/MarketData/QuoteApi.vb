' Wraps a remote quote service over HTTP POST calls made with RestSharp, with JSON replies read by
' Newtonsoft.Json into small private reply classes. Configure sets the module-wide server address
' and AppId, and DealerCode is a public field callers set themselves; every request method reads
' these, so they must be set before any request is made. Each request method checks the reply's
' y5K64quDBo (or jDX6S1Wsbq) against "Success" and copies the payload into ByRef arrays. Most of
' them report failure through an Integer return, where 0 means success.
Imports System.Net
Imports RestSharp
Imports Newtonsoft.Json
Namespace MarketData
Module QuoteApi
    Public LoginName As String
    ' Configure replaces this default.
    Private ServerAddress As String = "http://api.marketdata.example"
    Private AppId As String
    Public DealerCode As String

    ''' <summary>
    ''' Segments with no case keep their own decimal text, so 7 gives "7". Segments 21 and 22 both
    ''' map to the same code.
    ''' </summary>
    Function GetMarketCode(ByVal segment As Integer) As String
        Dim code As String = CStr(segment)
        Select Case segment
            Case 1
                code = "MSTOCKS001"
            Case 2
                code = "MSTOCKS002"
            Case 3
                code = "MSTOCKS003"
            Case 11
                code = "MFUTURE011"
            Case 21, 22
                code = "MOPTION021"
            Case 51
                code = "MCURREN051"
            Case 52
                code = "MCURREN052"
            Case 53
                code = "MCURREN053"
            Case 54
                code = "MCURREN054"
        End Select
        Return code
    End Function

    ''' <summary>
    ''' An empty argument leaves the current value unchanged, so Configure(, "abc") changes only
    ''' AppId. The result is True whatever is passed.
    ''' </summary>
    Function Configure(Optional ByVal address As String = "", Optional ByVal applicationId As String = "") As Boolean
        If address <> "" Then ServerAddress = address
        If applicationId <> "" Then AppId = applicationId
        Return True
    End Function

    ''' <summary>
    ''' The "008" check runs before the status check, so a reply of "008" yields 27 whatever its
    ''' status. On success, Val reads the leading number of x2A6NkaOeM ("42.5" gives 42.5,
    ''' non-numeric text gives 0). errorCode is written only on the failure path, from bSU6K9XM3D
    ''' through an implicit string-to-Integer conversion.
    ''' </summary>
    Function RequestToken(ByVal series As String, ByVal contractDesc As String, ByRef errorCode As Integer) As Double
        Dim client As New RestClient(ServerAddress & "/v1/quote/token")
        Dim request As New RestRequest(Method.POST)
        request.AddHeader("AppId", AppId)
        request.AddParameter("DealerCode", DealerCode)
        request.AddParameter("Series", series)
        request.AddParameter("ContractDesc", contractDesc)
        Dim response As IRestResponse = client.Execute(request)
        Dim result As New ApiResponse
        result = JsonConvert.DeserializeObject(Of ApiResponse)(response.Content)
        If result.x2A6NkaOeM = "008" Then
            Return 27
        ElseIf result.y5K64quDBo = "Success" Then
            Return Val(result.x2A6NkaOeM)
        Else
            errorCode = result.bSU6K9XM3D
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Posts series and contracts in slices of batchSize. The loop's Step is fixed when the loop
    ''' starts, while size shrinks only for the last partial slice. With 5 series and batchSize 2,
    ''' index runs 0, 2, 4 with sizes 2, 2, 1, and collected grows to 2, 4, then 5. A non-success
    ''' reply returns bSU6K9XM3D at once and leaves values untouched. Runtime errors reach
    ''' ErrorHandler, which returns Err.Number. Return Nothing yields 0 in an Integer function.
    ''' </summary>
    Function AddSeries(ByRef series() As String, ByRef contracts() As String, ByRef values() As Double, ByVal batchSize As Long) As Integer
        On Error GoTo ErrorHandler
        Dim result As New ApiResponse
        Dim size As Integer = batchSize
        Dim seriesBatch(), contractBatch() As String
        Dim resultBatch() As String
        Dim index As Object
        Dim collected() As String = {}
        ' index is an Object, so the arithmetic and the Array.Copy offsets use late-bound
        ' conversion.
        For index = 0 To series.Length - 1 Step size
            Dim remaining As Object = series.Length - index
            If remaining = 0 Then
            ElseIf remaining >= size Then
                size = batchSize
            ElseIf remaining < size Then
                size = series.Length - index
            End If
            ReDim seriesBatch(size - 1)
            ReDim contractBatch(size - 1)
            ReDim resultBatch(size - 1)
            Array.Copy(series, index, seriesBatch, 0, size)
            Array.Copy(contracts, index, contractBatch, 0, size)

            Dim client As New RestClient(ServerAddress & "/v1/quote/getDataByMultiSeries")
            Dim request As New RestRequest(Method.POST)
            request.AddHeader("AppId", AppId)
            request.AddParameter("DealerCode", DealerCode)
            request.AddParameter("Series", Join(seriesBatch, ","))
            request.AddParameter("ContractDesc", Join(contractBatch, ","))
            Dim response As IRestResponse = client.Execute(request)
            result = JsonConvert.DeserializeObject(Of ApiResponse)(response.Content)
            If Not result.y5K64quDBo = "Success" Then
                Return result.bSU6K9XM3D
            Else
                ' Pauses two seconds after each successful slice, including the last one, before
                ' results are merged.
                System.Threading.Thread.Sleep(2000)
                ReDim Preserve collected(collected.Length + size - 1)
                resultBatch = Split(result.x2A6NkaOeM, ",")
                ' Each slice's values land at the same offset its series came from, which keeps
                ' values(i) aligned with series(i).
                Array.Copy(resultBatch, 0, collected, index, size)
            End If
        Next
        ReDim Preserve values(collected.Length - 1)
        For index = 0 To collected.Length - 1
            values(index) = Val(collected(index))
        Next
        Return Nothing
ErrorHandler:
        Return Err.Number
    End Function

    ''' <summary>
    ''' Sends everything in one request, unlike AddSeries. An empty x2A6NkaOeM returns 0 without
    ''' touching values. Otherwise values is resized to the number of comma-separated parts, and
    ''' each part is read with Val.
    ''' </summary>
    Function GetQuotes(ByRef series() As String, ByRef contracts() As String, ByRef values() As Double) As Integer
        On Error GoTo ErrorHandler
        Dim parts As String() = Nothing
        Dim client As New RestClient(ServerAddress & "/v1/quote/getDataByMultiSeries")
        Dim request As New RestRequest(Method.POST)
        request.AddHeader("AppId", AppId)
        request.AddParameter("DealerCode", DealerCode)
        request.AddParameter("Series", Join(series, ","))
        request.AddParameter("ContractDesc", Join(contracts, ","))

        Dim response As IRestResponse = client.Execute(request)
        Dim result As New ApiResponse
        result = JsonConvert.DeserializeObject(Of ApiResponse)(response.Content)
        If Not result.y5K64quDBo = "Success" Then Return result.bSU6K9XM3D
        If Not result.x2A6NkaOeM = Nothing Then
            parts = Split(result.x2A6NkaOeM, ",")
        Else
            Return Nothing
        End If
        ReDim Preserve values(parts.Length - 1)
        For i As Integer = 0 To parts.Length - 1
            values(i) = Val(parts(i))
        Next
        Return Nothing
ErrorHandler:
        Return Err.Number
    End Function

    ''' <summary>
    ''' Each price is turned into text with Double.ToString and the results are comma-joined as
    ''' Instrument, while interval goes in the query string. On success, l7Z6ntMRhr is split on
    ''' commas and each piece is parsed with Integer.Parse. A non-integer piece such as "1.5"
    ''' throws, so the handler shows a message box and returns Nothing.
    ''' </summary>
    Function GetMinuteData(ByRef prices() As Double, ByRef count As Integer, ByVal interval As Long) As Integer()
        On Error GoTo ErrorHandler
        Dim ids() As Long = {}
        Dim instruments = String.Join(",", Array.ConvertAll(Of Double, String)(prices, Function(num) num.ToString()))
        Dim url = ServerAddress & "/v1/quote/minute?time=" & interval
        Dim client As New RestClient(url)
        Dim request As New RestRequest(Method.POST)
        request.AddHeader("AppId", AppId)
        request.AddParameter("Instrument", instruments)
        Dim response As IRestResponse = client.Execute(request)
        Dim result As New ApiResponse
        result = JsonConvert.DeserializeObject(Of ApiResponse)(response.Content)
        If result.y5K64quDBo = "Success" Then
            If Not result.l7Z6ntMRhr = Nothing Then
                Dim parts = result.l7Z6ntMRhr.Split(","c)
                Return Array.ConvertAll(Of String, Integer)(parts, Function(part) Integer.Parse(part))
            End If
        End If
        Return Nothing
ErrorHandler:
        MsgBox(Err.Description)
        Return Nothing
    End Function

    ''' <summary>
    ''' The four output arrays are re-created at the length of jDK6M2vNyD and filled index by index,
    ''' so entry i shows up at position i in each array. The method returns 0 on "Success", even
    ''' when the list is empty, and -1 otherwise.
    ''' </summary>
    Function GetItems(ByRef values() As Double, ByRef codes() As String, ByRef names() As String, ByRef times() As Date) As Integer
        On Error GoTo ErrorHandler
        Dim client As New RestClient(ServerAddress & "/v1/quote/minute?time=30")
        Dim request As New RestRequest(Method.POST)
        request.AddHeader("AppId", AppId)
        request.AddParameter("Sender", DealerCode)
        request.AddParameter("Receiver", "MOPTION021|MOPTION021100")
        Dim response As IRestResponse = client.Execute(request)
        Dim result As New ItemListResponse
        result = JsonConvert.DeserializeObject(Of ItemListResponse)(response.Content)
        If result.jDX6S1Wsbq = "Success" Then
            Dim epoch As New Date(1970, 1, 1, 0, 0, 0, 0)
            If Not result.jDK6M2vNyD Is Nothing AndAlso result.jDK6M2vNyD.Length > 0 Then
                ReDim names(result.jDK6M2vNyD.Length - 1)
                ReDim codes(result.jDK6M2vNyD.Length - 1)
                ReDim values(result.jDK6M2vNyD.Length - 1)
                ReDim times(result.jDK6M2vNyD.Length - 1)
                For i As Integer = 0 To result.jDK6M2vNyD.Length - 1
                    names(i) = result.jDK6M2vNyD(i).lyL6CZ3HcV
                    codes(i) = result.jDK6M2vNyD(i).uJQ6gNiwMZ
                    values(i) = result.jDK6M2vNyD(i).ird6GiKYov
                    ' Treats AgB6kKbL6N as seconds since the Unix epoch, so "86400" gives
                    ' 1970-01-02 00:00. The epoch Date has an unspecified kind, which ToLocalTime
                    ' treats as UTC before shifting it to local time.
                    times(i) = epoch.AddSeconds(Val(result.jDK6M2vNyD(i).AgB6kKbL6N)).ToLocalTime()
                Next
            End If
            Return Nothing
        End If
        Return -1
ErrorHandler:
        MsgBox(Err.Description)
        Return Err.Number
    End Function

    ''' <summary>
    ''' The On Error handler has nothing to catch here, so the result is always 0.
    ''' </summary>
    Function Disconnect(ByVal reason As String) As Integer
        On Error GoTo ErrorHandler
        Return 0
ErrorHandler:
        Return Err.Number
    End Function

    Function GetBalance() As Double

    End Function

    Function SetProxy(ByVal proxy As WebProxy) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Newtonsoft.Json fills these public fields from JSON properties of the same names. Properties
    ''' that are absent leave their fields Nothing.
    ''' </summary>
    Private Class ApiResponse
        Public y5K64quDBo As String
        Public x2A6NkaOeM As String
        Public bSU6K9XM3D As String
        Public l7Z6ntMRhr As String
    End Class

    ''' <summary>
    ''' jDK6M2vNyD stays Nothing when the reply has no such array, which GetItems checks before
    ''' sizing its outputs.
    ''' </summary>
    Private Class ItemListResponse
        Public jDX6S1Wsbq As String
        Public jDK6M2vNyD() As ItemEntry
    End Class

    ''' <summary>
    ''' All fields are strings, so GetItems converts ird6GiKYov to Double and AgB6kKbL6N to seconds
    ''' with Val.
    ''' </summary>
    Private Class ItemEntry
        Public ird6GiKYov As String
        Public CDV6Euup99 As String
        Public uJQ6gNiwMZ As String
        Public lyL6CZ3HcV As String
        Public AgB6kKbL6N As String
    End Class
End Module
End Namespace
