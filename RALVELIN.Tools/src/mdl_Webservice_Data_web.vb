' Client side of a data web service. Each public call packs the caller's form path, SQL text and
' parameters, sends them through the WS_Data_Web proxy, and unpacks the reply into a DataTable,
' DataSet or single value. Path and query text are encrypted with the module key and parameter
' JSON is gzip-compressed. Replies are decompressed first and then decrypted, and each step is
' skipped when its module flag is False. WS_Check_Server is called first: it sets the proxy Url
' and replaces s_key, which every later call relies on, and all calls share that one proxy and
' key.
Imports RALVELIN.Public
Imports RALVELIN.Tools.Mdl_Public
Imports RALVELIN.Error.RALVELIN_Error
Imports RALVELIN.Data
Imports RALVELIN.Tools.Webservice_Data_Web
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization
Imports Newtonsoft.Json.Linq
Imports System.IO
Imports System.IO.Compression
Imports System.Text

Module Mdl_Webservice_Data_Web

    Private s_public As New Poblic(Color.Blue, Color.Blue)
    Private s_WS_Fun As New RALVELIN.Tools.Webservice_Data_Web.WS_Data_Web
    Private s_WS_Server As New RALVELIN.Tools.WebService_Check_Server.Check_Server
    ''' <summary>
    ''' WS_Check_Server replaces this with the key the server sends. s_Salt stays fixed and is used
    ''' only to decrypt that reply.
    ''' </summary>
    Private s_key As String = "YOUR_SERVICE_KEY"
    Private s_Salt As String = "YOUR_SERVICE_SALT"
    ''' <summary>
    ''' Setting either flag to False makes the matching helper return its input unchanged.
    ''' </summary>
    Private s_EnCryptor_Code As Boolean = True
    Private s_CompressD_Data As Boolean = True

#Region " Find Data "
    ''' <summary>
    ''' Runs a query and returns its rows in Data_Table. It returns False on a service failure, on a
    ''' Nothing table, or on a table with no columns. Parameters are copied into a
    ''' Data_ParametrCollection, serialized to JSON and compressed but not encrypted, while the
    ''' query and path are encrypted but not compressed.
    ''' </summary>
    Public Function WS_Open_Data(MeForm As Object, ByRef Data_Table As DataTable, ByVal QueryString As String, ByVal Params() As Databank.RALVELIN_Parametr, Optional ByVal IS_Error_Box As Boolean = True) As Boolean

        Dim Path As String = Nothing
        ' MeForm is late-bound, so any object with FullName and Text works. With no form the path
        ' stays Nothing and still goes through CryptoEnD.
        If MeForm IsNot Nothing Then Path = MeForm.FullName + "\" + MeForm.Text

        Dim xError As Exception = Nothing
        Dim xParams As New Data_ParametrCollection
        If Params IsNot Nothing Then
            For Each xP As Databank.RALVELIN_Parametr In Params
                xParams.Add(xP.ParametrName, xP.DataType, xP.Value, xP.ISNull, 0)
            Next
        Else : xParams = Nothing : End If

        Dim results As String = Nothing
        Dim Params1 As String = Nothing
        Dim ErrorString As String = Nothing
        Path = CryptoEnD(Path, s_key)
        QueryString = CryptoEnD(QueryString, s_key)
        If Params IsNot Nothing Then
            Params1 = CompressD_Data(JsonConvert.SerializeObject(xParams))
        End If

        If s_WS_Fun.WS_Open_Data(Path, results, QueryString, Params1, ErrorString) = True Then
            results = UnCompressD_Data(results)
            results = DeCryptoEnD(results, s_key)
            ' A reply that starts with the 6-character marker {}RV2: has the marker cut off by
            ' Mid(results, 7), and its first row is deleted after parsing.
            If results.StartsWith("{}RV2:") = True Then
                results = Mid(results, 7)
                Data_Table = JsonConvert.DeserializeObject(Of DataTable)(results)
                Data_Table.Rows(0).Delete()
            Else
                Data_Table = JsonConvert.DeserializeObject(Of DataTable)(results)
            End If
            If Data_Table Is Nothing Then Return False
            If Data_Table.Columns.Count = 0 Then Return False
            Return True
        End If

        ' The out ErrorString arrives encrypted. It is decrypted here and shown only when
        ' IS_Error_Box is True.
        ErrorString = DeCryptoEnD(ErrorString, s_key)
        If IS_Error_Box = True Then E_Error.MDL_MsgBox(ErrorString, Noe_Msgbox.Error_, "خطا", Noe_Button.OK)
        Return False
    End Function
    ''' <summary>
    ''' اخرین ورژن 
    ''' </summary>
    Public Function WS_Open_Data(MeForm As Object, ByRef Data_Set As DataSet, ByVal QueryString As String, ByVal Params() As Databank.RALVELIN_Parametr, Optional ByVal Name_Table As String = "DB") As Boolean

        ' Sends the same request as the DataTable overload, but names the result Name_Table
        ' (default DB) and adds it to the caller's Data_Set, which must already exist. Adding a
        ' second table whose name is already in the set throws. This overload always shows the
        ' error box.
        Dim Path As String = Nothing
        If MeForm IsNot Nothing Then Path = MeForm.FullName + "\" + MeForm.Text

        Dim xError As Exception = Nothing
        Dim xParams As New Data_ParametrCollection
        If Params IsNot Nothing Then
            For Each xP As Databank.RALVELIN_Parametr In Params
                xParams.Add(xP.ParametrName, xP.DataType, xP.Value, xP.ISNull, 0)
            Next
        Else : xParams = Nothing : End If

        Dim Data_Table As New DataTable
        Dim results As String = Nothing
        Dim Params1 As String = Nothing
        Dim ErrorString As String = Nothing
        Path = CryptoEnD(Path, s_key)
        QueryString = CryptoEnD(QueryString, s_key)
        If Params IsNot Nothing Then
            Params1 = CompressD_Data(JsonConvert.SerializeObject(xParams))
        End If

        If s_WS_Fun.WS_Open_Data(Path, results, QueryString, Params1, ErrorString) = True Then
            results = UnCompressD_Data(results)
            results = DeCryptoEnD(results, s_key)
            If results.StartsWith("{}RV2:") = True Then
                results = Mid(results, 7)
                Data_Table = JsonConvert.DeserializeObject(Of DataTable)(results)
                Data_Table.Rows(0).Delete()
            Else
                Data_Table = JsonConvert.DeserializeObject(Of DataTable)(results)
            End If
            Data_Table.TableName = Name_Table
            Data_Set.Tables.Add(Data_Table)
            Return True
        End If

        ErrorString = DeCryptoEnD(ErrorString, s_key)
        E_Error.MDL_MsgBox(ErrorString, Noe_Msgbox.Error_, "خطا", Noe_Button.OK)
        Return False
    End Function

