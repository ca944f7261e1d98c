Namespace SmsGateway

	Module MeliPayamakSms
#Region " Read Only static Variables "

		''' <summary>
		''' Error message by error number.
		''' </summary>
		''' <returns>Error message</returns>
		Public ReadOnly Property ErrMsg(ByVal numerror As Integer) As String
			Get
				Dim msg As String = Nothing

				' Codes not listed here return Nothing.
				Select Case numerror
					Case 0 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(17762)
					Case 1 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(17842)
					Case 2 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(17900)
					Case 3 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(17946)
					Case 4 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(17996)
					Case 5 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18040)
					Case 6 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18102)
					Case 7 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18170)
					Case 8 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18238)
					Case 9 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18318)
					Case 10 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18436)
					Case 11 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18498)
					Case 18 : msg = enCJeI69BTS6KBGZYrg.tOTyP66p8bMmVSZwv8s.wi63Pg6KQB(18522)
				End Select

				Return msg
			End Get
		End Property

#End Region
		Public SmsTag As String
		Dim [User] As String
		Dim [Pass] As String
		Public ShNumber As String
		Public SmsArgs(0) As String
		Dim WServiceSMS As New RALVELIN.SMS.WS_MeliPayamak.Actions()
		Dim WSendSMS As New RALVELIN.SMS.WS_MeliPayamak_Send.Send()
		Dim WReciveSMS As New RALVELIN.SMS.WS_MeliPayamak_Recive.Receive()

#Region ""
		Public Function SetAuth(Optional ByVal UserName As String = "", Optional ByVal Password As String = "") As Boolean
			' Empty arguments keep the stored values, so a call with no arguments reapplies the
			' current credentials.
			If Not UserName = "" Then [User] = UserName
			If Not Password = "" Then [Pass] = Password

			' 60000 ms is 60 seconds. This applies only to WServiceSMS, not to the send or receive
			' clients.
			WServiceSMS.Timeout = 60000
			WServiceSMS.Credentials = New Net.NetworkCredential([User], [Pass])
			Return True
		End Function

		''' <summary>
		''' Send regular Single SMS
		''' </summary>
		''' <param name="Str_Mob">Number of mobile you want to send SMS </param>
		''' <param name="Str_Txt">Text your want send</param>
		''' <param name="out_ErrCode">return error code if operation faild</param>
		''' <returns>NumberID if successed or ErrorCode if fail</returns>
		Public Function SendSingle(ByVal Str_Mob As String, ByVal Str_Txt As String, ByRef out_ErrCode As Integer) As Double
			Dim Back As Long = WSendSMS.SendSimpleSMS2([User], [Pass], Str_Mob, ShNumber, Str_Txt, False)
			' A return of 11 is changed to 27, which is above the threshold below, so the caller
			' receives 27 as the result instead of an error code.
			If Back = 11 Then Back = 27

			' Values of 15 and above are taken as the message ID. Lower values go to out_ErrCode
			' and 0 is returned. On success out_ErrCode is left unchanged.
			If Back >= 15 Then
				Return Back
			End If

			out_ErrCode = CInt(Back)
			Return 0
		End Function

		''' <summary>
		''' Send regular SMS To Different Numbers
		''' </summary>
		''' <param name="Str_List_Mob">Number of mobile you want to send SMS </param>
		''' <param name="Str_List_Text">Text your want send</param>
		''' <param name="SendIds">for response IdNumber and errornumber we use this parameter</param>
		''' <param name="_SendQty">Count of SMS that sends concurrent,
		''' for Avoid run out of space in temp,
		''' and allow only few send at a time and don't track it</param>
		''' <returns>return 0 when operation successed or Error Code if fail</returns>
		Public Function SendMulti(ByRef Str_List_Mob() As String, ByRef Str_List_Text() As String, ByRef SendIds() As Double, ByVal _SendQty As Long) As Integer
			Dim i As Object

			On Error GoTo ErrHandler

			Dim RetunderError As Integer
			' این متغیر باید بین تعداد ارسالی همزمان تغییر نماید،
			' تا در شرایط مختلف سرعت ارسال و مدیریت صف رعایت شود
			' تغیر مکرر این مقدار تاثیر منفی در عملکرد برنامه ایجاد نماید
			Dim _SendCount As Integer = CInt(_SendQty)

			Dim R_Mob(), R_Txt() As String
			Dim SendID() As Long
			Dim TmpSendIds(-1) As Double

			' The step is fixed when the loop starts. Reassigning _SendCount only changes the size
			' of each slice. Example: 25 numbers with _SendQty 10 gives batches of 10, 10 and 5.
			For i = 0 To Str_List_Mob.Length - 1 Step _SendCount
				Select Case Str_List_Mob.Length - i
					Case Is = 0
					Case Is >= _SendCount
						_SendCount = CInt(_SendQty)
					Case Is < _SendCount
						_SendCount = Str_List_Mob.Length - i
				End Select

				ReDim R_Mob(_SendCount - 1)
				ReDim R_Txt(_SendCount - 1)
				ReDim SendID(_SendCount - 1)

				Array.Copy(Str_List_Mob, i, R_Mob, 0, _SendCount)
				Array.Copy(Str_List_Text, i, R_Txt, 0, _SendCount)

				WServiceSMS.SendMultipleSMS([User], [Pass], R_Mob, ShNumber, R_Txt, False, Nothing, SendID, Nothing)
				' A first ID below 1 means the batch was rejected, and its value is returned as
				' the error code. IDs from earlier batches are not returned, because SendIds is
				' only assigned after every batch succeeds.
				If SendID(0) < 1 Then GoTo ErrEndler

				' Pauses one second between batches.
				Threading.Thread.Sleep(1000)
				' The buffer grows by the batch size so that offset i is valid for the copy below.
				ReDim Preserve TmpSendIds(TmpSendIds.Length + _SendCount - 1)
				Array.Copy(SendID, 0, TmpSendIds, i, _SendCount)
			Next

			SendIds = TmpSendIds

			Return 0

' Runtime errors, such as a text array shorter than the number array, return Err.Number.
ErrHandler:
			Return Err.Number

ErrEndler:
			RetunderError = CInt(SendID(0))
			Return RetunderError
		End Function

		''' <summary>
		''' Send regular SMS To Different Numbers with Different Text
		''' </summary>
		''' <param name="Str_List_Mob">Array of number mobiles you want to send SMS </param>
		''' <param name="Str_List_Text">Array of text your want send</param>
		''' <param name="SendIdInfo">for response IdNumber and errornumber we use this parameter</param>
		''' <returns>return 0 when operation successed or Error Code if fail</returns>
		Public Function SendMulti(ByRef Str_List_Mob() As String, ByRef Str_List_Text() As String, ByRef SendIdInfo() As Double) As Integer
			On Error GoTo ErrHndl

			Dim SendID() As Long = Nothing
			Dim RrtrnBks() As Byte = Nothing

			WServiceSMS.SendMultipleSMS([User], [Pass], Str_List_Mob, ShNumber, Str_List_Text, False, Nothing, SendID, RrtrnBks)

			' On success the function returns its default of 0. Any other result falls into the
			' handler and returns the first ID as the error code.
			If SendID(0) > 0 Then
				ReDim Preserve SendIdInfo(SendID.Length - 1)
				Array.Copy(SendID, 0, SendIdInfo, 0, SendID.Length)
				Exit Function
			End If

