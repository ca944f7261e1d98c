Imports System
Imports System.Text
Imports System.Windows.Forms
Imports RALVELIN.Public
Imports System.Security.Cryptography
Imports System.IO
Imports Newtonsoft.Json
Imports System.IO.Compression
Imports Newtonsoft.Json.Linq
Module Mdls_WebService
    Private E_Public As New RALVELIN.Public.Poblic(Drawing.Color.Blue, Drawing.Color.Blue)
    Private WS_Data As New Global.RALVELIN.Tools.Webservice_Data_Web.WS_Data_Web
    Private WS_Server As New Global.RALVELIN.Tools.WebService_Check_Server.Check_Server
    Private KeyWord As String = "<ENCRYPTION_KEY>"
    Private Server_KeyWord As String = "<SERVER_ENCRYPTION_KEY>"
    Private IS_Enc As Boolean = True
    Private IS_ZIP As Boolean = True
    Public Function WS_Open_Data(ByVal MeForm As Object, ByRef Data_Table As System.Data.DataTable, ByVal QueryString As String, ByVal Params() As RALVELIN.Data.Databank.RALVELIN_Parametr, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Dim NameForm As String = Nothing : If MeForm IsNot Nothing Then NameForm = MeForm.Name + " " + MeForm.Text
        Dim ERROR_MES As Exception = Nothing
        Dim Paramss As New RALVELIN.Data.Data_ParametrCollection
        If Params IsNot Nothing Then
            For Each value As RALVELIN.Data.Databank.RALVELIN_Parametr In Params
                Call Paramss.Add(value.ParametrName, value.DataType, value.Value, value.ISNull, 0)
            Next
        Else
            Paramss = Nothing
        End If
        Dim jsonTxt As String = Nothing
        Dim JsonParams As String = Nothing
        Dim ServerError As String = Nothing
        NameForm = Mdl_EncryptStr(NameForm, KeyWord)
        QueryString = Mdl_EncryptStr(QueryString, KeyWord)
        If Params IsNot Nothing Then
            JsonParams = Zip(JsonConvert.SerializeObject(Paramss))
        End If
        If WS_Data.WS_Open_Data(NameForm, jsonTxt, QueryString, JsonParams, ServerError) Then
            jsonTxt = UnZip(jsonTxt)
            jsonTxt = Mdl_DecryptStr(jsonTxt, KeyWord)
            If jsonTxt.StartsWith("empty") Then
                jsonTxt = Mid(jsonTxt, 6)
                Data_Table = JsonConvert.DeserializeObject(Of System.Data.DataTable)(jsonTxt)
                Data_Table.Rows(0).Delete()
            Else
                Data_Table = JsonConvert.DeserializeObject(Of System.Data.DataTable)(jsonTxt)
            End If
            If Data_Table Is Nothing Then
                Return False
            ElseIf Data_Table.Columns.Count = 0 Then
                Return False
            Else
                Return True
            End If
        Else
            ServerError = Mdl_DecryptStr(ServerError, KeyWord)
            If IS_Error_Box Then
                Mdl_Public.E_Error.MDL_MsgBox(ServerError, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.error_Msg, "خطا", RALVELIN.Error.RALVELIN_Error.Noe_Button.Ok_Only)
            End If
            Return False
        End If
    End Function
    Public Function WS_Open_Data(ByVal MeForm As Object, ByRef Data_Set As System.Data.DataSet, ByVal QueryString As String, ByVal Params() As RALVELIN.Data.Databank.RALVELIN_Parametr, Optional ByVal Name_Table As String = "DB") As Boolean
        Dim NameForm As String = Nothing : If MeForm IsNot Nothing Then NameForm = MeForm.Name + " " + MeForm.Text
        Dim ErrorMessage As Exception = Nothing
        Dim Paramss As New RALVELIN.Data.Data_ParametrCollection
        If Params IsNot Nothing Then
            For Each value As RALVELIN.Data.Databank.RALVELIN_Parametr In Params
                Call Paramss.Add(value.ParametrName, value.DataType, value.Value, value.ISNull, 0)
            Next
        Else
            Paramss = Nothing
        End If
        Dim Data_Table As New DataTable
        Dim jsonTxt As String = Nothing
        Dim JsonParams As String = Nothing
        Dim ServerError As String = Nothing
        NameForm = Mdl_EncryptStr(NameForm, KeyWord)
        QueryString = Mdl_EncryptStr(QueryString, KeyWord)
        If Params IsNot Nothing Then
            JsonParams = Zip(JsonConvert.SerializeObject(Paramss))
        End If
        If WS_Data.WS_Open_Data(NameForm, jsonTxt, QueryString, JsonParams, ServerError) Then
            jsonTxt = UnZip(jsonTxt)
            jsonTxt = Mdl_DecryptStr(jsonTxt, KeyWord)
            If jsonTxt.StartsWith("empty") Then
                jsonTxt = Mid(jsonTxt, 6)
                Data_Table = JsonConvert.DeserializeObject(Of System.Data.DataTable)(jsonTxt)
                Data_Table.Rows(0).Delete()
            Else
                Data_Table = JsonConvert.DeserializeObject(Of System.Data.DataTable)(jsonTxt)
            End If
            Data_Table.TableName = Name_Table
            Data_Set.Tables.Add(Data_Table)
            Return True
        Else
            ServerError = Mdl_DecryptStr(ServerError, KeyWord)
            Mdl_Public.E_Error.MDL_MsgBox(ServerError, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.error_Msg, "خطا", RALVELIN.Error.RALVELIN_Error.Noe_Button.Ok_Only)
            Return False
        End If
    End Function

    Public Function WS_ExecuteNonquery(ByVal MeForm As Object, ByVal QueryString As String, ByVal Params As RALVELIN.Data.Data_ParametrCollection, Optional ByVal IS_Error_Box As Boolean = True) As Boolean
        Dim NameForm As String = Nothing : If MeForm IsNot Nothing Then NameForm = MeForm.Name + " " + MeForm.Text
        Dim ErrorMessage As Exception = Nothing
        Dim EffectRow As Double = 0
        Dim JsonParams As String = Nothing
        Dim ServerError As String = Nothing
        Dim Server_Text As String = Nothing

        NameForm = Mdl_EncryptStr(NameForm, KeyWord)
        Dim SQL As String = Mdl_EncryptStr(QueryString, KeyWord)

        If Params IsNot Nothing Then
            JsonParams = Zip(JsonConvert.SerializeObject(Params))
        End If

        Dim Result As Boolean = WS_Data.WS_ExecuteNonquery(NameForm, SQL, JsonParams, Server_Text, ServerError)
        If Result = True Then
            Return True
        ElseIf Result = False Then

            If IS_Error_Box Then
                If Not ServerError = Nothing Then
                    ServerError = UnZip(ServerError)
                End If
                Mdl_Public.E_Error.MDL_MsgBox(ServerError, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.error_Msg, "خطا", RALVELIN.Error.RALVELIN_Error.Noe_Button.Ok_Only)
            End If
            Return False
        End If

    End Function
    Public Function WS_Find_Data(ByVal Meform As Object, ByVal QueryString As String, ByVal Params() As RALVELIN.Data.Databank.RALVELIN_Parametr, Optional ByRef Results As List(Of Object) = Nothing) As Object
        Dim NameForm As String = Nothing : If Meform IsNot Nothing Then NameForm = Meform.Name + " " + Meform.Text
        Dim ErrorMessage As Exception = Nothing
        Dim Paramss As New RALVELIN.Data.Data_ParametrCollection
        If Params IsNot Nothing Then
            For Each value As RALVELIN.Data.Databank.RALVELIN_Parametr In Params
                Call Paramss.Add(value.ParametrName, value.DataType, value.Value, value.ISNull, 0)
            Next
        Else
            Paramss = Nothing
        End If
        Dim Result As Object = Nothing
        Dim Server_Error As String = Nothing
        Dim JsonParams As String = Nothing
        Dim ResultZip As String = Nothing
        Dim Result_True As String = Nothing

        NameForm = Mdl_EncryptStr(NameForm, KeyWord)
        QueryString = Mdl_EncryptStr(QueryString, KeyWord)
        If Params IsNot Nothing Then
            JsonParams = Zip(JsonConvert.SerializeObject(Paramss))
        End If

        Result = WS_Data.WS_Find_Data(NameForm, QueryString, JsonParams, Result_True, Server_Error)
        If Not String.IsNullOrEmpty(Server_Error) Then ErrorMessage = New Exception(Mdl_DecryptStr(Server_Error, KeyWord))
        If ErrorMessage Is Nothing Then
            If Result_True = Nothing Then
                Return Nothing
            End If
            Result_True = Mdl_DecryptStr(Result_True, KeyWord)
            Dim items As JArray = JsonConvert.DeserializeObject(Result_True)
            If Results Is Nothing Then Results = New List(Of Object)
            For i = 0 To items.Count - 1
                Results.Add(items.Item(i))
            Next
            Return Mdl_DecryptStr(Result, KeyWord)
        Else
            Mdl_Public.E_Error.Error_Box(ErrorMessage)
            Return Nothing
        End If
    End Function

    Public Function WS_Check_Server(ByVal MyUrl As String) As Boolean
        WS_Server.Url = MyUrl
        If WS_Server.WS_Check_Server = True Then
            Dim myscript As String = WS_Server.WS_Dir_WebService()
            myscript = Mdl_DecryptStr(myscript, Server_KeyWord)
            WS_Data.Url = myscript.Split(vbTab)(0)
            WS_Data.Timeout = 2 * 60 * 1000
            KeyWord = myscript.Split(vbTab)(1)
            Return True
        Else
            Return False
        End If
    End Function
    Private Function Zip(text As String) As String
        If IS_ZIP = False Then
            Return text
        End If
        Dim bytes As Byte() = Encoding.Unicode.GetBytes(text)
        Dim msi = New MemoryStream()
        Using gs = New GZipStream(msi, CompressionMode.Compress, True)
            gs.Write(bytes, 0, bytes.Length)
        End Using
        msi.Position = 0
        Dim ms = New MemoryStream()
        Dim compressed = New Byte(msi.Length - 1) {}
        msi.Read(compressed, 0, compressed.Length)
        Dim gZipBuffer As Byte() = New Byte(compressed.Length + 4 - 1) {}
        Buffer.BlockCopy(compressed, 0, gZipBuffer, 4, compressed.Length)
        Buffer.BlockCopy(BitConverter.GetBytes(bytes.Length), 0, gZipBuffer, 0, 4)
        Return Convert.ToBase64String(gZipBuffer)
    End Function
    Private Function UnZip(ByVal compressedText As String) As String
        If IS_ZIP = False Then
            Return compressedText
        End If
        Dim gZipBuffer As Byte() = Convert.FromBase64String(compressedText)
        If gZipBuffer.Length < 4 Then
            Throw New InvalidDataException()
        End If
        Using ms = New MemoryStream()
            Dim msgLength As Integer = BitConverter.ToInt32(gZipBuffer, 0)
            If msgLength < 0 Then
                Throw New InvalidDataException()
            End If
            ms.Write(gZipBuffer, 4, gZipBuffer.Length - 4)

            ms.Position = 0
            Using output As New MemoryStream()
                Using gs = New GZipStream(ms, CompressionMode.Decompress)
                    Dim chunk(4095) As Byte
                    Dim remaining As Integer = msgLength
                    Do While remaining > 0
                        Dim readCount As Integer = gs.Read(chunk, 0, Math.Min(chunk.Length, remaining))
                        If readCount <= 0 Then Exit Do
                        output.Write(chunk, 0, readCount)
                        remaining -= readCount
                    Loop
                End Using

                Return Encoding.Unicode.GetString(output.GetBuffer(), 0, CInt(output.Length))
            End Using
        End Using
    End Function

    Private Function Mdl_EncryptStr(ByVal Input_String As String, ByVal KeyWord As String) As String
        If IS_Enc = False Then
            Return Input_String
        End If
        Return E_Public.Mdl_EncryptStr(Input_String, KeyWord)
    End Function
    Private Function Mdl_DecryptStr(ByVal Input_String As String, ByVal KeyWord As String) As String
        If IS_Enc = False Then
            Return Input_String
        End If
        Return E_Public.Mdl_DecryptStr(Input_String, KeyWord)
    End Function


End Module
