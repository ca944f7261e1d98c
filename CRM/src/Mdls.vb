' Stores and loads file attachments for a record, checks for duplicate contact mobiles, looks up
' emails, and writes per-user event rows. Atach_Save_SQL replaces a record's attachments wholesale
' and Atach_Load_SQL reads them back; both key rows by ID_Soft 50, table name and record id. They
' share Encript_Atach and Encript_Pass, so the key stored encrypted in ISK can be decrypted on
' load. Event_Save builds one statement: the Save_Event_SQL prefix followed by SELECT rows joined
' with Union All. MDL_Event_Load and MDL_Paraf hand events to their forms.
Imports RALVELIN.Data.Databank
Imports CRM.Z_MVC
Imports RALVELIN.EMVC
Imports RALVELIN.Public
Imports RALVELIN.Tools
Imports RALVELIN.Error

Module Mdls_Andikator
    ''' <summary>
    ''' Delete-then-insert keeps exactly the passed collection as the record's attachments. There is
    ''' no transaction here, so a failed insert returns False after the delete and any earlier
    ''' inserts have already run. An empty collection just clears the record's attachments and
    ''' returns True.
    ''' </summary>
    Public Function Atach_Save_SQL(ByVal Meform As Form, ByVal ID_Data As Long, ByVal Table As String, ByVal File_Atachs As File_Atachs_Coll, ByVal TableCode As Long) As Boolean
        'Save Atachs in SQL
        Dim ISK As String = ""
        ' VB compares a Nothing string as equal to "", so an empty Encript_Atach also leaves ISK
        ' as "". Atach_Load_SQL relies on that empty ISK to pass an empty password to UnZipByte.
        If Encript_Atach <> Nothing Then ISK = E_Public.Mdl_EncryptStr(Encript_Atach, Encript_Pass)
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@ID_Soft", SqlDbType.SmallInt, 50)
        Params.Add("@Table_Name", SqlDbType.VarChar, Table)
        Params.Add("@ID_Data", SqlDbType.Int, ID_Data)
        If E_Data.ExecuteNonquery(Meform, "Delete from E_Atachment.dbo.E_Atach Where ID_Soft = @ID_Soft AND Table_Name = @Table_Name  AND ID_Data= @ID_Data", CommandType.Text, Params.Params) = False Then Return False
        ' One insert text is reused for every file; only the parameter collection is rebuilt each
        ' pass.
        Dim Strsql = "insert into E_Atachment.dbo.E_Atach (ID_Soft,Table_Name,ID_Data,FileName,Data,NoeFile, ISK,DateFile) values (@ID_Soft,@Table_Name,@ID_Data,@FileName,@Data,@NoeFile, @ISK,@DateFile)"
        For Each File_Atach In File_Atachs
            Params = New RALVELIN_ParametrCollection
            Params.Add("@ID_Soft", SqlDbType.SmallInt, 50)
            Params.Add("@Table_Name", SqlDbType.VarChar, Table)
            Params.Add("@ID_Data", SqlDbType.Int, ID_Data)
            Params.Add("@FileName", SqlDbType.NVarChar, File_Atach.FileName)
            ' The same Encript_Atach passed to ZipByte is what ISK stores encrypted, so the loader
            ' can recover it.
            Params.Add("@Data", SqlDbType.VarBinary, File_Atach.ZipByte(Encript_Atach))
            Params.Add("@NoeFile", SqlDbType.TinyInt, File_Atach.FileType)
            Params.Add("@ISK", SqlDbType.VarChar, ISK)
            Params.Add("@DateFile", SqlDbType.SmallDateTime, Now())
            If E_Data.ExecuteNonquery(Meform, Strsql, CommandType.Text, Params.Params) = False Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns Nothing both when the query fails and when the record has no attachments, so callers
    ''' must check for Nothing before indexing. The wait message is removed on each of these exits.
    ''' </summary>
    Public Function Atach_Load_SQL(ByVal MeForm As Form, ByVal ID_Data As Long, ByVal Table As String) As Z_Atach.File_Atach()
        Dim dt As New DataTable
        E_Public.Mdl_Wait(MeForm, "لطفا چند لحظه صبر كنيد...")
        Dim Params As New RALVELIN_ParametrCollection
        Params.Add("@ID_Soft", SqlDbType.SmallInt, 50)
        Params.Add("@Table_Name", SqlDbType.VarChar, Table)
        Params.Add("@ID_Data", SqlDbType.Int, ID_Data)
        If E_Data.Open_Data(Nothing, dt, "Select ID_Atach,FileName,Len(Data) as FileSize,Data, NoeFile, DateFile, ISK 
            From E_Atachment.dbo.E_Atach Where ID_Soft=@ID_Soft AND Table_Name=@Table_Name AND ID_Data=@ID_Data", Params.Params) = False Then
            E_Public.Mdl_Wait_Remove(MeForm)
            Return Nothing
        End If
        If dt.Rows.Count = 0 Then
            E_Public.Mdl_Wait_Remove(MeForm)
            Return Nothing
        End If
        Dim File_Atachs(dt.Rows.Count - 1) As Z_Atach.File_Atach
        For I = 0 To dt.Rows.Count - 1
            Dim RPC = CType(dt.Rows(I)("Data"), Byte())
            File_Atachs(I).FileName = dt.Rows(I)("FileName")

            ' FilePath receives the row's ID_Atach, not a disk path; IS_SQL_Saves marks the entry
            ' as coming from the database.
            File_Atachs(I).FilePath = dt.Rows(I)("ID_Atach")
            File_Atachs(I).FileType = dt.Rows(I)("NoeFile")
            File_Atachs(I).IS_SQL_Saves = True
            ' A non-empty ISK is decrypted with Encript_Pass, reversing the encryption done on
            ' save. An empty ISK is passed through as "".
            Dim Str_Password As String = dt.Rows(I)("ISK").ToString
            If Str_Password <> "" Then
                Str_Password = E_Public.Mdl_DecryptStr(Str_Password, Encript_Pass)
            End If
            File_Atachs(I).UnZipByte(RPC, Str_Password)
        Next
        E_Public.Mdl_Wait_Remove(MeForm)
        Return File_Atachs
    End Function

    ''' <summary>
    ''' Returns True only after showing a message that another contact (Code_TC different from
    ''' cCode_TC) already has this mobile. Excluding cCode_TC lets a contact be re-saved with its
    ''' own number.
    ''' </summary>
    Public Function Mdl_Find_Mobile(ByVal Meform As Form, ByVal cMobile As String, ByVal cCode_TC As Long) As Boolean
        Dim params As New RALVELIN_ParametrCollection
        params.Add("@Code_TC", SqlDbType.Int, cCode_TC)
        params.Add("@Mobile", SqlDbType.VarChar, cMobile)
        Dim Name As String = ""
        ' A mobile whose Val is 0, including "" or non-numeric text, skips the lookup; Nothing
        ' converts to False for this Boolean result.
        If Val(cMobile) = 0 Then Return Nothing
        ' Find_Dual_Data_Param returns the first selected column (Code_TC) and fills Name with the
        ' second, the full name.
        Dim CodeMas As Long = E_Data.Find_Dual_Data_Param(Meform, params.Params, "Select Code_TC,Name_CRM +' ' + Fame_CRM From T_Contact Where Mobile =@Mobile AND Code_TC <> @Code_TC ", Name)
        ' For a Long, Nothing is 0, so no match (code 0) means no duplicate.
        If CodeMas = Nothing Then Return False
        E_Error.MDL_MsgBox("اين شماره همراه با نام " & Name & " و كد " & CodeMas & " قبلا ذخيره شده است")
        Return True
    End Function


    Public Function Mdl_Find_Email(ByVal Meform As Form, ByVal Code_TC As Long, ByVal Code_User As Long) As String
        ' A positive Code_TC reads the contact's Email; otherwise the Email_User of the user
        ' Code_User is returned.
        If Code_TC > 0 Then
            Return E_Data.Find_Data(Meform, "Select Email From T_Contact Where Code_TC = " & Code_TC)
        Else
            Return E_Data.Find_Data(Meform, "Select Email_User From S_User_Setting Where Code_User = " & Code_User)
        End If
    End Function

End Module

Public Class Event_Class
    ''' <summary>
    ''' The alias members AN_Recive and AN_Send have the same values as ET_AN_Recive and ET_AN_Send,
    ''' so Event_Save's Case branches handle them too.
    ''' </summary>
    Enum Event_Type
        ET_Note = 8
        ET_SMS_Recive = 10
        ET_SMS_Send = 11
        ET_Email_Recive = 20
        ET_AN_Recive = 30
        ET_AN_Recive_Copy = 31
        ET_AN_Send = 35
        ET_AN_Send_Copy = 37
        ET_Paraf = 50
        ET_Tamas_Erja = 51
        ET_Tamas = 52
        ' The names the older letter forms (frm_AN_Send, Frm_AN_Recive) give the same events.
        AN_Recive = ET_AN_Recive
        AN_Send = ET_AN_Send
        ' Types of the older event register that the legacy contract, meeting, minutes, support and
        ' note forms (R_Gharar, R_Jalase, R_S_Jalase, S_Support, R_Note) raise. Tbl_C_Event has no
        ' column for these sources, so Event_Save records none of them and returns False.
        Gharar = 60
        Jalase = 61
        Jalase_Paper = 62
        Support = 63
        Note = 64
    End Enum

End Class

Module Mdls_Event
    Public Event_Top_Form As Long
    Public Function Event_Save(ByVal Meform As Form, ByVal Noe_Event As Event_Class.Event_Type, ByVal Code_Event As Long) As Boolean
        Dim C_Event As New Cls_C_Event
        Dim Name_PK As String = Nothing
        Dim SQL_Params As String = Nothing
        Select Case Noe_Event

            Case Event_Class.Event_Type.ET_SMS_Recive
                Dim SMS_Copy As String = Nothing
                ' Users gets the first column, SMS_Copy (a comma list of user codes), while the
                ' variable SMS_Copy receives the first 150 characters of the message text.
                Dim Users As String = E_Data.Find_Dual_Data(Meform, "Select SMS_Copy,left(Matn_Rcv,150) From SMS_Recive Where ID_RCV =" & Code_Event, SMS_Copy)
                If Users <> Nothing Then
                    Dim Arr_User() As String = Users.Split(",")
                    For J = 0 To Arr_User.Length - 1
                        ' Each listed code is kept only if a matching S_User_Setting row exists;
                        ' Val turns a non-numeric entry into 0.
                        If E_Data.Find_Data(Meform, "Select Code_User From S_User_Setting Where Code_User =" & Val(Arr_User(J))) <> Nothing Then
                            ' Each row supplies user, event type, event code, the constants 0 and
                            ' 1, @MeDate, the server time and the text. Doubling single quotes
                            ' keeps the text a valid SQL literal.
                            SQL_Params = SQL_Params & " Union All Select " & Val(Arr_User(J)) & "," & Noe_Event & "," &
                                Code_Event & ",0,1,@MeDate,Getdate(),'" & Replace(SMS_Copy, "'", "''") & "'"
                        End If
                    Next
                    ' Mid from position 11 drops the leading " Union All" (10 characters). For
                    ' example, " Union All Select 3,10,..." becomes " Select 3,10,...", so the
                    ' first SELECT follows the insert prefix directly.
                    If SQL_Params <> Nothing Then SQL_Params = Mid(SQL_Params, 11)
                End If
                Name_PK = "ID_RCV"
            Case Event_Class.Event_Type.ET_SMS_Send
                Dim SMS_Copy As String = Nothing
                ' Same pattern as SMS_Recive, reading the sent message's copy list and text.
                Dim Users As String = E_Data.Find_Dual_Data(Meform, "Select SMS_Copy,left(Matn_Send,150) From SMS_Send Where ID_Send =" & Code_Event, SMS_Copy)
                If Users <> Nothing Then
                    Dim Arr_User() As String = Users.Split(",")
                    For J = 0 To Arr_User.Length - 1
                        If E_Data.Find_Data(Meform, "Select Code_User From S_User_Setting Where Code_User =" & Val(Arr_User(J))) <> Nothing Then
                            SQL_Params = SQL_Params & " Union All Select " & Val(Arr_User(J)) & "," & Noe_Event & "," &
                                Code_Event & ",0,1,@MeDate,Getdate(),'" & Replace(SMS_Copy, "'", "''") & "'"
                        End If
                    Next
                    If SQL_Params <> Nothing Then SQL_Params = Mid(SQL_Params, 11)
                End If
                Name_PK = "ID_Send"

            Case Event_Class.Event_Type.ET_Email_Recive
                Dim Mail_Copy As String = Nothing

                ' Same pattern again: Mail_Copy receives the subject's first 150 characters and
                ' Users the copy list.
                Dim Users As String = E_Data.Find_Dual_Data(Meform, "Select Mail_Copy,left(Subject_Mail,150) From Email_Recive Where Code_Mail =" & Code_Event, Mail_Copy)
                If Users <> Nothing Then
                    Dim Arr_User() As String = Users.Split(",")
                    For J = 0 To Arr_User.Length - 1
                        If E_Data.Find_Data(Meform, "Select Code_User From S_User_Setting Where Code_User =" & Val(Arr_User(J))) <> Nothing Then
                            SQL_Params = SQL_Params & " Union All Select " & Val(Arr_User(J)) & "," & Noe_Event & "," &
                                Code_Event & ",0,1,@MeDate,Getdate(),'" & Replace(Mail_Copy, "'", "''") & "'"
                        End If
                    Next
                    If SQL_Params <> Nothing Then SQL_Params = Mid(SQL_Params, 11)
                End If
                Name_PK = "Code_Mail"
            Case Event_Class.Event_Type.ET_AN_Recive

                Dim AN_Recive As New Cls_C_Andicator_Recive
                ' Rows for the letter itself and for its copies are merged with Union All. The
                ' copy class gets the receive table's DB_Name so its rows refer to the right
                ' source.
                SQL_Params = AN_Recive.Event_SQL(Noe_Event)
                Dim AN_Recive_Copy As New Cls_C_Andicator_Copy
                SQL_Params = SQL_Params & " Union All " & AN_Recive_Copy.Event_SQL(Noe_Event, AN_Recive_Copy.Code_C_Andicator_Recive.DB_Name)
                ' Name_PK comes from the main letter class, not the copy class, because it names
                ' the primary key passed to Save_Event_SQL.
                Name_PK = AN_Recive.Z_Name_PK

            Case Event_Class.Event_Type.ET_AN_Send
                Dim AN_Send As New Cls_C_Andicator_Send
                SQL_Params = AN_Send.Event_SQL(Noe_Event)
                Dim AN_Send_Copy As New Cls_C_Andicator_Copy
                SQL_Params = SQL_Params & " Union All " & AN_Send_Copy.Event_SQL(Noe_Event, AN_Send_Copy.Code_C_Andicator_Send.DB_Name)
                Name_PK = AN_Send.Z_Name_PK

            Case Event_Class.Event_Type.ET_Note
                Dim Notes As New Cls_Notes
                SQL_Params = Notes.Event_SQL(Noe_Event)
                Name_PK = Notes.Z_Name_PK
            Case Event_Class.Event_Type.ET_Paraf
                Dim Parafs As New Cls_Paraf
                SQL_Params = Parafs.Event_SQL(Noe_Event)
                Name_PK = Parafs.Z_Name_PK
            Case Event_Class.Event_Type.ET_Tamas_Erja
                Dim Tamas_Erjas As New Cls_Tamas_Erja
                SQL_Params = Tamas_Erjas.Event_SQL(Noe_Event)
                Name_PK = Tamas_Erjas.Z_Name_PK

        End Select

        ' Types without a Case (ET_AN_Recive_Copy, ET_AN_Send_Copy, ET_Tamas and the older register's
        ' Gharar, Jalase, Jalase_Paper, Support, Note), or a record with no
        ' valid users, leave SQL_Params empty and return False.
        If SQL_Params <> Nothing Then
            Dim params As New RALVELIN_ParametrCollection
            params.Add("@STID", SqlDbType.Int, Code_Event)
            params.Add("@MeDate", SqlDbType.VarChar, MdlsDate.MeDate)
            ' @STID binds Code_Event for the prefix, and @MeDate is the date the per-user rows
            ' reference.
            If E_Data.ExecuteNonquery(Meform, C_Event.Save_Event_SQL(Name_PK) & SQL_Params, CommandType.Text, params.Params, True) = True Then Return True
        End If
        Return False
    End Function

    
    Public Sub MDL_Event_Load(ByVal Meform As Form)
        Dim C_Event As New Cls_C_Event
        ' Rows are looked up for the logged-in user; a Nothing table ends the sub.
        Dim Events_DT As DataTable = C_Event.Find_New_Events(Meform, E_User.z_User.Code_User)
        If Events_DT Is Nothing Then Exit Sub
        Try
            For I = 0 To Events_DT.Rows.Count - 1
                ' Val of the first column is passed to a new frm_E_Event_Show for each row;
                ' nothing else is called on the form in this loop.
                Dim frm As New frm_E_Event_Show(Val(Events_DT.Rows(I).Item(0)))
            Next
        Catch ex As Exception
            ' Any exception in the loop stops the remaining rows and is reported against Meform.
            E_Error.Error_Box(ex, Meform)
        End Try
    End Sub

    Public Function MDL_Paraf(ByVal Meform As Form, ByVal Noe_P As Event_Class.Event_Type, ByVal Code_Event As Long) As Boolean
        Dim frm As New frm_C_Paraf(Noe_P, Code_Event)
        ' The dialog is modal and owned by Meform; only DialogResult.Yes counts as success, and
        ' every other result returns False.
        If frm.ShowDialog(Meform) = DialogResult.Yes Then
            Return True
        Else
            Return False
        End If

    End Function

End Module
