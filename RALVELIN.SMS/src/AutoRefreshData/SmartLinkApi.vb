' Wraps a device-cloud REST API for one device. The module fields for key, token and DeviceId must
' be set first, through SetAuthorization and direct assignment, because every request method reads
' them. Each request is a RestSharp POST whose JSON body Newtonsoft deserializes into the private
' DTO classes, where a code of "1" means success. GetRangeData splits long lists of time ranges
' into batches, sends each batch through GetHistoryData and joins the results in order. Results
' come back as integer codes, where 0 means success and -1 or Err.Number means failure.
Option Strict Off
Option Explicit On

Imports System.Net
Imports RestSharp
Imports Newtonsoft.Json

Namespace AutoRefreshData
Module SmartLinkApi
    Public LinkName As String
    Private ApiKey As String
    Private ApiToken As String
    Public DeviceId As String
    ''' <summary>
    ''' An index with no case returns its own number as text, for example 5 gives "5", through the
    ''' implicit conversion that Option Strict Off allows.
    ''' </summary>
    Public Function GetText(ByVal index As Integer) As String
        '语言
        Dim result As String = index
        Select Case index
            Case 1 : result = "Smart Modem #"
            Case 2 : result = "Signal Level(dB)"
            Case 3 : result = "Channel Number)"
            Case 11 : result = "Smart Modem "
            Case 21, 22 : result = "Channel "
            Case 51 : result = "10seconds/get 1 point"
            Case 52 : result = "1 minute datas/get 2 points"
            Case 53 : result = "10 minutes datas/averaging every 1 minute"
            Case 54 : result = "1 hour datas/averaging every 1 minute"
        End Select
        Return result
    End Function
    ''' <summary>
    ''' A blank argument keeps the stored value, so the key and the token can be set in separate
    ''' calls.
    ''' </summary>
    Public Function SetAuthorization(Optional ByVal key As String = "", Optional ByVal token As String = "") As Boolean
        If key <> "" Then
            ApiKey = key
        End If
        If token <> "" Then
            ApiToken = token
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns 27 when the first data entry is "noreceive" and 0 otherwise. status is written only
    ''' on failure, where it becomes -1; on success it keeps whatever value the caller passed in.
    ''' </summary>
    Public Function CheckHistoryData(ByVal startTime As String, ByVal endTime As String, ByRef status As Integer) As Double
        '获取历史数据
        Dim client = New RestClient("https://demo1.devicecloud.example:8000/api") '域
        Dim request = New RestRequest(Method.POST) '方式
        ' This request sends the key header; the other requests send only the token.
        request.AddHeader("your_key", ApiKey)
        request.AddHeader("your_token", ApiToken)
        request.AddParameter("device_id", DeviceId)
        request.AddParameter("start_time", startTime)
        request.AddParameter("end_time", endTime)
        Dim response As IRestResponse = client.Execute(request)
        Dim j As New DatasJson
        j = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DatasJson)(response.Content)
        ' The IsNot Nothing test covers a body that deserializes to Nothing. Val turns a
        ' non-numeric code into 0, which counts as failure.
        If j IsNot Nothing AndAlso Val(j.code) = 1 Then
            '获取成功
            If j.datas IsNot Nothing AndAlso j.datas.Length > 0 Then
                If j.datas(0) = "noreceive" Then Return 27
            End If
            Return 0
        Else
            status = -1
            Return 0
        End If
    End Function
    ''' <summary>
    ''' Example: with 25 ranges and batchSize 10, batches start at i = 0, 10 and 20, with sizes 10,
    ''' 10 and 5. Each batch's values are copied to offset i of m3, so the output keeps the input
    ''' order. The function returns -1 if any batch fails, Err.Number on a runtime error, and the
    ''' default 0 after Exit Function.
    ''' </summary>
    Public Function GetRangeData(ByRef startTimes() As String, ByRef endTimes() As String, ByRef values() As Double, ByVal batchSize As Long) As Integer
        '获取日期段数据
        On Error GoTo Err
        Dim i As Object
        Dim jj() As Double
        Dim j As Integer = batchSize
        Dim loadJson As New DatasJson
        Dim m1 As String()
        Dim m2 As String()
        Dim m3() As Double = {}

        For i = 0 To startTimes.Length - 1 Step j
            ' When fewer than batchSize ranges remain, j shrinks to the remainder, so Array.Copy
            ' does not read past the end.
            Select Case startTimes.Length - i
                Case 0
                Case Is >= j
                    j = batchSize
                Case Is < j
                    j = (startTimes.Length - i)
            End Select
            ReDim m1(j - 1)
            ReDim m2(j - 1)
            ReDim jj(j - 1)
            Array.Copy(startTimes, i, m1, 0, j)
            ' endTimes must be at least as long as startTimes. Otherwise Array.Copy throws and the
            ' handler returns Err.Number.
            Array.Copy(endTimes, i, m2, 0, j)
            If GetHistoryData(m1, m2, jj) = -1 Then Return -1
            ReDim Preserve m3(m3.Length + j - 1)
            ' GetHistoryData resizes jj to the number of values the server returns. This copy
            ' needs at least j of them.
            Array.Copy(jj, 0, m3, i, j)
        Next i
        ReDim Preserve values(m3.Length - 1)
        For i = 0 To m3.Length - 1
            values(i) = Val(m3(i))
        Next i
        Exit Function
