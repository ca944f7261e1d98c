' Wraps a TinyPlus hardware-key control so the application can find a key, read and write its data
' slots, spot-check it and show error messages. Each constructor decides whether the key is
' searched for on the local machine or over the network at a given host. Load_Hard_Locks and
' Set_STR each run their own find call before they touch data. Every failure message goes through
' the supplied RALVELIN_Error object, so that object must not be Nothing.
Imports TINYLib
Imports System.Security.Cryptography

Public Class Cls_Tiny
    Private mTiny As TINYLib.TinyPlusCtrl = New TINYLib.TinyPlusCtrlClass

    Private Lpts_Private_Information As String = "TP_INFORMATION"
    Private TP_NUMBER As String = "TP_NUMBER"
    Private strData_Read As String = "TP_SUB_DES"
    Private strData_Write As String = "WRITESTR"

    Private L_IP As String
    Private L_Port As Integer

    ''' <summary>
    ''' Only the host/port constructor sets this to True. Both Load_Hard_Locks and Set_STR use it to
    ''' choose FindNetTPlus over FindFirstTPlus.
    ''' </summary>
    Private L_Is_IP As Boolean = False

    Private mError As RALVELIN.Error.RALVELIN_Error

    ''' <summary>
    ''' Returns a value in [lowerBound, upperBound - 1], so upperBound itself is never returned. It
    ''' throws if the bounds are reversed and returns lowerBound when they are equal.
    ''' </summary>
    Private Function GetRandomNumber(ByVal lowerBound As Integer, ByVal upperBound As Integer) As Integer

        If upperBound < lowerBound Then Throw New ArgumentOutOfRangeException("lowerBound")
        Dim span As Long = CLng(upperBound) - CLng(lowerBound)
        If span = 0 Then Return lowerBound

        Dim rng As New RNGCryptoServiceProvider
        Dim buffer(3) As Byte
        ' Rejection sampling avoids modulo bias. For a span of 114, 4294967296 Mod 114 is 82, so
        ' limit is 4294967214. Draws at or above it are retried, which leaves every remainder
        ' 0..113 equally likely.
        Dim limit As Long = 4294967296L - (4294967296L Mod span)
        Dim value As Long

        Do
            rng.GetBytes(buffer)
            value = CLng(BitConverter.ToUInt32(buffer, 0))
        Loop While value >= limit

        Return CInt(CLng(lowerBound) + (value Mod span))
    End Function

    Public Sub New(E_Error As RALVELIN.Error.RALVELIN_Error)
        mError = E_Error
    End Sub

    Public Sub New(E_Error As RALVELIN.Error.RALVELIN_Error, xHost As String, xPort As Integer)
        L_IP = xHost
        L_Port = xPort
        L_Is_IP = True
        mError = E_Error

    End Sub

    Public Function Query_Check() As Boolean
        ' Both arrays hold 114 entries, indices 0..113. This matches GetRandomNumber(0, 114),
        ' whose result never reaches 114.
        Dim l_Str_Query() As String = {"", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", "", "", "", "", "", "", "",
                                       "", "", "", ""}
        Dim li_Loop As Integer
        Dim lStr_Device As String
        Dim lrs_Str_Result() As String = {"", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", "", "", "", "", "", "", "",
                                          "", "", "", ""}

        li_Loop = GetRandomNumber(0, 114)

        ' Sends the query at the random index and compares the reply with the expected answer at
        ' the same index. A mismatch shows the device error code and returns False.
        lStr_Device = mTiny.GetTPlusQuery(l_Str_Query(li_Loop))
        If lStr_Device = lrs_Str_Result(li_Loop) Then Return True Else Init_Error() : Return False
    End Function

    ''' <summary>
    ''' Returns a one-element array holding data slot 0 when the find succeeds (code 0). Code 1
    ''' returns Nothing with no message. Any other code shows the device error first and then
    ''' returns Nothing.
    ''' </summary>
    Public Function Load_Hard_Locks() As String()

        Dim QLoadKey As Boolean = True
        Dim Load_Tiny_Key As Short
        Dim Load_Hardware As String() = Nothing

        Select Case L_Is_IP

            Case False
                Load_Tiny_Key = mTiny.FindFirstTPlus(strData_Read, Lpts_Private_Information, TP_NUMBER)

            Case True
                Load_Tiny_Key = mTiny.FindNetTPlus(L_IP, strData_Read)

        End Select

        Select Case Load_Tiny_Key

            Case 0
                ReDim Load_Hardware(0)
                Load_Hardware(0) = mTiny.GetTPlusData(0)
                Load_Hard_Locks = Load_Hardware

            Case 1
                Load_Hard_Locks = Nothing
            Case Else
                Call Init_Error()
                Load_Hard_Locks = Nothing

        End Select

    End Function

    Public Function Get_STR(DataStart As Integer, DataLen As Integer) As String

        Get_STR = ""
        ' Reads slot 2, the same slot Set_STR writes. The value comes from whichever find call
        ' last ran on mTiny.
        Get_STR = mTiny.GetTPlusData(2)

    End Function

    Public Function Set_STR(ByVal strData As String, Optional ByVal Start_Line As Integer = 0) As Boolean
        Dim QLoadKey As Boolean = True
        Dim Load_Tiny_Key As Short

        Select Case L_Is_IP

            Case False
                ' Set_STR searches again, this time with the write string, rather than relying on
                ' an earlier Load_Hard_Locks call.
                Load_Tiny_Key = mTiny.FindFirstTPlus(Me.strData_Write, Lpts_Private_Information, TP_NUMBER)

            Case True
                Load_Tiny_Key = mTiny.FindNetTPlus(L_IP, Me.strData_Write)

        End Select

        Select Case Load_Tiny_Key

            Case 0
                ' A SetTPlusData result of 0 counts as success. Any other result shows the
                ' device's last error code.
                If mTiny.SetTPlusData(2, strData) = 0 Then
                    Return True
                Else
                    Call Init_Error()
                    Return False
                End If
            Case Else
                ' Every non-zero find result, not just "key absent", ends in this same
                ' disconnected-key message.
                mError.MDL_MsgBox("There is no hardlock connected at the moment. Please connect it promptly.", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Critical, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)
                Return False

        End Select
    End Function

    Private Sub Init_Error()
        ' Reads the control's most recent error code, so call this straight after the failing
        ' call.
        Dim Tiny_error As Short = mTiny.GetTPlusErrorCode

        mError.MDL_MsgBox("The application encountered a hardware error code " + Tiny_error.ToString + ". Please contact Fabrikam Support or Contoso for butter solution. Thank you!", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Critical, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OKOnly)

    End Sub

    Public Function GetEncryption(ByVal txtCData As String, ByVal txtRepetition As Integer) As String
    End Function

    Public Function GetDecryption(ByVal txtCData As String, ByVal txtRepetition As Integer) As String
    End Function

    Public Function GetStatus() As Boolean
        Return Query_Check()
    End Function

    Public Function GetNetwork() As Integer
        ' Val turns slot 5 into a number. Text that does not start with digits gives 0.
        Dim Tiny_Network As Object = mTiny.GetTPlusData(5)
        GetNetwork = Val(Tiny_Network)
    End Function

    Public Sub Logout()
        mTiny.DisconnectFromTPlus()
    End Sub

End Class
