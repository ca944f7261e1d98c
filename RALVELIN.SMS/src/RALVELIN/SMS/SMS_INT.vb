Namespace RALVELIN.SMS

''' <summary>
''' The internet SMS engine: it logs in to one provider panel (a SMS_Panel row, whose key Code_Namad
''' names the provider) and sends, asks delivery, reads the inbox and the credit through that
''' provider's driver module (SmsApp: SmsGateway.clsSms_Custom, Sepahan: BL.cSmsWse, PayamKotah:
''' SmsGateway.PayamakPanel). The drivers keep one login each, so the last Login wins.
''' </summary>
Public Class SMS_INT

    ''' <summary>Status of a sent message, kept in Tbl_SMS_Send.BGN.</summary>
    Public Enum SMS_Status_Delivery
        ''' <summary>Stored, not sent yet (the queue the timer sends).</summary>
        Saving = 0
        ''' <summary>The provider refused it.</summary>
        [Error] = 1
        Black_List = 2
        Not_Delivered = 3
        ''' <summary>Accepted by the provider; delivery not known yet.</summary>
        Send = 4
        ''' <summary>Delivered.</summary>
        OK = 5
    End Enum

    ''' <summary>The providers whose drivers are built, by SMS_Panel.Code_Namad.</summary>
    Public Enum Noe_Panel
        SmsApp = 1
        Sepahan = 2
        PayamKotah = 3
    End Enum

    ''' <summary>Messages per call of a batch send or status request.</summary>
    Public Const Batch_Size As Integer = 100

    ''' <summary>Panel logged in (0: none).</summary>
    Public Code_IPn As Long
    ''' <summary>Longest text the panel takes in one message (SMS_Panel.Length_IPn); 0 is no limit.</summary>
    Public Len_Send As Integer

    Public Shared Function Panel_Name(Noe As Noe_Panel) As String
        Return [Enum].GetName(GetType(Noe_Panel), Noe)
    End Function

    ''' <summary>Reads the panel's account and logs its driver in; False for an unknown or missing panel.</summary>
    Public Function Login(frm As Form, Code As Long) As Boolean
        Code_IPn = 0
        Dim CR As New EMVC.Subs.Cls_SMS_Panel
        If Code = 0 OrElse Load_Record(frm, CR, Code) = False Then Return False
        Dim Text = Function(V As EMVC.EMVC.V_Object) CStr(Pub.Null_Load(V.Value) & "")
        Dim User As String = Text(CR.User_IPn), Pass As String = Text(CR.Pass_IPn), Line As String = Text(CR.GidIp)
        Dim Proxy As System.Net.WebProxy = Nothing
        If Text(CR.IS_Proxy) = "True" OrElse Val(Text(CR.IS_Proxy)) <> 0 Then
            Proxy = New System.Net.WebProxy(Text(CR.Proxy_Add), CInt(Val(Text(CR.Proxy_Port))))
            Proxy.Credentials = New System.Net.NetworkCredential(Text(CR.Proxy_User), Text(CR.Proxy_Pass))
        End If
        Select Case Code
            Case Noe_Panel.SmsApp
                SmsGateway.clsSms_Custom.SenderNumber = Line
                SmsGateway.clsSms_Custom.SetCredentials(User, Pass)
                SmsGateway.clsSms_Custom.SetProxy(Proxy)
            Case Noe_Panel.Sepahan
                BL.cSmsWse.SenderNumber = Line
                BL.cSmsWse.SMS_SetConnectionTT(User, Pass)
                BL.cSmsWse.SMS_setProxy(Proxy)
            Case Noe_Panel.PayamKotah
                SmsGateway.PayamakPanel.SenderNumber = Line
                SmsGateway.PayamakPanel.Connect(User, Pass)
                SmsGateway.PayamakPanel.SetProxy(Proxy)
            Case Else
                Return False
        End Select
        Code_IPn = Code
        Len_Send = CInt(Val(Text(CR.Len_Send)))
        Return True
    End Function

    ''' <summary>Sends one message: the provider's id, or 0 with its error code in Err_Code.</summary>
    Public Function Send_One(Mobile As String, Matn As String, ByRef Err_Code As Integer) As Double
        Select Case Code_IPn
            Case Noe_Panel.SmsApp : Return SmsGateway.clsSms_Custom.SendSingle(Mobile, Matn, Err_Code)
            Case Noe_Panel.Sepahan : Return BL.cSmsWse.SMS_Send(Text:=Matn, MobileNo:=Mobile, ErrNo:=Err_Code)
            Case Noe_Panel.PayamKotah : Return SmsGateway.PayamakPanel.SendFast(Mobile, Matn, Err_Code)
        End Select
        Return 0
    End Function

    ''' <summary>Sends Matns(i) to Mobiles(i) in batches; 0 with the ids in Ids, else the error code.</summary>
    Public Function Send_Many(Mobiles() As String, Matns() As String, ByRef Ids() As Double) As Integer
        Select Case Code_IPn
            Case Noe_Panel.SmsApp : Return SmsGateway.clsSms_Custom.SendBatches(Mobiles, Matns, Ids, Batch_Size)
            Case Noe_Panel.Sepahan : Return BL.cSmsWse.SMS_SendBulk(Text:=Matns, ToPhoneNo:=Mobiles, Ids:=Ids, TotalCount:=Batch_Size)
            Case Noe_Panel.PayamKotah : Return SmsGateway.PayamakPanel.SendInBatches(Mobiles, Matns, Ids, Batch_Size)
        End Select
        Return -1
    End Function

    ''' <summary>The provider's delivery codes of the ids (Nothing when the service gave none).</summary>
    Public Function Get_Status(Ids() As Double) As Integer()
        Dim Code As Integer
        Select Case Code_IPn
            Case Noe_Panel.SmsApp : Return SmsGateway.clsSms_Custom.GetStatuses(Ids, Code, Batch_Size)
            Case Noe_Panel.Sepahan : Return BL.cSmsWse.SMS_GetState(Ids, Code, Batch_Size)
            Case Noe_Panel.PayamKotah : Return SmsGateway.PayamakPanel.GetStatuses(Ids, Code, Batch_Size)
        End Select
        Return Nothing
    End Function

    ''' <summary>A provider's delivery code as a status: 1 delivered, 2 not delivered, else not known yet.</summary>
    Public Shared Function Status_Of(Code As Integer) As SMS_Status_Delivery
        Select Case Code
            Case 1 : Return SMS_Status_Delivery.OK
            Case 2 : Return SMS_Status_Delivery.Not_Delivered
        End Select
        Return SMS_Status_Delivery.Send
    End Function

    ''' <summary>
    ''' New messages on the panel's line (after From_Date where the provider reads by date); the
    ''' count, with the messages in the four arrays.
    ''' </summary>
    Public Function Recive(ByRef Ids() As Double, ByRef Mobiles() As String, ByRef Matns() As String, ByRef Dates() As Date, From_Date As Date) As Integer
        ' The drivers fill arrays the caller sizes.
        ReDim Ids(999) : ReDim Mobiles(999) : ReDim Matns(999) : ReDim Dates(999)
        Select Case Code_IPn
            Case Noe_Panel.SmsApp : SmsGateway.clsSms_Custom.ReceiveMessages(Ids, Mobiles, Matns, Dates)
            Case Noe_Panel.Sepahan : BL.cSmsWse.SMS_GetReadGHS(Ids, Mobiles, Matns, Dates)
            Case Noe_Panel.PayamKotah : SmsGateway.PayamakPanel.ReceiveMessages(Ids, Mobiles, Matns, Dates, From_Date)
        End Select
        Dim N As Integer = Array.FindIndex(Mobiles, Function(x) x Is Nothing)
        If N < 0 Then N = Mobiles.Length
        ReDim Preserve Ids(N - 1) : ReDim Preserve Mobiles(N - 1) : ReDim Preserve Matns(N - 1) : ReDim Preserve Dates(N - 1)
        Return N
    End Function

    Public Function Credit() As Double
        Select Case Code_IPn
            Case Noe_Panel.SmsApp : Return SmsGateway.clsSms_Custom.GetCredit()
            Case Noe_Panel.Sepahan : Return BL.cSmsWse.SMS_GetCredit()
            Case Noe_Panel.PayamKotah : Return SmsGateway.PayamakPanel.GetCredit()
        End Select
        Return 0
    End Function

    Public Function Error_Text(Code As Integer) As String
        Dim S As String = Nothing
        Select Case Code_IPn
            Case Noe_Panel.SmsApp : S = SmsGateway.clsSms_Custom.GetResultDescription(Code)
            Case Noe_Panel.PayamKotah : S = SmsGateway.PayamakPanel.GetErrorMessage(Code)
        End Select
        Return "خطای سامانه پیامک " & Code & If(S <> Nothing AndAlso S <> CStr(Code), ": " & S, "")
    End Function

    ''' <summary>
    ''' A text longer than the panel takes (Len) as several messages of at most Len characters, cut
    ''' after the last space that fits where there is one. Len 0 keeps the text whole.
    ''' </summary>
    Public Shared Function Split_Matn(Matn As String, Len As Integer) As String()
        Dim Parts As New List(Of String)
        Matn = If(Matn, "")
        Do While Len > 0 AndAlso Matn.Length > Len
            Dim Cut As Integer = Matn.LastIndexOf(" "c, Len)
            If Cut <= 0 Then Cut = Len
            Parts.Add(Matn.Substring(0, Cut).TrimEnd)
            Matn = Matn.Substring(Cut).TrimStart
        Loop
        If Matn <> "" OrElse Parts.Count = 0 Then Parts.Add(Matn)
        Return Parts.ToArray
    End Function

End Class
End Namespace