Err:
        Return Err.Number
    End Function
    ''' <summary>
    ''' Sends every range in one request as comma-joined lists. values is resized to the number of
    ''' returned entries, and Val turns each entry into a number, with non-numeric text becoming 0.
    ''' Any exception, including a body that parses to Nothing, returns -1.
    ''' </summary>
    Public Function GetHistoryData(ByRef startTimes() As String, ByRef endTimes() As String, ByRef values() As Double) As Integer
        '获取历史数据
        Dim i As Integer
        On Error GoTo Err
        Dim j() As String = Nothing
        Dim client = New RestClient("https://demo1.devicecloud.example:8000/api/get_data") '域
        Dim request = New RestRequest(Method.POST) '方式
        request.AddHeader("your_token", ApiToken)
        request.AddParameter("device_id", DeviceId)
        request.AddParameter("start_time", Join(startTimes, ","))
        request.AddParameter("end_time", Join(endTimes, ","))
        Dim response As IRestResponse = client.Execute(request)
        Dim ss As New DatasJson
        ss = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DatasJson)(response.Content)
        If Val(ss.code) = 1 Then
            '获取成功
            '赋值
            j = ss.datas
            ReDim Preserve values(j.Length - 1)
            For i = 0 To j.Length - 1
                values(i) = Val(j(i))
            Next i
            Return 0
        End If
        Return -1
Err:
        Return -1
    End Function
    Public Function AnalyzeValues(ByRef values() As Double, ByRef count As Integer, ByVal size As Long) As Integer()

        On Error GoTo Err
        Exit Function
Err:
        MsgBox(Err.Description)
    End Function
    ''' <summary>
    ''' Fills four parallel arrays, each sized to the number of devices returned. When code is "1"
    ''' but the device list is empty, the arrays are left untouched and the function still returns
    ''' 0.
    ''' </summary>
    Public Function GetAllModules(ByRef addTimes() As Double, ByRef names() As String, ByRef ids() As String, ByRef dates As Date()) As Integer
        '获取所有Smart Module
        On Error GoTo Err
        ' module_setting is read as seconds after this base, which ToLocalTime treats as UTC.
        ' Example: 3600 gives one hour after the base, shown in local time.
        Dim dd As New Date(1970, 1, 1, 0, 0, 0, 0)
        Dim client = New RestClient("https://demo1.devicecloud.example:8000/api/get_device_module") '域
        Dim request = New RestRequest(Method.POST) '方式
        request.AddHeader("your_token", ApiToken)
        request.AddParameter("device_id", DeviceId)
        request.AddParameter("type", "all")
        Dim response As IRestResponse = client.Execute(request)
        Dim j As New JsonDevice
        j = Newtonsoft.Json.JsonConvert.DeserializeObject(Of JsonDevice)(response.Content)
        If j.code = "1" Then
            If j.devices IsNot Nothing AndAlso j.devices.Length > 0 Then
                ReDim ids(j.devices.Length - 1) : ReDim names(j.devices.Length - 1) : ReDim addTimes(j.devices.Length - 1) : ReDim dates(j.devices.Length - 1)
                For i = 0 To j.devices.Length - 1
                    ids(i) = j.devices(i).module_id
                    names(i) = j.devices(i).module_name
                    ' The text is converted to Double implicitly, so a non-numeric value throws.
                    ' The handler then shows a message box and returns Err.Number.
                    addTimes(i) = j.devices(i).module_add_time
                    '日期
                    dates(i) = dd.AddSeconds(Val(j.devices(i).module_setting)).ToLocalTime
                Next
            End If
            Return 0
        End If
        Return -1
Err:
        MsgBox(Err.Description)
        Return Err.Number
    End Function
    Public Function InitSmartLink(ByVal link As String) As Integer
        '初始化Smart Link
        On Error GoTo Err
        Return 0
Err:
        Return Err.Number
    End Function
    Public Function GetAllSmartLinks() As Double
        '获取所有Smart Link
    End Function
    Public Function SetProxy(ByVal proxy As WebProxy) As Boolean
        '设置代理
        Return True
    End Function
    ''' <summary>
    ''' Newtonsoft fills these public fields by matching their names to the JSON keys, so renaming a
    ''' field stops that key from being read.
    ''' </summary>
    Private Class DatasJson
        Public datas() As String
        Public msg As String
        Public info As String
        Public code As String
    End Class
    Private Class JsonDevice
        Public code As String
        Public devices() As DeviceModule
    End Class
    Private Class DeviceModule
        Public module_add_time As String
        Public module_type As String
        Public module_name As String
        Public module_id As String
        Public module_setting As String
    End Class
End Module
End Namespace
