' Gathers the SMS module's database work into shared helpers built on the Database field. Each
' helper makes a parameter collection, fills it through the Set_Param of a Subs entity's fields,
' and passes entity-built or concatenated SQL to Open_Data, Find_Data, ExecuteNonquery or
' MsgBox_Delete, along with the caller's Form. Single-row reads go through LoadEntity, which the
' template, setting and panel lookups reuse. Send and receive rows are written through
' Data_Save_SQL, and later changes to status, copy text or deletion find those rows by their
' ID_Send or ID_RCV column. The public fields must be assigned before any helper that reads them
' is called.
Imports RALVELIN.Data, RALVELIN.Error, RALVELIN.Public
Imports RALVELIN.EMVC

Namespace App.Sms
Module SmsDataAccess

    ''' <summary>
    ''' The shared data layer. Every helper except NormalizePhoneNumber and ShowSmsEvent calls into
    ''' it, directly or through LoadEntity.
    ''' </summary>
    Public Database As Databank
    Public ErrorLog As RALVELIN_Error
    Public PublicInfo As Poblic
    ''' <summary>
    ''' SaveSmsSend reads z_User.Code_User from this field to stamp each saved send row.
    ''' </summary>
    Public CurrentUser As User
    ''' <summary>
    ''' Mdl_Date_Load turns a DateTime into the value stored in the Date_Send and Date_Rcv columns,
    ''' while the Time columns keep the raw DateTime.
    ''' </summary>
    Public DateHelper As _Date
    Public PrimaryColor As Drawing.Color
    Public SecondaryColor As Drawing.Color
    ''' <summary>
    ''' Two prefix checks run in order on the same value. A matching three-character prefix is
    ''' replaced by a fixed text, and then the result's first two characters are tested against
    ''' another prefix. Mid keeps everything after the matched prefix. Input that matches neither
    ''' check comes back unchanged. Because phone is an Object, Left and Mid coerce it to String.
    ''' </summary>
    Public Function NormalizePhoneNumber(ByVal phone As Object) As String
        If Left(phone, 3) = N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13250) Then phone = N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(2844) & Mid(phone, 4)
        If Left(phone, 2) = N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13260) Then phone = N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(2844) & Mid(phone, 3)
        Return phone
    End Function
    Public Function SelectSmsTemplate(ByVal frm As Form, ByVal items() As Magic_SMS) As String
        Dim templateId As Long
        ' templateId is handed to the frm_Select constructor. A value above zero afterwards counts
        ' as a chosen template id; zero means nothing was picked.
        Dim selectForm As New RALVELIN.SMS.frm_Select(items, "", templateId)
        If templateId > 0 Then
            Dim template As New Subs.Cls_SMS_Template
            ' A failed load returns Nothing, just like an empty selection, so callers cannot tell
            ' the two cases apart.
            If LoadEntity(frm, template, templateId) = False Then Return Nothing
            Return template.Matn_SMS_Template.Value
        Else
            Return Nothing
        End If
    End Function
    Public Sub ShowSmsEvent(ByVal sms As RALVELIN.SMS.Z_SMS, ByVal flag As Boolean, ByVal smsEntry As RALVELIN.SMS.ZE_SMS)
        Dim eventForm As New RALVELIN.SMS.frm_SMS_Event(sms, flag, smsEntry)
    End Sub
    ''' <summary>
    ''' Passes 1 as the last Max_Data argument. SaveSmsReceive passes 2 and subtracts one, so that
    ''' argument decides which number comes back.
    ''' </summary>
    Public Function GetMaxId(ByVal frm As Form, ByVal entity As Subs.MVC_Classes) As Long
        GetMaxId = Database.Max_Data(frm, entity.Z_Name_Table, entity.Z_Name_PK, 1)
    End Function
    ''' <summary>
    ''' The SQL is the entity's Select_SQL, then fixed text, the primary key column name and more
    ''' fixed text, with condition appended as raw SQL; Nothing appends nothing. The id goes in as
    ''' an Int parameter. The result is False when the query fails or returns no rows. Otherwise
    ''' Load_From_DB fills the caller's entity from the table.
    ''' </summary>
    Public Function LoadEntity(ByVal frm As Form, ByRef entity As Subs.MVC_Classes, ByVal id As Long, Optional condition As String = Nothing) As Boolean
        Dim table As New DataTable
        Dim sql As String = entity.Select_SQL() & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13548) & entity.Z_Name_PK & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13566) & condition
        Dim params As New Databank.RALVELIN_ParametrCollection

        params.Add(N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(8066), SqlDbType.Int, id, False, 0)
        If Database.Open_Data(frm, table, sql, params.Params, True) = False Then Return False
        If table.Rows.Count = 0 Then Return False
        entity.Load_From_DB(table)
        Return True
    End Function
    ''' <summary>
    ''' A Nothing collection is replaced by an empty one so that .Params can still be passed. Both
    ''' paths run the SQL as plain text with a final argument of 0.
    ''' </summary>
    Public Function ExecuteCommand(ByVal frm As Form, ByVal sql As String, ByVal params As Databank.RALVELIN_ParametrCollection) As Boolean
        If params Is Nothing Then
            params = New Databank.RALVELIN_ParametrCollection
            Return Database.ExecuteNonquery(frm, sql, CommandType.Text, params.Params, True, 0)
        Else
            Return Database.ExecuteNonquery(frm, sql, CommandType.Text, params.Params, True, 0)
        End If
    End Function
    Public Function GetSmsSettingCode(ByVal frm As Form) As Long
        Dim setting As New Subs.Cls_SMS_I_Setting
        ' The settings table is read at key 1 only. A missing row gives 0, and Null_Load is
        ' applied to the stored Code_IPn.
        If LoadEntity(frm, setting, 1) = False Then Return 0
        Return PublicInfo.Null_Load(setting.Code_IPn.Value)
    End Function
    Public Function GetPanelName(ByVal frm As Form, ByVal panelCode As Long) As String
        Dim panel As New Subs.Cls_SMS_Panel
        ' Returns Nothing when no panel row has that code.
        If LoadEntity(frm, panel, panelCode, Nothing) = False Then Return Nothing
        Return panel.Name_IPn.Value
    End Function
    ''' <summary>
    ''' A sendId of 0 picks Data_Save_SQL mode 0; any other value picks mode 1. The same sendId is
    ''' also bound as the key parameter and as ID_Send. newId is passed ByRef into ExecuteNonquery
    ''' so the caller receives what it reports.
    ''' </summary>
    Public Function SaveSmsSend(ByVal frm As Form, ByVal sms As RALVELIN.SMS.ZE_SMS, ByVal status As RALVELIN.SMS.SMS_INT.SMS_Status_Delivery, ByRef newId As Long, Optional ByVal sendId As Double = 0) As Boolean
        Dim entity As New Subs.Cls_SMS_Send
        Dim sql As String
        If sendId = 0 Then
            sql = entity.Data_Save_SQL(0, Nothing, False)
        Else
            sql = entity.Data_Save_SQL(1, Nothing, False)
        End If
        Dim params As New Databank.RALVELIN_ParametrCollection
        params.Add(N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(8066), SqlDbType.Int, sendId, False, 0)
        ' A Refrence of 27 overrides the status argument and stores Black_List.
        If sms.Refrence = 27 Then
            status = RALVELIN.SMS.SMS_INT.SMS_Status_Delivery.Black_List
        End If
        entity.ID_Send.Set_Param(params, sendId, False)

        entity.Code_SMS.Set_Param(params, sms.Code_SMS, True)
        entity.Mobile.Set_Param(params, sms.Mobile, False)
        ' Onvan always gets the same fixed text, whatever the message is.
        entity.Onvan.Set_Param(params, N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13586), False)
        entity.Matn_Send.Set_Param(params, sms.Matn, False)
        ' Date_Send and Time_Send each read Now separately, so the two values come from two
        ' different clock reads.
        entity.Date_Send.Set_Param(params, DateHelper.Mdl_Date_Load(Now), False)
        entity.Time_Send.Set_Param(params, Now, False)
        entity.BGN.Set_Param(params, status, False)
        entity.Code_User.Set_Param(params, CurrentUser.z_User.Code_User, False)
        entity.Code_IPn.Set_Param(params, sms.Code_IPN, True)
        entity.Refrence.Set_Param(params, sms.Refrence, True)
        entity.SMS_Copy.Set_Param(params, "", False)
        ' Time_Delivery starts empty; UpdateDeliveryStatus is where it gets a time.
        entity.Time_Delivery.Set_Param(params, Nothing, True)
        entity.Noe_CRM.Set_Param(params, sms.Noe_CRM, True)
        Return Database.ExecuteNonquery(frm, sql, CommandType.Text, params.Params, True, newId)
    End Function
    Public Function SaveSmsReceive(ByVal frm As Form, ByVal mobile As String, ByVal text As String, ByVal receiveTime As Date, ByVal panelCode As Long, ByVal smsCode As Long, ByRef lastId As Long, ByRef newId As Long) As Boolean
        Dim entity As New Subs.Cls_SMS_Recive
        ' Receive rows are only ever written in mode 0, with 0 bound as the key parameter.
        Dim sql As String = entity.Data_Save_SQL(0, Nothing, False)
        Dim params As New Databank.RALVELIN_ParametrCollection
        params.Add(N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(8066), SqlDbType.Int, 0, False, 0)

        entity.Mobile.Set_Param(params, mobile, False)
        entity.Matn_Rcv.Set_Param(params, text, False)
        entity.Date_Rcv.Set_Param(params, DateHelper.Mdl_Date_Load(receiveTime), False)
        entity.Time_Rcv.Set_Param(params, receiveTime, False)
        entity.Code_IPn.Set_Param(params, panelCode, True)
        entity.Code_SMS.Set_Param(params, smsCode, True)
        entity.SMS_Copy.Set_Param(params, "", False)
        ' lastId is read before the insert runs. It is Max_Data with argument 2 minus one, so a
        ' result of 10 gives lastId 9.
        lastId = Database.Max_Data(frm, entity.Z_Name_Table, entity.Z_Name_PK, 2) - 1
        Return Database.ExecuteNonquery(frm, sql, CommandType.Text, params.Params, True, newId)
    End Function
    Public Function GetLastReceiveDate(ByVal frm As Form, ByVal panelCode As Long) As Date
        Dim entity As New Subs.Cls_SMS_Recive
        Dim params As New Databank.RALVELIN_ParametrCollection
        entity.Code_IPn.Set_Param(params, panelCode, False)
        ' Runs the entity's Last_Date_Recive query with the panel code bound through Code_IPn. The
        ' scalar from Find_Data is converted to Date on return.
        GetLastReceiveDate = Database.Find_Data(frm, entity.Last_Date_Recive(), params.Params)
    End Function
    Public Function FindSendIdByMobile(ByVal frm As Form, ByVal mobile As String) As Long
        Dim entity As New Subs.Cls_SMS_Send
        Dim params As New Databank.RALVELIN_ParametrCollection
        entity.Mobile.Set_Param(params, mobile, False)
        ' Selects ID_Send from the send table. BGN is compared with the literal 5, built into the
        ' text, and the mobile number is bound as a parameter. Further text adds clauses on
        ' Refrence and ID_Send. Find_Data's result is converted to Long.
        FindSendIdByMobile = Database.Find_Data(frm, N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13608) & entity.ID_Send.DB_Name & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(4110) & entity.Z_Name_Table & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13548) & entity.BGN.DB_Name & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13626) & 5 & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(7004) & entity.Mobile.DB_Name_Param(Nothing, N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13626)) & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13636) & entity.Refrence.DB_Name & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13650) & entity.ID_Send.DB_Name & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13682), params.Params)
    End Function
    ''' <summary>
    ''' Updates the row keyed by sendId, setting BGN to the status and Time_Delivery to Now. Column
    ''' and parameter names come from DB_Name_Param on the entity fields.
    ''' </summary>
    Public Function UpdateDeliveryStatus(ByVal frm As Form, ByVal sendId As Long, ByVal status As RALVELIN.SMS.SMS_INT.SMS_Status_Delivery) As Boolean
        Dim entity As New Subs.Cls_SMS_Send
        Dim params As New Databank.RALVELIN_ParametrCollection
        entity.ID_Send.Set_Param(params, sendId, False)
        entity.BGN.Set_Param(params, status, False)
        entity.Time_Delivery.Set_Param(params, Now, False)

        Dim sql As String = N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13696) & entity.Z_Name_Table & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13716) & entity.Time_Delivery.DB_Name_Param(Nothing, N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13626)) & entity.BGN.DB_Name_Param(N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(3222), N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13626)) & N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13548) & entity.ID_Send.DB_Name_Param("", N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13626))
        Return Database.ExecuteNonquery(frm, sql, CommandType.Text, params.Params, True, 0)
    End Function
    Public Function ExecuteSmsCopy(ByVal frm As Form, ByVal isSend As Boolean, ByVal copyText As String, ByVal id As Double) As Boolean
        Dim sql As String = Nothing
        Dim params As New Databank.RALVELIN_ParametrCollection
        ' isSend chooses the table. True binds the id to ID_Send and uses the send entity's
        ' SQL_SMS_Copy; False does the same through ID_RCV on the receive entity.
        Select Case isSend
            Case True
                Dim sendEntity As New Subs.Cls_SMS_Send
                sendEntity.ID_Send.Set_Param(params, id, False)
                sendEntity.SMS_Copy.Set_Param(params, copyText, False)
                sql = sendEntity.SQL_SMS_Copy()
            Case False
                Dim receiveEntity As New Subs.Cls_SMS_Recive
                receiveEntity.ID_RCV.Set_Param(params, id, False)
                receiveEntity.SMS_Copy.Set_Param(params, copyText, False)
                sql = receiveEntity.SQL_SMS_Copy()
        End Select
        Return Database.ExecuteNonquery(frm, sql, CommandType.Text, params.Params, True, 0)
    End Function
    ''' <summary>
    ''' The select is RENMENO_SQL over a fixed prefix followed by filter, then condition appended as
    ''' raw SQL, then an ORDER BY on the primary key. orderOption picks between two fixed order
    ''' texts. The function returns Nothing when Open_Data fails.
    ''' </summary>
    Public Function LoadSmsTable(ByVal frm As Form, ByVal entity As RALVELIN.EMVC.EMVC, ByVal filter As String, ByVal condition As String, ByVal flag As Boolean, Optional ByVal orderOption As Boolean = True) As DataTable
        Dim params As New Databank.RALVELIN_ParametrCollection
        Dim table As New DataTable
        Dim selectSql As String = entity.RENMENO_SQL(N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13730) & filter, flag, Nothing, Nothing)
        ' The parameter collection always carries the value 1, whatever filter and condition
        ' contain.
        params.Add(N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(8066), SqlDbType.Int, 1, False, 0)
        Dim orderSql As String = N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13744) & entity.Z_Name_PK & IIf(orderOption, N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13768), N1Gvbsa29vK4OewmFfe.quucxKaZoAvVYaxynZ5.wX15C6tEwe(13682))
        If Database.Open_Data(frm, table, selectSql & condition & orderSql, params.Params, True) = False Then Return Nothing
        Return table
    End Function
    ''' <summary>
    ''' isSend picks the send table keyed by ID_Send or the receive table keyed by ID_RCV. confirm
    ''' is passed straight into MsgBox_Delete.
    ''' </summary>
    Public Function DeleteSms(ByVal frm As Form, ByVal isSend As Boolean, ByVal id As Long, ByVal confirm As Boolean) As Boolean
        Select Case isSend
            Case True
                Dim sendEntity As New Subs.Cls_SMS_Send
                Return Database.MsgBox_Delete(frm, sendEntity.Z_Name_Table, sendEntity.ID_Send.DB_Name, id, "", "", confirm, False)
            Case False
                Dim receiveEntity As New Subs.Cls_SMS_Recive
                Return Database.MsgBox_Delete(frm, receiveEntity.Z_Name_Table, receiveEntity.ID_RCV.DB_Name, id, "", "", confirm, False)
        End Select
    End Function
    ''' <summary>
    ''' Writes a Zen_Noe_ToolTip value into BGN on the row keyed by sendId, using the entity's
    ''' SQL_BGN.
    ''' </summary>
    Public Function UpdateSmsBgn(ByVal frm As Form, ByVal sendId As Long, ByVal status As RALVELIN.SMS.SMS.Zen_Noe_ToolTip) As Boolean
        Dim entity As New Subs.Cls_SMS_Send
        Dim params As New Databank.RALVELIN_ParametrCollection
        entity.BGN.Set_Param(params, status, False)
        entity.ID_Send.Set_Param(params, sendId, False)
        Return Database.ExecuteNonquery(frm, entity.SQL_BGN(), CommandType.Text, params.Params, True, 0)
    End Function
    Public Function DeleteRepeatedSms(ByVal frm As Form) As Boolean
        Dim entity As New Subs.Cls_SMS_Send
        Dim params As New Databank.RALVELIN_ParametrCollection
        entity.BGN.Set_Param(params, RALVELIN.SMS.SMS_INT.SMS_Status_Delivery.Saving, False)
        ' Runs SQL_Delete_Tekrar with BGN bound to the Saving status.
        Return Database.ExecuteNonquery(frm, entity.SQL_Delete_Tekrar(), CommandType.Text, params.Params, True, 0)
    End Function
End Module
End Namespace