ErrHndl:
			If SendID Is Nothing Then Return Err.Number
			SendMulti = CInt(SendID(0))
		End Function

#End Region

#Region ""

		''' <summary>
		''' Get status of sent messages
		''' </summary>
		''' <param name="Str_WorkID">IDs of sent messages</param>
		''' <param name="ThreadQty">Count of IDs that are checked at a time</param>
		''' <returns>Return a array in integer type that equals state of each WorkID</returns>
		Public Function Recive_Status(ByRef Str_WorkID() As Double, ByRef Str_Status As Integer, ByVal ThreadQty As Long) As Integer()
			Dim i As System.Object

			On Error GoTo ErrHndl

			Dim SendID(UBound(Str_WorkID)) As Long
			For i = 0 To UBound(Str_WorkID)
				SendID(i) = CLng(Val(Str_WorkID(i)))
			Next

			Dim ThreadLen As Integer = CInt(ThreadQty)
			Dim States() As Long
			Dim RetState(-1) As Integer

			For i = 0 To SendID.Length - 1 Step ThreadLen
				Select Case SendID.Length - i
					Case Is = 0
					Case Is >= ThreadLen
						ThreadLen = CInt(ThreadQty)
					Case Is < ThreadLen
						ThreadLen = SendID.Length - i
				End Select

				ReDim States(ThreadLen - 1)
				Array.Copy(SendID, i, States, 0, ThreadLen)
				Dim RetStates() As Integer = WSendSMS.GetDeliveries(States, [User], [Pass])

				ReDim Preserve RetState(UBound(Str_WorkID))

				Threading.Thread.Sleep(500)
				If RetStates.Length = 0 Then Return Nothing

				Array.Copy(RetStates, 0, RetState, i, ThreadLen)
			Next

			Return RetState

' On an error a message box is shown and Nothing is returned.
ErrHndl:
			MsgBox(Err.Description)
			Exit Function
		End Function

#End Region

#Region ""

		Public Function GetSMS(ByRef SendID() As Double, ByRef Sent_By() As String, ByRef SMS_Text() As String, ByRef RecDateTime() As DateTime, ByVal RecDateFrom As DateTime) As Integer
			Dim RetMsgs() As RALVELIN.SMS.WS_MeliPayamak_Recive.MessagesBL
			Dim index, MsgIndex As Integer

			On Error GoTo ErrExit

			' Fetches messages for ShNumber from RecDateFrom up to the current time.
			RetMsgs = WReciveSMS.GetMessagesByDate([User], [Pass], 1, ShNumber, 0, MsgIndex, RecDateFrom, Now())

			' A Nothing response returns 0 and leaves the output arrays unchanged.
			If RetMsgs Is Nothing Then Return Nothing

			' The outputs are sized to the message count, so an empty result gives zero-length
			' arrays.
			ReDim SMS_Text(RetMsgs.Length - 1)
			ReDim Sent_By(RetMsgs.Length - 1)
			ReDim SendID(RetMsgs.Length - 1)
			ReDim RecDateTime(RetMsgs.Length - 1)

			If RetMsgs.Length > 0 Then
				For index = 0 To RetMsgs.Length - 1
					SMS_Text(index) = RetMsgs(index).Body
					Sent_By(index) = RetMsgs(index).Sender
					SendID(index) = RetMsgs(index).MsgID
					RecDateTime(index) = RetMsgs(index).SendDate
				Next
				Return 0
			Else
				Return 0
			End If

ErrExit:
			Return Err.Number
		End Function

		Public Function SetReadedList(ByVal IDs As String) As Integer
			On Error GoTo ErrExit

			Return 0

ErrExit:
			Return Err.Number
		End Function

		Public Function GetCredit() As Long
			' Val gives 0 for non-numeric text, and CLng rounds any fraction.
			Return CLng(Val(WSendSMS.GetCredit([User], [Pass])))
		End Function

		Public Function SetProxy(ByVal newProxy As Net.WebProxy) As Boolean
			' Only WServiceSMS uses this proxy.
			WServiceSMS.Proxy = newProxy
			Return True
		End Function
#End Region
	End Module

End Namespace
