' Module-level helpers for SMS work: they normalise mobile numbers, pick message templates, and
' read or write the send and receive tables. Nearly every method follows one pattern. It creates
' an EMVC class instance to get the table name, column names and SQL text, fills a
' RALVELIN_ParametrCollection through Set_Param or Add, then passes the text and Params to
' Exe_SQL, Get_Data_Table or Get_VALUE. Load_Record is the common single-row read path behind the
' template, setting and panel lookups. Pub, Cur_User and Date_Obj are shared module state and must
' be assigned before the methods that read them are called.
Namespace RALVELIN.SMS

Module Mdl_SMS

#Region "Dclare"

    Public Err_Obj As RALVELIN.Error.RALVELIN_Error
    Public Pub As RALVELIN.Public.Poblic
    ''' <summary>
    ''' Read by Save_Send to stamp each sent row with the current user's code, so it must be set
    ''' before any send is saved.
    ''' </summary>
    Public Cur_User As RALVELIN.Public.User
    ''' <summary>
    ''' Converts Now or a receive time into the stored date value for Date_Send and Date_Rcv.
    ''' </summary>
    Public Date_Obj As RALVELIN.Public._Date

    Public Color_1 As Color
    Public Color_2 As Color

    ''' <summary>
    ''' Only the two prefixes below are rewritten. For example, "989121234567" and "09121234567"
    ''' both become "+989121234567", while any other input comes back unchanged. After the first
    ''' rewrite the value starts with "+9", so the second test cannot fire on it again.
    ''' </summary>
    Public Function Format_Mobile(Mob As Object) As String
        If Left(Mob, 3) = "989" Then Mob = "+98" & Mid(Mob, 3)
        If Left(Mob, 2) = "09" Then Mob = "+98" & Mid(Mob, 2)
        Return Mob
    End Function

    ''' <summary>
    ''' Code starts at 0, so Nothing is returned unless frm_Select writes a positive code back
    ''' through its third argument. A positive code loads that template row and returns its text.
    ''' Nothing is also returned if the row is missing or the read fails.
    ''' </summary>
    Public Function Select_Template(frm As Form, Items() As RALVELIN.Public.Magic_SMS) As String
        Dim Code As Long
        Dim Frm_Sel As New frm_Select(Items, "", Code)
        If Code > 0 Then
            Dim CR As New RALVELIN.EMVC.Subs.Cls_SMS_Template
            If Load_Record(frm, CR, Code, Nothing) = False Then Return Nothing
            Return CR.Matn_SMS_Template.Value
        Else
            Return Nothing
        End If
    End Function

    Public Sub Show_SMS_Event(Z_Item As Z_SMS, Mode As Boolean, ZE_Item As ZE_SMS)
        Dim f = New frm_SMS_Event(Z_Item, Mode, ZE_Item)
    End Sub
#End Region

#Region "EMVC"

#Region "Databse"
    Public Function Get_Max_Code(frm As Form, Cls As EMVC.Subs.MVC_Classes) As Long
        Return Max_Code_Tbl(frm, Cls.Z_Name_Table, Cls.Z_Name_PK, 1)
    End Function

    Public Function Load_Record(frm As Form, ByRef Cls As EMVC.Subs.MVC_Classes, Code As Long, Optional Where_Add As String = Nothing) As Boolean
        Dim dt As New DataTable
        Dim CMD As String = Cls.Select_SQL & " Where " & Cls.Z_Name_PK & " = @Main" & Where_Add
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        prm.Add("Main", SqlDbType.Int, Code)
        If Get_Data_Table(frm, dt, CMD, prm.Params, True) = False Then Return False
        If dt.Rows.Count = 0 Then Return False
        Cls.Load_From_DB(dt)
        Return True
    End Function

    Public Function Run_SQL(frm As Form, SQL As String, ByVal Prm_Col As RALVELIN.Data.Databank.RALVELIN_ParametrCollection) As Boolean
        ' An empty collection is created so that Exe_SQL always receives a Params object, even
        ' when the caller passes none.
        If Prm_Col Is Nothing Then
            Prm_Col = New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
            Return Exe_SQL(frm, SQL, CommandType.Text, Prm_Col.Params, True, 0)
        Else
            Return Exe_SQL(frm, SQL, CommandType.Text, Prm_Col.Params, True, 0)
        End If
    End Function
#End Region

#Region "SMS_Set"

    ''' <summary>
    ''' Returns 0 when the setting row cannot be loaded. Otherwise the stored Code_IPn is passed
    ''' through Pub.Null_Load.
    ''' </summary>
    Public Function Get_Setting_IPn(frm As Form, Code As Long) As Long
        Dim CR As New EMVC.Subs.Cls_SMS_I_Setting
        If Load_Record(frm, CR, Code, Nothing) = False Then Return 0
        Return Pub.Null_Load(CR.Code_IPn.Value)
    End Function

    Public Function Get_Panel_Name(frm As Form, Code As Long) As String
        Dim CR As New EMVC.Subs.Cls_SMS_Panel
        If Load_Record(frm, CR, Code, Nothing) = False Then Return Nothing
        Return CR.Name_IPn.Value
    End Function

#End Region

#Region "Save"

#Region "Send"

    ''' <summary>
    ''' Mobile_Admin is a Double whose default Nothing is 0 in VB. When it is omitted or 0, the test
    ''' below picks Data_Save_SQL(). Any other value picks Data_Save_SQL(1) and is also written as
    ''' ID_Send.
    ''' </summary>
    Public Function Save_Send(frm As Form, Item As ZE_SMS, Status As SMS_INT.SMS_Status_Delivery, ByRef ID As Long, Optional Mobile_Admin As Double = Nothing) As Boolean
        Dim CR As New EMVC.Subs.Cls_SMS_Send

        Dim CMD As String
        If Mobile_Admin = Nothing Then
            CMD = CR.Data_Save_SQL()
        Else
            CMD = CR.Data_Save_SQL(1)
        End If

        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        ' The update statement is keyed on @STID.
        prm.Add("STID", SqlDbType.Int, Mobile_Admin)

        ' A Refrence of 27 overrides whatever status the caller passed and stores Black_List
        ' instead.
        If Item.Refrence = 27 Then Status = SMS_INT.SMS_Status_Delivery.Black_List

        CR.ID_Send.Set_Param(prm, Mobile_Admin)
        CR.Code_SMS.Set_Param(prm, Item.Code_SMS, True)
        CR.Mobile.Set_Param(prm, Item.Mobile)
        CR.Onvan.Set_Param(prm, "")
        CR.Matn_Send.Set_Param(prm, Item.Matn)
        ' Date and time are taken from two separate calls to Now, so they can differ slightly.
        CR.Date_Send.Set_Param(prm, Date_Obj.Mdl_Date_Load(Now))
        CR.Time_Send.Set_Param(prm, Now)
        CR.BGN.Set_Param(prm, Status)
        CR.Code_User.Set_Param(prm, Cur_User.z_User.Code_User)
        CR.Code_IPn.Set_Param(prm, Item.Code_IPN, True)

        CR.Refrence.Set_Param(prm, Item.Refrence, True)
        CR.SMS_Copy.Set_Param(prm, "")
        CR.Time_Delivery.Set_Param(prm, Nothing, True)
        CR.Noe_CRM.Set_Param(prm, Item.Noe_CRM, True)

        Return Exe_SQL(frm, CMD, CommandType.Text, prm.Params, True, ID)
    End Function

