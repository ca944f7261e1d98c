' Wraps a hardware lock shell object. The constructor stores VID, PWD, host and port, and
' Load_Hard_Locks initializes the object, logs in and selects the first device found. The data,
' encryption and status calls pass VID and PWD straight to that object and then read its ErrNo,
' where zero means success. On failure some calls report through the shared error class via Log
' and others just return Nothing. Logout ends the session and discards the object.
Imports System.Runtime.InteropServices

Public Class Cls_N_Lock
    Private wss As NovinAfzar1.WSshell
    Dim VID As String
    Dim PWD As String
    Private Error_Classm As RALVELIN.Error.RALVELIN_Error
    Public Sub New(ByVal E_Error As RALVELIN.Error.RALVELIN_Error, ByVal xVID As String, ByVal xPWD As String, ByVal xHost As String, ByVal xPort As Integer)
        wss = New NovinAfzar1.WSshell
        VID = xVID
        PWD = xPWD
        wss.Host = xHost
        wss.Port = xPort
        Error_Classm = E_Error
    End Sub

    Public Function Load_Hard_Locks() As String()
        Dim s(0) As String
        wss.init()
        wss.Login("+", "+")
        If wss.ErrNo = 0 Then
            wss.GetFirstDevice()
            s(0) = wss.DeviceSerial
            ' Comparing a String with Nothing also matches an empty string, so the device is
            ' selected only when a non-empty serial came back. The one-element array is returned
            ' either way.
            If s(0) <> Nothing Then
                wss.SelectDevice(wss.DeviceSerial)
            End If
            Return s
        Else
            MsgBox(wss.ErrDescrFA, vbOKOnly, "خطا")
            Return Nothing
        End If
    End Function

    Public Function Get_STR(DataStart As Integer, DataLen As Integer) As String
        Dim DecStr As String = ""
        DecStr = wss.GetDataBlockStr(VID, PWD, Convert.ToUInt16(0), Convert.ToUInt16(400))
        If wss.ErrNo = 0 Then
            Return DecStr
        Else
            Call Log()
            Return Nothing
        End If
    End Function

    Public Function Set_STR(strData As String, Optional Start_Line As Integer = 0) As Boolean
        ' Start_Line and the character count go through Convert.ToUInt16, so a negative value or
        ' one above 65535 throws OverflowException before the device is called.
        wss.SetDataBlockStr(VID, PWD, Convert.ToUInt16(Start_Line), Convert.ToUInt16(strData.Length), strData, "456")
        If wss.ErrNo = 0 Then
            Return True
        Else
            Call Log()
            ' Nothing converts to False for this Boolean return.
            Return Nothing
        End If
    End Function
    Private Sub Log()
        If wss.ErrNo <> 0 Then
            Error_Classm.MDL_MsgBox("مشکل در هاردلاک" & vbNewLine & " کد خطا : " & wss.ErrNo.ToString() & vbNewLine & wss.ErrDescrFA & vbNewLine & wss.ErrDescr, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Error, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OkOnly)
        End If
    End Sub

    Public Function GetEncryption(txtCData As String, txtRepetition As Integer) As String
        ' A repetition count of zero returns Nothing without touching the device.
        If txtRepetition = 0 Then
            Return Nothing
        End If
        Dim CData As String = ""
        Dim s As String = ""
        ' The text is turned into the shell's delimited-string form with argument 16, and
        ' GetDecryption reverses this with the same argument.
        CData = wss.ConvStringToDelimiteredString(txtCData, 16)
        s = wss.GetEncryption(VID, PWD, CData, Convert.ToUInt16(txtRepetition))
        If wss.ErrNo = 0 Then
            Return s
        Else
            Return Nothing
        End If
    End Function
    Public Function GetDecryption(txtCData As String, txtRepetition As Integer) As String
        If txtRepetition = 0 Then
            Return Nothing
        End If
        Dim CData As String = ""
        Dim s As String = ""
        s = txtCData
        CData = wss.GetDecryption(VID, PWD, s, Convert.ToUInt16(txtRepetition))
        If Not wss.ErrNo <> 0 Then
            Return wss.ConvDelimiteredStringToString(CData, 16)
        Else
            Return Nothing
        End If
    End Function
    Public Function GetStatus() As Boolean
        wss.GetDeviceReady()
        If Not wss.ErrNo <> 0 Then
            Return True
        Else
            Call Log()
            Return False
        End If
    End Function
    Public Function GetNetwork() As Integer
        ' Returns the shell's value unchanged, with no ErrNo check.
        Return wss.GetNET
    End Function
    Public Sub Logout()
        wss.Logout()
        ' After this, any further call on this instance throws NullReferenceException.
        wss = Nothing
    End Sub
End Class
