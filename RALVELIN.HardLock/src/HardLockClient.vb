''' <summary>
''' Wraps an ARM hardware lock, reached locally or over the network, behind login, check, read and
''' write calls. Load_Hard_Locks authenticates with fresh random nonces, derives the key btUserKey,
''' selects the device, confirms it with an error-code challenge and returns its serial number.
''' Query_Check, Set_STR and the Get methods then exchange data through iARM, with mcl_ARM encoding
''' each request and decoding each reply. btUserKey is shared state that only Load_Hard_Locks sets,
''' so it must succeed before any key-dependent call. Failures are shown through the supplied
''' RALVELIN_Error dialog.
''' </summary>
Public Class HardLockClient
    ''' <summary>
    ''' Every request to the lock goes through this object, and mcl_ARM checks or decodes each reply
    ''' it returns.
    ''' </summary>
    Dim iARM As ARM.ARMClass = New ARM.ARMClass()
    Dim nFeatureName As String = "01" ' Same number with developer toolkit
    Dim nIWhichData As String = "126" ' Save any data in ARM(126-356)
    Dim nUserKey_Read As String = "245" ' define another user key while you can read data in ARM
    Dim nUserKey_Write As String = "490" ' Only write data need very high security
    Dim nErrorCode As String = "600"
    Dim mcl_ARM As ARM_Class = New ARM_Class()
    Dim btUserKey() As Byte '16bytes, using key value to avoid enemy modify
    Dim rd As New System.Security.Cryptography.RNGCryptoServiceProvider()
    ''' <summary>
    ''' Scratch holder for the last request or reply. Several methods overwrite it, and each method
    ''' reads only the value it set itself.
    ''' </summary>
    Dim objARMChallengedResponse As Object = New Object()
    Dim strHost As String
    Dim intPort As Int32
    Dim E_Error As RALVELIN.Error.RALVELIN_Error
    ''' <summary>
    ''' Chooses network or local calls in Load_Hard_Locks. Only the host-and-port constructor sets
    ''' it True.
    ''' </summary>
    Dim a_Network As Boolean = False

    Private Function MyRand(a As Int32, e As Int32) As Int32
        Return NextRandom(a, e)
    End Function

    ''' <summary>
    ''' Returns a cryptographically random value with minValue inclusive and maxValue exclusive. It
    ''' uses rejection sampling, so every result is equally likely. Equal bounds return minValue
    ''' without drawing.
    ''' </summary>
    Private Function NextRandom(minValue As Int32, maxValue As Int32) As Int32
        Dim range As UInt64 = CULng(CLng(maxValue) - CLng(minValue))
        If range = 0UL Then Return minValue
        ' Largest multiple of range not above 2^32. For range 25, 2^32 mod 25 is 21, so the limit
        ' is 4294967275. Draws at or above it are retried, which keeps v mod 25 unbiased.
        Dim limit As UInt64 = 4294967296UL - (4294967296UL Mod range)
        Dim buf(3) As Byte
        Dim v As UInt64
        Do
            rd.GetBytes(buf)
            v = BitConverter.ToUInt32(buf, 0)
        Loop While v >= limit
        ' The sum is done in Long, so minValue plus the offset cannot overflow before CInt narrows
        ' it back.
        Return CInt(CLng(minValue) + CLng(v Mod range))
    End Function

    Public Sub New(ByVal E_Error As RALVELIN.Error.RALVELIN_Error)
        Me.E_Error = E_Error
    End Sub
    Public Sub New(ByVal E_Error As RALVELIN.Error.RALVELIN_Error, ByVal xHost As String, ByVal xPort As Int32)
        strHost = xHost
        intPort = xPort
        a_Network = True
        Me.E_Error = E_Error
    End Sub

    Public Function Query_Check() As Boolean
        Dim arrQuery() As String = {"QUERY_01", "QUERY_02", "QUERY_03", "QUERY_04", "QUERY_05", "QUERY_06", "QUERY_07", "QUERY_08", "QUERY_09", "QUERY_10", "QUERY_11", "QUERY_12", "QUERY_13", "QUERY_14", "QUERY_15", "QUERY_16", "QUERY_17", "QUERY_18", "QUERY_19", "QUERY_20", "QUERY_21", "QUERY_22", "QUERY_23", "QUERY_24", "QUERY_25", "QUERY_26", "QUERY_27", "QUERY_28", "QUERY_29", "QUERY_30", "QUERY_31", "QUERY_32", "QUERY_33", "QUERY_34", "QUERY_35", "QUERY_36", "QUERY_37", "QUERY_38", "QUERY_39", "QUERY_40", "QUERY_41", "QUERY_42", "QUERY_43", "QUERY_44", "QUERY_45", "QUERY_46", "QUERY_47", "QUERY_48", "QUERY_49", "QUERY_50"}
        Dim PCARM_validate() As String = {"RESPONSE_01", "RESPONSE_02", "RESPONSE_03", "RESPONSE_04", "RESPONSE_05", "RESPONSE_06", "RESPONSE_07", "RESPONSE_08", "RESPONSE_09", "RESPONSE_10", "RESPONSE_11", "RESPONSE_12", "RESPONSE_13", "RESPONSE_14", "RESPONSE_15", "RESPONSE_16", "RESPONSE_17", "RESPONSE_18", "RESPONSE_19", "RESPONSE_20", "RESPONSE_21", "RESPONSE_22", "RESPONSE_23", "RESPONSE_24", "RESPONSE_25", "RESPONSE_26", "RESPONSE_27", "RESPONSE_28", "RESPONSE_29", "RESPONSE_30", "RESPONSE_31", "RESPONSE_32", "RESPONSE_33", "RESPONSE_34", "RESPONSE_35", "RESPONSE_36", "RESPONSE_37", "RESPONSE_38", "RESPONSE_39", "RESPONSE_40", "RESPONSE_41", "RESPONSE_42", "RESPONSE_43", "RESPONSE_44", "RESPONSE_45", "RESPONSE_46", "RESPONSE_47", "RESPONSE_48", "RESPONSE_49", "RESPONSE_50"}
        ' Picks a random index from 0 to 24. For example, 7 sends QUERY_08 and passes only if the
        ' decoded reply is RESPONSE_08.
        Dim iDelete As Int32 = MyRand(0, 25)
        Dim check As String
        Dim ARMResponse As Object = New Object()
        ' Encoding and decoding both use btUserKey, so Load_Hard_Locks must have run first.
        objARMChallengedResponse = mcl_ARM.EncodeQueryRequest(arrQuery(iDelete), btUserKey)
        ARMResponse = iARM.GetARMQuery(objARMChallengedResponse)
        check = mcl_ARM.DecodeQueryResponse(ARMResponse, btUserKey)
        If check = PCARM_validate(iDelete) Then
            Return True
        Else
            ReportQueryFailure()
            Return False
        End If
    End Function

    Public Function Load_Hard_Locks(Optional ByVal IS_Read As Boolean = True) As String()
        Dim Reset_Point As Boolean = True
        Dim result As UInt32
        Dim strErr As String = Nothing
        Dim ret As Object = New Object()
        Dim errType As Byte = 0
        Dim byteChallenge(15) As Byte

        ' Retries authentication until the device returns 1 (success) or one of the three codes
        ' reported below. Any other code starts another attempt, and there is no attempt limit.
        While ((errType <> 1) And (errType <> 106) And (errType <> 101) And (errType <> 113))
            ' Each attempt sends a new nonce, and CheckAuthenticate checks the reply against that
            ' same nonce.
            result = Convert.ToUInt32(NextRandom(0, Int32.MaxValue))
            Select Case a_Network
                Case True
                    ret = iARM.NetAuthenticate(strHost, result)
                    errType = mcl_ARM.CheckAuthenticate(ret, result)
                Case False
                    ret = iARM.Authenticate(result)
                    errType = mcl_ARM.CheckAuthenticate(ret, result)
            End Select
        End While

        If errType = 1 Then
            ' Seeds btUserKey before CreateUserKey. Read and write logins then differ only in
            ' which user key is passed.
            btUserKey = System.Text.Encoding.Default.GetBytes(nErrorCode)
            If IS_Read = True Then
                byteChallenge = mcl_ARM.CreateUserKey(nUserKey_Read, btUserKey)
            Else
                byteChallenge = mcl_ARM.CreateUserKey(nUserKey_Write, btUserKey)
            End If
            Select Case a_Network
                Case True
                    iARM.FindNetARM(byteChallenge)
                Case False
                    iARM.FindFirstARM(byteChallenge, nFeatureName, nIWhichData)
            End Select
            ' A fresh 16-byte challenge makes GetARMErrorCode's reply unique to this call.
            ' GenerateErrorCode then needs both the challenge and btUserKey to verify it.
            Dim randchallenge(15) As Byte
            For i As Integer = 0 To 15
                randchallenge(i) = Convert.ToByte(NextRandom(0, 255))
            Next
            ret = iARM.GetARMErrorCode(randchallenge)
            errType = mcl_ARM.GenerateErrorCode(ret, btUserKey, randchallenge)
            ' Only this path returns a value: a one-element array with the decoded serial number.
            If errType = 100 Then 'GetARM Error Code Correctly
                Dim uu As UInt32 = Convert.ToUInt32(NextRandom(0, Int32.MaxValue))
                ' A new nonce is sent with each read, and DecodData checks against the same nonce.
                ret = iARM.GetARMData(ARM.IWhichData.SERIAL_NUM, uu)
                Dim arrSerial(0) As String
                arrSerial(0) = mcl_ARM.DecodData(ret, ARM.IWhichData.SERIAL_NUM, uu)
                Return arrSerial
            End If
        Else
            ' Picks the reason text for the dialog. If authentication succeeded but the error-code
            ' check did not return 100, strErr stays Nothing and the dialog shows only the code.
            If errType = 113 Then
                strErr = "驱动是Windows内核驱动."
            ElseIf errType = 101 Then
                strErr = "驱动不支持内核或驱动被攻击而绕过."
            ElseIf errType = 106 Then
                strErr = "其它程序一般都需要管理员权限来运行,可以同一组人员,把密钥对成一样的或者类似的."
            End If
        End If
        ' Reached on every path that did not return the serial number, so callers treat Nothing as
        ' failure.
        E_Error.MDL_MsgBox("ARM 登陆返回状态码: " + errType.ToString + ",原因为: " + strErr, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Retry_Ignore_Cancel, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.button1)
        Return Nothing
    End Function
    Public Function Get_STR(ByVal DataStart As Int32, ByVal DataLen As Int32) As String
        Dim strRegData As String = ""

        Dim uu As UInt32 = Convert.ToUInt32(NextRandom(0, Int32.MaxValue))
        objARMChallengedResponse = iARM.GetARMData(ARM.IWhichData.DATA_PARTITION, uu)
        strRegData = mcl_ARM.DecodData(objARMChallengedResponse, ARM.IWhichData.DATA_PARTITION, uu)
        Return strRegData
    End Function
    Public Function Set_STR(ByVal strData As String, Optional ByVal Start_Line As Int32 = 0) As Boolean
        ' Logs in again with the write user key. This also refreshes btUserKey, which CodeData
        ' then uses to encode the data.
        Dim check() As String = Load_Hard_Locks(False)
        If check IsNot Nothing Then
            objARMChallengedResponse = mcl_ARM.CodeData(ARM.IWhichData.DATA_PARTITION, strData, btUserKey)
            iARM.SetARMData(ARM.IWhichData.DATA_PARTITION, objARMChallengedResponse)
            Return True
        Else
            E_Error.MDL_MsgBox("HardLock 写入参数时错误!", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Retry_Ignore_Cancel, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.button1)
            Return False
        End If
    End Function
    ''' <summary>
    ''' Asks the device for its error code using a random challenge and the same btUserKey that
    ''' Query_Check used, then shows the decoded code.
    ''' </summary>
    Private Sub ReportQueryFailure()
        Dim byteChallenge(15) As Byte
        For i As Integer = 0 To 15
            byteChallenge(i) = Convert.ToByte(NextRandom(0, 255))
        Next
        objARMChallengedResponse = iARM.GetARMErrorCode(byteChallenge)
        Dim errType As Byte = mcl_ARM.GenerateErrorCode(objARMChallengedResponse, btUserKey, byteChallenge)
        E_Error.MDL_MsgBox("ARM 登陆返回状态码: " + errType.ToString + ",原因为: ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Retry_Ignore_Cancel, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.button1)
    End Sub

    Public Function GetEncryption(txtCData As String, txtRepetition As Integer) As String
        Return Nothing
    End Function

    Public Function GetDecryption(txtCData As String, txtRepetition As Integer) As String
        Return Nothing
    End Function

    Public Function GetStatus() As Boolean
        Return Query_Check()
    End Function

    Public Function GetNetwork() As Int32
        Dim uu As UInt32 = Convert.ToUInt32(NextRandom(0, Int32.MaxValue))
        objARMChallengedResponse = iARM.GetARMData(ARM.IWhichData.NT_USER, uu)
        Dim strNL_User As String = mcl_ARM.DecodData(objARMChallengedResponse, ARM.IWhichData.NT_USER, uu)
        ' Val parses the leading number of the decoded text, so non-numeric text gives 0.
        Return CInt(Val(strNL_User))
    End Function

    Public Sub Logout()

    End Sub
End Class