#End Region

#Region "Recive"

    ''' <summary>
    ''' Max_ID is computed before the insert runs, as Max_Code_Tbl's result minus one. It therefore
    ''' reflects the table as it was before this row was added.
    ''' </summary>
    Public Function Save_Recive(frm As Form, Mob As String, Text_Rcv As String, Rcv_Time As Date, IPn As Long, SMS_Code As Long, ByRef Max_ID As Long, ByRef ID As Long) As Boolean
        Dim CR As New EMVC.Subs.Cls_SMS_Recive
        Dim CMD = CR.Data_Save_SQL()
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        prm.Add("Main", SqlDbType.Int, 0)

        CR.Mobile.Set_Param(prm, Mob)
        CR.Matn_Rcv.Set_Param(prm, Text_Rcv)

        CR.Date_Rcv.Set_Param(prm, Date_Obj.Mdl_Date_Load(Rcv_Time))
        CR.Time_Rcv.Set_Param(prm, Rcv_Time)
        CR.Code_IPn.Set_Param(prm, IPn, True)
        CR.Code_SMS.Set_Param(prm, SMS_Code, True)
        CR.SMS_Copy.Set_Param(prm, "")

        Max_ID = Max_Code_Tbl(frm, CR.Z_Name_Table, CR.Z_Name_PK, 2) - 1

        Return Exe_SQL(frm, CMD, CommandType.Text, prm.Params, True, ID)
    End Function

    ''' <summary>
    ''' The query text comes from the class's Last_Date_Recive property. Only the panel code is
    ''' bound, and the single value returned is converted to Date.
    ''' </summary>
    Public Function Get_Last_Date_Recive(frm As Form, IPn As Long) As Date
        Dim CR As New EMVC.Subs.Cls_SMS_Recive
        Dim Last_Date As Date
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection

        CR.Code_IPn.Set_Param(prm, IPn)


        Last_Date = Get_VALUE(frm, CR.Last_Date_Recive, prm.Params)

        Return Last_Date
    End Function