#End Region
#Region " ExecuteNonquery Data "
    ''' <summary>
    ''' Runs a statement that returns no rows, and takes a ready Data_ParametrCollection instead of
    ''' an array. On failure the message shown comes from results, which is decompressed but not
    ''' decrypted, and ErrorString is not shown.
    ''' </summary>
    Public Function WS_ExecuteNonquery(ByVal MeForm As Object, ByVal QueryString As String, ByVal Params As Data_ParametrCollection, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Dim Path As String = Nothing
        If MeForm IsNot Nothing Then Path = MeForm.FullName + "\" + MeForm.Text

        Dim xError As Exception = Nothing
        Dim Count_Affeted As Double = Nothing
        Dim Params1 As String = Nothing
        Dim results As String = Nothing
        Dim ErrorString As String = Nothing
        Path = CryptoEnD(Path, s_key)
        Dim QueryString1 As String = CryptoEnD(QueryString, s_key)
        If Params IsNot Nothing Then Params1 = CompressD_Data(JsonConvert.SerializeObject(Params))
        If s_WS_Fun.WS_ExecuteNonquery(Path, QueryString1, Params1, ErrorString, results) = True Then Return True

        If IS_Error_Box = True Then
            ' A VB string compares equal to Nothing when it is empty, so an empty reply skips
            ' decompression.
            If results <> Nothing Then
                results = UnCompressD_Data(results)
            End If
            E_Error.MDL_MsgBox(results, Noe_Msgbox.Error_, "خطا", Noe_Button.OK)
        End If
        Return False
    End Function
#End Region
#Region " Find Data "
    ''' <summary>
    ''' Returns a single value decrypted from the proxy's return value. The out value named
    ''' ErrorString carries an encrypted JSON array, and its items are appended to Results when the
    ''' caller passed a list. If that value is Nothing or empty, the call returns Nothing without
    ''' reading the return value.
    ''' </summary>
    Public Function WS_Find_Data(ByVal Meform As Object, ByVal QueryString As String, ByVal Params() As Databank.RALVELIN_Parametr, Optional ByRef Results As List(Of Object) = Nothing) As Object
        Dim Path As String = Nothing
        If Meform IsNot Nothing Then Path = Meform.FullName + "\" + Meform.Text

        Dim xError As Exception = Nothing
        Dim xParams As New Data_ParametrCollection
        If Params IsNot Nothing Then
            For Each xP As Databank.RALVELIN_Parametr In Params
                xParams.Add(xP.ParametrName, xP.DataType, xP.Value, xP.ISNull, 0)
            Next
        Else : xParams = Nothing : End If


        Dim Params1 As String = Nothing
        Dim results_Json_Obj_Arr_Count As String = Nothing
        Dim results_Json_Object As String = Nothing
        Dim ErrorString As String = Nothing
        Path = CryptoEnD(Path, s_key)
        QueryString = CryptoEnD(QueryString, s_key)
        If Params IsNot Nothing Then
            Params1 = CompressD_Data(JsonConvert.SerializeObject(xParams))
        End If
        Dim Run_QueryResult As Object = s_WS_Fun.WS_Find_Data(Path, QueryString, Params1, ErrorString, results_Json_Obj_Arr_Count)

        If xError Is Nothing Then
            If ErrorString = Nothing Then Return Nothing

            ErrorString = DeCryptoEnD(ErrorString, s_key)
            ' Untyped DeserializeObject yields a JToken, and assigning it to a JArray requires the
            ' top level of the JSON to be an array.
            Dim xL As JArray = JsonConvert.DeserializeObject(ErrorString)
            For I As Integer = 0 To xL.Count - 1
                If Results IsNot Nothing Then Results.Add(xL(I))
            Next
            Return DeCryptoEnD(Run_QueryResult, s_key)
        End If
        E_Error.Error_Box(xError)
        Return Nothing
    End Function
#End Region
#Region " Check_Server "
    ''' <summary>
    ''' Points the check proxy at MyUrl. On success the service returns text, decrypted with s_Salt,
    ''' that holds the data service Url and the new key separated by a tab. Example: a decrypted
    ''' text url&lt;TAB&gt;k sets s_WS_Fun.Url to url and s_key to k.
    ''' </summary>
    Public Function WS_Check_Server(ByVal MyUrl As String) As Boolean
        s_WS_Server.Url = MyUrl
        If s_WS_Server.WS_Check_Server = True Then
            Dim WS_Dir As String = s_WS_Server.WS_Dir_WebService
            WS_Dir = DeCryptoEnD(WS_Dir, s_Salt)
            s_WS_Fun.Url = WS_Dir.Split(vbTab)(0)
            s_WS_Fun.Timeout = 120000 '2 Min
            s_key = WS_Dir.Split(vbTab)(1)
            Return True
        Else
            Return False
        End If
    End Function
