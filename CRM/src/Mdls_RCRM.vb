Imports System.Data.SqlClient
Imports RALVELIN.SMS
Imports RALVELIN.Tools
Module Mdls_RCRM
    Public Color_Fori_0 As Color = Color.LightGray
    Public Color_Fori_1 As Color = Color.Green
    Public Color_Fori_2 As Color = System.Drawing.ColorTranslator.FromWin32(164)
    Public Color_Fori_3 As Color = Color.Red
    Public Pass_Atach As String = "CHANGE_ME"

    ''' <summary>
    ''' Returns False without writing anything when SQL_Erja(2) is empty. Otherwise it inserts one
    ''' C_Tamas_Erja row through parameters, logs an event for it, and returns True.
    ''' </summary>
    Public Function MDL_CRM_SAVE_Erja(ByVal Meform As Form, ByVal Code_IT As Long) As Boolean
        ' The call's referral (frm_C_Erja's SQL_Erja) is a C_Tamas_Erja row: Code_User is the user
        ' it is referred to (the desktop list and the event), Code_User_Tamas_Erja the one referring.
        If SQL_Erja(2) <> Nothing Then
            Dim Erja As New Cls_Tamas_Erja
            Dim Code_N As Long = E_Data_Max(Meform, Erja)
            Dim P As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
            With Erja
                .Code_C_Tamas_Erja.Set_Param(P, Code_N)
                .Date_C_Tamas_Erja.Set_Param(P, MeDate)
                .Code_SL_Note_Mozo.Set_Param(P, SQL_Erja(3))
                .Security_C_Tamas_Erja.Set_Param(P, SQL_Erja(4))
                .Fori_C_Tamas_Erja.Set_Param(P, SQL_Erja(5))
                .Matn_C_Tamas_Erja.Set_Param(P, SQL_Erja(6))
                .Code_User_Tamas_Erja.Set_Param(P, RALVELIN_User.z_User.Code_User)
                .Code_C_Tamas.Set_Param(P, Code_IT)
                ' A new referral starts with is_Read and BGS at 0 and Status at 1.
                .is_Read.Set_Param(P, 0)
                .BGS.Set_Param(P, 0)
                .Status.Set_Param(P, 1)
                .Code_User.Set_Param(P, SQL_Erja(2))
                .Code_Shobe.Set_Param(P, Mdls_Amval.Code_Shobe)
                .Save_Setting.Set_Param(P, Mdls_Amval.Save_Setting())
            End With
            ' On a failed insert the function returns before the event is saved, so no event
            ' refers to a row that was never written.
            If Not E_Data.ExecuteNonquery(Meform, Erja.Data_Save_SQL(0, Nothing), CommandType.Text, P.Params, True) Then Return False

            ' The event result is not checked, so the function still returns True once the insert
            ' has succeeded.
            Mdls_Event.Event_Save(Meform, Event_Class.Event_Type.ET_Tamas_Erja, Code_N)

            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Builds one INSERT for R_Gharar from the SQL_Gharar slots, runs it, then logs an event and
    ''' sends the appointment SMS. It returns False without writing when SQL_Gharar(2) is empty.
    ''' </summary>
    Public Function MDL_CRM_SAVE_Gharar(ByVal Meform As Form, ByVal Code_IT As Long) As Boolean
        Dim SQL As String = ""

        If SQL_Gharar(2) <> Nothing Then
            ' Slots 3 and 4 are combined into a Gregorian date and time, formatted as
            ' month/day/year with 24-hour time, and cast to datetime for Time_Gharar.
            Dim N_Date As String = Format(RALVELIN_Date.Mdl_Date_To_Miladi(SQL_Gharar(3), SQL_Gharar(4)), "M/d/yyyy HH:mm")
            Dim Code_N As Long
            Code_N = RALVELIN_Data.Max_Data(Meform, "R_Gharar", "Code_Gharar", 1)
            SQL = SQL & " INSERT INTO R_Gharar (Code_Gharar,Code_IT, Code_User, Date_Gharar, Time_Gharar, Security_Gharar, Fori_Gharar, Matn_Gharar, Makan_Gharar, ADD_Gharar, Code_CRM,Code_C_Proje,Code_User_S,Date_Gharar_S,Is_Read, BGN,BGS) VALUES ("
            SQL = SQL & Code_N
            ' Code_IT and SQL_Gharar(10) pass through Null_Save, while slots 2, 5, 6, 8 and 11 are
            ' appended as they stand. Every text slot has its single quotes doubled.
            SQL = SQL & "," & RALVELIN_Public.Null_Save(Code_IT)
            SQL = SQL & "," & SQL_Gharar(2)
            ' Date_Gharar keeps the original date text from slot 3, and Time_Gharar holds the
            ' converted datetime.
            SQL = SQL & ",'" & Replace(SQL_Gharar(3), "'", "''") & "'"
            SQL = SQL & ",cast('" & N_Date & "' as datetime)"
            SQL = SQL & "," & SQL_Gharar(5)
            SQL = SQL & "," & SQL_Gharar(6)
            SQL = SQL & ",'" & Replace(SQL_Gharar(7), "'", "''") & "'"
            SQL = SQL & "," & SQL_Gharar(8)
            SQL = SQL & ",'" & Replace(SQL_Gharar(9), "'", "''") & "'"
            SQL = SQL & "," & RALVELIN_Public.Null_Save(SQL_Gharar(10))
            SQL = SQL & "," & SQL_Gharar(11)
            ' The saving user and MeDate fill Code_User_S and Date_Gharar_S. The trailing
            ' constants set Is_Read 0, BGN 1 and BGS 1.
            SQL = SQL & "," & RALVELIN_User.z_User.Code_User
            SQL = SQL & ",'" & MeDate & "'"
            SQL = SQL & ",0,1,1)"

            If RALVELIN_Data.Sql_Command(Meform, SQL) = False Then Return False

            Mdls_Event.Event_Save(Meform, Event_Class.Event_Type.Gharar, Val(Code_N))

            ' Passing Is_Test as False means the SMS goes out only if the IS_SMS_Gharar switch is
            ' on.
            Mdl_SMS_Gharar(Meform, Code_N, False)

            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Writes a meeting header plus one R_Jalase_U row per user and one R_Jalase_C row per contact
    ''' as a single semicolon-joined batch. The batch runs inside a named transaction, after the
    ''' meeting's old E_Event and R_Jalase rows are deleted.
    ''' </summary>
    Public Function MDL_CRM_SAVE_Jalase(ByVal Meform As Form, ByVal Code_IT As Long, Optional TableCode As Long = 0) As Boolean
        Dim SQL As String = ""

        If SQL_Jalase(2) <> Nothing Then
            Dim Code_N As Long
            ' An edited meeting keeps its code: its old rows are deleted below before the insert.
            Code_N = If(TableCode > 0, TableCode, RALVELIN_Data.Max_Data(Meform, "R_Jalase", "Code_Jalase", 1))
            Dim N_Date As String = Format(RALVELIN_Date.Mdl_Date_To_Miladi(SQL_Jalase(3), SQL_Jalase(4)), "M/d/yyyy HH:mm")
            SQL = SQL & " INSERT INTO R_Jalase (Code_Jalase,Code_IT, Code_User, Date_Jalase, Time_Jalase, Security_Jalase, Fori_Jalase, Matn_Jalase, Makan_Jalase, ADD_Jalase, BGM_Jalase,Name_Jalase,Code_C_Proje,Date_Jalase_S,Code_User_S,Is_Read, BGN,BGS) VALUES ("
            SQL = SQL & Code_N
            SQL = SQL & "," & RALVELIN_Public.Null_Save(Code_IT)
            SQL = SQL & "," & SQL_Jalase(2)
            SQL = SQL & ",'" & Replace(SQL_Jalase(3), "'", "''") & "'"
            SQL = SQL & ",cast('" & N_Date & "' as datetime)"
            SQL = SQL & "," & SQL_Jalase(5)
            SQL = SQL & "," & SQL_Jalase(6)
            SQL = SQL & ",'" & Replace(SQL_Jalase(7), "'", "''") & "'"
            SQL = SQL & "," & SQL_Jalase(8)
            SQL = SQL & ",'" & Replace(SQL_Jalase(9), "'", "''") & "'"
            SQL = SQL & "," & SQL_Jalase(10)
            SQL = SQL & ",'" & Replace(SQL_Jalase(11), "'", "''") & "'"
            SQL = SQL & "," & SQL_Jalase(12)
            SQL = SQL & ",'" & MeDate & "'"
            SQL = SQL & "," & RALVELIN_User.z_User.Code_User
            SQL = SQL & ",0,1,1)"

            ' SQL_Jalase_DTL is read as rows with the user code in column 1 and quoted texts in
            ' columns 3 and 4. With zero rows, no user insert is appended.
            For i = 0 To SQL_Jalase_DTL.GetLength(0) - 1
                SQL = SQL & "; insert into R_Jalase_U (Code_Jalase, Code_User, Z_Jalase_U, Matn_Jalase_U, Is_Read,BGN) VALUES ("
                SQL = SQL & Code_N
                SQL = SQL & "," & SQL_Jalase_DTL(i, 1)
                SQL = SQL & ",'" & Replace(SQL_Jalase_DTL(i, 3), "'", "''") & "'"
                SQL = SQL & ",'" & Replace(SQL_Jalase_DTL(i, 4), "'", "''") & "'"
                SQL = SQL & ",0,1)"
            Next
            ' Same layout for SQL_Jalase_DTL2, with column 1 holding the contact code.
            For j = 0 To SQL_Jalase_DTL2.GetLength(0) - 1
                SQL = SQL & "; insert into R_Jalase_C (Code_Jalase, Code_CRM, Z_Jalase_C, Matn_Jalase_C,Is_Read, BGN) VALUES ("
                SQL = SQL & Code_N
                SQL = SQL & "," & SQL_Jalase_DTL2(j, 1)
                SQL = SQL & ",'" & Replace(SQL_Jalase_DTL2(j, 3), "'", "''") & "'"
                SQL = SQL & ",'" & Replace(SQL_Jalase_DTL2(j, 4), "'", "''") & "'"
                SQL = SQL & ",0,1)"
            Next

            If RALVELIN_Data.Begin_Transaction("JL" & ID_SYS_TMP) = True Then
                If RALVELIN_Data.Sql_Command(Meform, "Delete From E_Event Where Code_Jalase = " & TableCode) = False Then
                ElseIf RALVELIN_Data.Sql_Command(Meform, "Delete From R_Jalase Where Code_Jalase = " & TableCode) = False Then
                ElseIf RALVELIN_Data.Sql_Command(Meform, SQL) = False Then
                Else
                    ' The commit comes before the event and the SMS, so their outcome does not
                    ' change the return value.
                    RALVELIN_Data.Commit_Transaction("JL" & ID_SYS_TMP)
                    Mdls_Event.Event_Save(Meform, Event_Class.Event_Type.Jalase, Val(Code_N))

                    Mdl_SMS_Jalase(Meform, Code_N, False)

                    Return True
                End If
                RALVELIN_Data.RollBack_Transaction(Meform, "JL" & ID_SYS_TMP)
                Return False
            End If

            Return False
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Fills the appointment SMS template from the appointment and its contact, then either shows
    ''' the text (Is_Test) or sends it to the contact's mobile. Is_Test also bypasses the
    ''' IS_SMS_Gharar switch.
    ''' </summary>
    Public Sub Mdl_SMS_Gharar(ByVal Meform As Form, ByVal Code_Gharar As Long, ByVal Is_Test As Boolean)

        Dim Code_CRM As Long
        Dim F_Mobile As String = ""
        Dim F_Text_SMS As String = ""
        Dim IS_SMS As Integer
        Dim Data As New DataTable

        ' The template comes from the first column of the ID_CSS = 1 setting row, and IS_SMS
        ' receives the second column.
        F_Text_SMS = RALVELIN_Data.Find_Dual_Data(Meform, "Select SMS_Gharar,IS_SMS_Gharar From CRM_SMS_Setting Where ID_CSS = 1", IS_SMS)
        If IS_SMS = 0 And Is_Test = False Then Exit Sub

        If RALVELIN_Data.Open_Data(Meform, Data, "Select R_Gharar.Code_CRM,Mobile,Date_Gharar,Time_Gharar,Matn_Gharar,Makan_Gharar,ADD_Gharar,C_Contact.Add_CRM,Name_CRM + ' ' + Fame_CRM as Name_CRM,Onvan,dbo.Get_Name_User(R_Gharar.Code_User) as Name_User From R_Gharar Inner Join C_Contact On R_Gharar.Code_CRM = C_Contact.Code_CRM Where Code_Gharar= " & Code_Gharar, True) = False Then Exit Sub
        If Data.Rows.Count = 0 Then Exit Sub
        Code_CRM = Data.Rows(0)("Code_CRM")
        F_Mobile = Data.Rows(0)("Mobile").ToString
        ' A contact with an empty mobile gets no message.
        If F_Mobile = Nothing Then Exit Sub

        ' Each @…@ placeholder is replaced by a field of the row or by company data. Placeholders
        ' missing from the template are simply ignored.
        F_Text_SMS = Replace(F_Text_SMS, "@CODE@", Code_CRM)
        F_Text_SMS = Replace(F_Text_SMS, "@ONVAN@", Data.Rows(0)("Onvan"))
        F_Text_SMS = Replace(F_Text_SMS, "@NAME@", Data.Rows(0)("Name_CRM"))
        F_Text_SMS = Replace(F_Text_SMS, "@DATE@", Data.Rows(0)("Date_Gharar"))
        F_Text_SMS = Replace(F_Text_SMS, "@TIME@", Format(Data.Rows(0)("Time_Gharar"), "HH:mm"))
        F_Text_SMS = Replace(F_Text_SMS, "@MATN@", Data.Rows(0)("Matn_Gharar"))
        F_Text_SMS = Replace(F_Text_SMS, "@USER@", Data.Rows(0)("Name_User"))
        F_Text_SMS = Replace(F_Text_SMS, "@MYCO@", RALVELIN_Public.Company_Name)
        F_Text_SMS = Replace(F_Text_SMS, "@MYCODEC@", RALVELIN_Public.Company_Desc)
        ' Makan_Gharar chooses the @ADD@ source: 0 gives the company address, 1 the contact's
        ' address, and 2 the address stored on the appointment. Any other value leaves @ADD@ in
        ' the text.
        Select Case Val(Data.Rows(0)("Makan_Gharar"))
            Case 0
                F_Text_SMS = Replace(F_Text_SMS, "@ADD@", RALVELIN_Public.Company_ADD)
            Case 1
                F_Text_SMS = Replace(F_Text_SMS, "@ADD@", Data.Rows(0)("Add_CRM"))
            Case 2
                F_Text_SMS = Replace(F_Text_SMS, "@ADD@", Data.Rows(0)("ADD_Gharar"))
        End Select

        If Is_Test = True Then
            RALVELIN_Error.MDL_MsgBox(F_Text_SMS, RALVELIN_Error.Noe_Msgbox.Information)
        Else
            ' The appointment code is passed as the reference of the sent message.
            MdiMainForm.Z_SMS1.One_Send(Meform, MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Gharar), Code_Gharar, F_Mobile, F_Text_SMS, 0)
        End If

    End Sub
    Public Sub Mdl_SMS_Jalase(ByVal Meform As Form, ByVal Code_Jalase As Long, ByVal Is_Test As Boolean)

        Dim Code_CRM As Long
        Dim F_Mobile As String = ""
        Dim F_Text_SMS As String = ""
        Dim IS_SMS As Integer
        Dim Data As New DataTable

        F_Text_SMS = RALVELIN_Data.Find_Dual_Data(Meform, "Select SMS_Jalase,IS_SMS_Jalase From CRM_SMS_Setting Where ID_CSS = 1", IS_SMS)
        If IS_SMS = 0 And Is_Test = False Then Exit Sub
        If RALVELIN_Data.Open_Data(Meform, Data, "Select R_Jalase_C.Code_CRM,Mobile,Date_Jalase,Time_Jalase,Matn_Jalase,Makan_Jalase,ADD_Jalase,C_Contact.Add_CRM,Name_Jalase,Name_CRM + ' ' + Fame_CRM as Name_CRM,Onvan,dbo.Get_Name_User(R_Jalase.Code_User) as Name_User,Code_Jalase_C From R_Jalase Inner Join R_Jalase_C On R_Jalase.Code_Jalase = R_Jalase_C.Code_Jalase Inner Join C_Contact On R_Jalase_C.Code_CRM = C_Contact.Code_CRM Where R_Jalase.Code_Jalase = " & Code_Jalase, True) = False Then Exit Sub
        If Data.Rows.Count = 0 Then Exit Sub
        Dim F_Text_Template As String = F_Text_SMS
        For i = 0 To Data.Rows.Count - 1
            F_Text_SMS = F_Text_Template
            Code_CRM = Data.Rows(i)("Code_CRM")
            F_Mobile = Data.Rows(i)("Mobile").ToString
            ' Contacts without a mobile are skipped, and the loop goes on to the rest.
            If F_Mobile = Nothing Then Continue For

            F_Text_SMS = Replace(F_Text_SMS, "@CODE@", Code_CRM)
            F_Text_SMS = Replace(F_Text_SMS, "@ONVAN@", Data.Rows(i)("Onvan"))
            F_Text_SMS = Replace(F_Text_SMS, "@NAME@", Data.Rows(i)("Name_CRM"))
            F_Text_SMS = Replace(F_Text_SMS, "@DATE@", Data.Rows(i)("Date_Jalase"))
            F_Text_SMS = Replace(F_Text_SMS, "@TIME@", Format(Data.Rows(i)("Time_Jalase"), "HH:mm"))
            F_Text_SMS = Replace(F_Text_SMS, "@TITR@", Data.Rows(i)("Name_Jalase"))
            F_Text_SMS = Replace(F_Text_SMS, "@MATN@", Data.Rows(i)("Matn_Jalase"))
            F_Text_SMS = Replace(F_Text_SMS, "@USER@", Data.Rows(i)("Name_User"))
            F_Text_SMS = Replace(F_Text_SMS, "@MYCO@", RALVELIN_Public.Company_Name)
            F_Text_SMS = Replace(F_Text_SMS, "@MYCODEC@", RALVELIN_Public.Company_Desc)
            Select Case Val(Data.Rows(i)("Makan_Jalase"))
                Case 0
                    F_Text_SMS = Replace(F_Text_SMS, "@ADD@", RALVELIN_Public.Company_ADD)
                Case 1
                    F_Text_SMS = Replace(F_Text_SMS, "@ADD@", Data.Rows(i)("Add_CRM"))
                Case 2
                    F_Text_SMS = Replace(F_Text_SMS, "@ADD@", Data.Rows(i)("ADD_Jalase"))
            End Select

            If Is_Test = True Then
                RALVELIN_Error.MDL_MsgBox(F_Text_SMS, RALVELIN_Error.Noe_Msgbox.Information)
            Else
                ' Each message is tied to its Code_Jalase_C row rather than to the meeting code.
                MdiMainForm.Z_SMS1.One_Send(Meform, MDL_SMS_Set_List(Z_SH.Noe_RENMENO.zn_R_Jalase), Data.Rows(i)("Code_Jalase_C"), F_Mobile, F_Text_SMS, 0)
            End If

        Next
    End Sub
    ''' <summary>
    ''' Returns True and shows a message when a contact other than cCode_CRM already has this
    ''' mobile. It returns False when no other contact has it.
    ''' </summary>
    Public Function Mdl_Find_Mobile(ByVal Meform As Form, ByVal cMobile As String, ByVal cCode_CRM As Long) As Boolean
        Dim SName As String = ""
        Dim Code_CRM As Long
        ' Val yields 0 for empty input or input starting with a non-digit, so no query is run and
        ' the result is False.
        If Val(cMobile) = 0 Then Return False
        ' Find_Dual_Data returns the first column as the code and places the full name in SName.
        Code_CRM = RALVELIN_Data.Find_Dual_Data(Meform, "Select Code_CRM,Name_CRM +' ' + Fame_CRM From C_Contact Where Mobile = '" & Replace(cMobile, "'", "''") & "' AND Code_CRM <> " & cCode_CRM, SName)

        If Code_CRM <> Nothing Then
        Else
            Return False
        End If

        ' The message says this mobile is already stored under the given name and code.
        RALVELIN_Error.MDL_MsgBox("اين شماره همراه با نام " & SName & " و كد " & Code_CRM & " قبلا ذخيره شده است", RALVELIN_Error.Noe_Msgbox.Information)
        Return True

    End Function
    ''' <summary>
    ''' A positive Code_CRM returns the contact's Email. Zero or a negative value falls back to
    ''' Email_User of Code_User.
    ''' </summary>
    Public Function Mdl_Find_Email(ByVal Meform As Form, ByVal Code_CRM As Long, ByVal Code_User As Long) As String

        If Code_CRM > 0 Then
            Return RALVELIN_Data.Find_Data(Meform, "Select Email From C_Contact Where Code_CRM = " & Code_CRM)
        Else
            Return RALVELIN_Data.Find_Data(Meform, "Select Email_User From User_Setting Where Code_User = " & Code_User)
        End If

    End Function
    ''' <summary>Saves one attachment of an older form; Atach_Load_SQL (Mdls.vb) reads it back.</summary>
    Public Function Atach_Save_SQL(ByVal ID_Data As Long, ByVal Table As String, ByVal FileName As String, ByVal GetFile() As Byte, ByVal Noe_File As Z_Atach.Noe_Type) As Boolean
        Dim MyPass As String = ""
        ' When Pass_Atach is set, its encrypted form is written to ISK on every attachment row.
        If Pass_Atach <> Nothing Then MyPass = RALVELIN_Public.Mdl_EncryptStr(Pass_Atach, Encript_Pass)
        ' Table and ID_Data are concatenated into the text, while FileName and the bytes go in as
        ' parameters.
        Dim SQLStr As String = "insert into E_Atachment.dbo.E_Atach (ID_Soft,Table_Name,ID_Data,FileName,Data,NoeFile, ISK,DateFile) values (50,'" & Table & "'," & ID_Data & ",@Name, @Data," & Noe_File & ",'" & MyPass & "',getdate())"

        Dim insertCommand As New SqlCommand(SQLStr)
        insertCommand.Parameters.Add("@Name", SqlDbType.NVarChar).Value = FileName
        insertCommand.Parameters.Add("@Data", SqlDbType.Binary).Value = GetFile
        insertCommand.CommandType = CommandType.Text
        ' The shared connection is assigned but not opened here, so it must already be open for
        ' ExecuteNonQuery to run.
        insertCommand.Connection = RALVELIN_Data.Con

        Try
            insertCommand.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            RALVELIN_Error.Error_Box(ex)
            Return False
        Finally

        End Try
    End Function
    Public Sub MDL_K_Alert(ByVal Meform As Form)
        Dim uCampaing As New frm_K_Alert
        ' The form is shown modeless with Meform as its owner.
        uCampaing.Show(Meform)
    End Sub
    ''' <summary>
    ''' Reads a comma-separated list of user codes from CRM_Formula for ID = IS_Send, inserts one
    ''' row per code into Name_Table_TMP, and returns a label carrying the table's row count.
    ''' </summary>
    Public Function List_Ronevesht(ByVal Meform As Form, ByVal Name_Table_TMP As String, ByVal IS_Send As Integer) As String

        Dim Formula As String
        Formula = RALVELIN_Data.Find_Data(Meform, "Select Formula From CRM_Formula Where ID=" & IS_Send)
        ' When no formula is found, nothing is inserted and Nothing is returned.
        If Formula = Nothing Then Return Nothing
        ' For "3,7" two rows are inserted, with Code_User 3 and 7. A non-numeric entry becomes 0
        ' through Val.
        For i = 0 To Formula.Split(",").Length - 1
            RALVELIN_Data.Sql_Command(Meform, "Insert into " & Name_Table_TMP & " (Code_User,Matn_C_Andicator_Copy) Values (" & Val(Formula.Split(",")(i)) & ",'')")
        Next
        ' The count covers every row in the table, including rows that were there before this
        ' call.
        Return "رونوشتها (" & RALVELIN_Data.Find_Data(Meform, "Select Count(*) From " & Name_Table_TMP) & ")"
    End Function
End Module