#End Region

#End Region

#Region "Update"

    ''' <summary>
    ''' Returns the highest send ID among rows for this mobile whose status is OK. The status value
    ''' is inlined into the SQL text, while the mobile and Refrence comparisons use named
    ''' parameters. The string literal deliberately spans several lines.
    ''' </summary>
    Public Function Get_Last_ID_Send(frm As Form, Mob As String) As Long
        Dim CR As New EMVC.Subs.Cls_SMS_Send
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        CR.Mobile.Set_Param(prm, Mob)

        Return Get_VALUE(frm, "Select Max(" & CR.ID_Send.DB_Name & ")
From " & CR.Z_Name_Table & " Where " & CR.BGN.DB_Name & " = " & SMS_INT.SMS_Status_Delivery.OK & " And 
" & CR.Mobile.DB_Name_Param(Nothing, " = ") & " and 
" & CR.Refrence.DB_Name & " = @" & CR.ID_Send.DB_Name & "", prm.Params)
    End Function

    ''' <summary>
    ''' The SET clause stamps Time_Delivery with the current time and stores the new status. The
    ''' first argument of DB_Name_Param acts as a leading separator: nothing for the first column,
    ''' "," for the second, and "" in the WHERE clause. Parameters are named, so their order here
    ''' does not have to match the SQL.
    ''' </summary>
    Public Function Update_Delivery(frm As Form, ID As Long, Status As SMS_INT.SMS_Status_Delivery) As Boolean
        Dim CR As New EMVC.Subs.Cls_SMS_Send
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection

        CR.ID_Send.Set_Param(prm, ID)
        CR.BGN.Set_Param(prm, Status)
        CR.Time_Delivery.Set_Param(prm, Now)

        Dim CMD As String = "Update " & CR.Z_Name_Table & " Set " & CR.Time_Delivery.DB_Name_Param(Nothing, " = ") _
            & CR.BGN.DB_Name_Param(",", " = ") & " Where " & CR.ID_Send.DB_Name_Param("", " = ")

        Return Exe_SQL(frm, CMD, CommandType.Text, prm.Params, True, 0)

    End Function

#End Region

#Region "Get Data"

    ''' <summary>
    ''' Is_Send picks the table. ByMain is always True, so the second Case covers sends and SmsCopy
    ''' is set on every path. ID is bound as the primary key and Copy as the new SMS_Copy value.
    ''' </summary>
    Public Function Update_SMS_Copy(frm As Form, Is_Send As Boolean, Copy As String, ID As Double) As Boolean
        Dim ByMain As Boolean = True
        Dim SmsCopy As String = Nothing

        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Select Case Is_Send
            Case False
                Dim CRR As New EMVC.Subs.Cls_SMS_Recive
                CRR.ID_RCV.Set_Param(prm, ID)
                CRR.SMS_Copy.Set_Param(prm, Copy)
                SmsCopy = CRR.SQL_SMS_Copy()
            Case ByMain
                Dim CRB As New EMVC.Subs.Cls_SMS_Send
                CRB.ID_Send.Set_Param(prm, ID)
                CRB.SMS_Copy.Set_Param(prm, Copy)
                SmsCopy = CRB.SQL_SMS_Copy()
        End Select

        Return Exe_SQL(frm, SmsCopy, CommandType.Text, prm.Params, True, 0)

    End Function


#Region "Fill_Grid"
    Public Function Fill_Grid(frm As Form, Cls As RALVELIN.EMVC.EMVC, Fields As String, Where_Str As String, ByMain As Boolean, Optional Desc As Boolean = True) As DataTable
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        Dim dt As New DataTable

        Dim c = Cls.RENMENO_SQL("select " & Fields, ByMain)
        prm.Add("Main", SqlDbType.Int, 1)

        Dim CMD As String = c & Where_Str & " order By " & Cls.Z_Name_PK & IIf(Desc, " Desc", "")
        If Get_Data_Table(frm, dt, CMD, prm.Params, True) = False Then Return Nothing
        Return dt
    End Function
#End Region

    ''' <summary>
    ''' Is_Send selects either the send table with ID_Send or the receive table with ID_RCV. Ex is
    ''' forwarded unchanged to Update_Record_By_PK.
    ''' </summary>
    Public Function Update_Record(frm As Form, Is_Send As Boolean, ID As Long, Ex As Boolean) As Boolean
        If Is_Send Then
            Dim CRV As New EMVC.Subs.Cls_SMS_Send
            Return Update_Record_By_PK(frm, CRV.Z_Name_Table, CRV.ID_Send.DB_Name, ID, "", "", Ex, False)
        Else
            Dim CRV As New EMVC.Subs.Cls_SMS_Recive
            Return Update_Record_By_PK(frm, CRV.Z_Name_Table, CRV.ID_RCV.DB_Name, ID, "", "", Ex, False)
        End If
    End Function

    ''' <summary>
    ''' Stores the tooltip kind Tip in the BGN column of a single send row, using the update text
    ''' from SQL_BGN.
    ''' </summary>
    Public Function Update_BGN(frm As Form, ID As Long, Tip As SMS.Zen_Noe_ToolTip) As Boolean
        Dim CRV As New EMVC.Subs.Cls_SMS_Send
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection

        CRV.BGN.Set_Param(prm, Tip)
        CRV.ID_Send.Set_Param(prm, ID)

        Return Exe_SQL(frm, CRV.SQL_BGN(), CommandType.Text, prm.Params, True, 0)
    End Function

    ''' <summary>
    ''' The only bound value is BGN set to Saving. Which rows are removed is decided entirely by
    ''' SQL_Delete_Tekrar.
    ''' </summary>
    Public Function Delete_Tekrar(frm As Form) As Boolean
        Dim CRV As New EMVC.Subs.Cls_SMS_Send
        Dim prm As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        CRV.BGN.Set_Param(prm, SMS_INT.SMS_Status_Delivery.Saving)

        Return Exe_SQL(frm, CRV.SQL_Delete_Tekrar(), CommandType.Text, prm.Params, True, 0)
    End Function


#End Region

#End Region

End Module
End Namespace
