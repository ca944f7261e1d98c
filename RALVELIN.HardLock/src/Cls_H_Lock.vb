''' <summary>
''' Wraps a hardware lock device object, created and initialized per instance, and passes the vendor
''' and password strings from the constructor to each data and encryption call. Each of those calls
''' checks the device's error number right afterwards. Reads and writes report failures through the
''' shared error object and return Nothing or False, while encryption and decryption just return
''' Nothing. After Logout the device field is cleared, so later calls fail.
''' </summary>
Public Class Cls_H_Lock
    Private HSDII As New NovinAfzar.clsHIDLock

    Private VID As String
    Private PWD As String
    Private ID_Lock As String
    Private objError As RALVELIN.[Error].RALVELIN_Error

    Public Sub New(ByVal E_Error As RALVELIN.[Error].RALVELIN_Error, ByVal xVID As String, ByVal xPWD As String, ByVal cSerialLockID As String)
        VID = xVID
        PWD = xPWD
        ID_Lock = cSerialLockID
        HSDII.Init()

        objError = E_Error
    End Sub

    Public Function Load_Hard_Locks() As String()
        Dim mycount As Integer


        ' The array is sized from the reported device count, then filled while walking devices
        ' from the first until the device reports a non-zero error number.
        Load_Hard_Locks = New String(HSDII.GetDeviceCount - 1) {}

        HSDII.GetFirstDevice()
        While (HSDII.ErrNo = 0)

            Load_Hard_Locks(mycount) = HSDII.DeviceSerial

            HSDII.GetNextDevice()
            mycount = mycount + 1

        End While
    End Function

    Public Function Get_STR(ByVal DataStart As Integer, ByVal DataLen As Integer) As String
        Get_STR = ""
        ' Convert.ToUInt16 throws OverflowException for a negative start or length, or one above
        ' 65535.
        Get_STR = HSDII.GetDataBlockStr(VID, PWD, Convert.ToUInt16(DataStart), Convert.ToUInt16(DataLen))
        If HSDII.ErrNo = 0 Then
            Return Get_STR
        Else : Check_Hard_Error()
            Return Nothing
        End If
    End Function

    Public Function Set_STR(ByVal strData As String, Optional Start_Line As Integer = 0) As Boolean
        ' The written length is the string's character count, starting at Start_Line.
        HSDII.SetDataBlockStr(VID, PWD, Convert.ToUInt16(Start_Line), Convert.ToUInt16(strData.Length), strData)

        If HSDII.ErrNo = 0 Then
            Return True
        Else : Check_Hard_Error()
            Return False
        End If
    End Function
    Private Sub Check_Hard_Error()
        ' A non-zero error number converts to True here, so zero shows nothing.
        If HSDII.ErrNo Then
            objError.MDL_MsgBox("Error in NetDiode >>" + HSDII.ErrNo.ToString + vbNewLine + HSDII.ErrDescrFA + vbNewLine + HSDII.ErrDescr, RALVELIN.[Error].RALVELIN_Error.Noe_Msgbox.msgError, "")
        End If
    End Sub
    Public Function GetEncryption(ByVal txtCData As String, ByVal txtRepetition As Integer) As String
        GetEncryption = ""
        GetEncryption = HSDII.GetEncryption(VID, PWD, txtCData, txtRepetition)
        If HSDII.ErrNo = 0 Then
            Return GetEncryption
        Else
            Return Nothing
        End If
    End Function
    Public Function GetDecryption(ByVal txtCData As String, ByVal txtRepetition As Integer) As String
        GetDecryption = ""
        GetDecryption = HSDII.GetDecryption(VID, PWD, txtCData, txtRepetition)
        If HSDII.ErrNo = 0 Then
            ' Decryption failures return Nothing without showing a message.
            Return HSDII.ConvDelimiteredStringToString(GetDecryption, 16)
        Else
            Return Nothing
        End If
    End Function
    Public Function GetStatus() As Boolean

        ' Selects the device by the serial given at construction before checking readiness.
        HSDII.SelectDevice(ID_Lock)

        HSDII.GetDeviceReady()
        If HSDII.ErrNo = 0 Then

            Return True
        Else
            Return False
        End If
    End Function
    Public Function GetNetwork() As Integer
        Return HSDII.GetNET
    End Function
    Public Sub Logout()

        HSDII.Finalize()
        HSDII = Nothing
    End Sub
End Class