#End Region


    ''' <summary>
    ''' Packs text as Base64 of a 4-byte header followed by gzip data. The header holds the length
    ''' of the UTF-16 bytes before compression, not the character count: "abc" gives 6. BitConverter
    ''' writes the header in the machine's byte order.
    ''' </summary>
    Private Function CompressD_Data(ByVal str As String) As String
        If s_CompressD_Data = False Then Return str

        Dim temp() As Byte = System.Text.Encoding.Unicode.GetBytes(str)
        Dim ms As New MemoryStream

        ' leaveOpen True keeps ms usable after the Using ends. Disposing the GZipStream writes the
        ' final compressed block, so ms is read only after that.
        Using g As New GZipStream(ms, CompressionMode.Compress, True)
            g.Write(temp, 0, temp.Length)
        End Using
        ms.Position = 0

        Dim str_ms As New MemoryStream

        Dim dt() As Byte = New Byte(ms.Length - 1) {}
        ms.Read(dt, 0, dt.Length)
        ' New Byte(n) holds n+1 items, so dtc has dt.Length + 4 bytes: the header at offsets 0 to
        ' 3 and the gzip data from offset 4.
        Dim dtc() As Byte = New Byte(dt.Length + 3) {}
        System.Buffer.BlockCopy(dt, 0, dtc, 4, dt.Length)
        System.Buffer.BlockCopy(BitConverter.GetBytes(temp.Length), 0, dtc, 0, 4)
        Return Convert.ToBase64String(dtc)
    End Function
    ''' <summary>
    ''' Reverses CompressD_Data: reads the 4-byte length, gunzips the rest into a buffer of exactly
    ''' that size, and decodes it as UTF-16. If the stream ends early, the unfilled tail stays zero
    ''' and decodes as null characters, and a length of 0 gives an empty string.
    ''' </summary>
    Private Function UnCompressD_Data(ByVal str As String) As String
        If s_CompressD_Data = False Then Return str

        Dim b() As Byte = Convert.FromBase64String(str)
        Using st As New MemoryStream()
            Dim l As Integer = BitConverter.ToInt32(b, 0)
            st.Write(b, 4, b.Length - 4)

            Dim db() As Byte = New Byte(l - 1) {}

            st.Position = 0

            Using g As New GZipStream(st, CompressionMode.Decompress)
                ' One Read may return fewer bytes than asked, so read until the buffer is full.
                Dim n As Integer = 0
                Do While n < db.Length
                    Dim r As Integer = g.Read(db, n, db.Length - n)
                    If r = 0 Then Exit Do
                    n += r
                Loop
            End Using

            Return Encoding.Unicode.GetString(db, 0, db.Length)
        End Using
    End Function
    ''' <summary>
    ''' Both helpers return the text unchanged when s_EnCryptor_Code is False. Otherwise they pass
    ''' it to Poblic with the given key.
    ''' </summary>
    Private Function CryptoEnD(ByVal str As String, ByVal key As String) As String
        If s_EnCryptor_Code = False Then Return str
        Return s_public.Mdl_EncryptStr(str, key)
    End Function
    Private Function DeCryptoEnD(ByVal str As String, ByVal key As String) As String
        If s_EnCryptor_Code = False Then Return str
        Return s_public.Mdl_DecryptStr(str, key)
    End Function


End Module
