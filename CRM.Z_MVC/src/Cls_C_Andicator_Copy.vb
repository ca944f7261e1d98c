Imports RALVELIN.EMVC.EMVC
Public Class Cls_C_Andicator_Copy
    Inherits MVC_Classes

#Region "C_Andicator_Copy"

    Public Property Code_C_Andicator_Copy As New V_Object("Code_C_Andicator_Copy", "کد معیار", V_Object.DataType.Str, 0, True, V_Object.List_View_Type.Both)
    Public Property Code_C_Andicator_Recive As New V_Object("Code_C_Andicator_Recive", "کد معیار گیرنده", False, 121, V_Object.List_View_Type.Both, False)
    Public Property Code_C_Andicator_Send As New V_Object("Code_C_Andicator_Send", "کد معیار فرستنده", False, 120, V_Object.List_View_Type.Both, False)
    Public Property Matn_C_Andicator_Copy As New V_Object("Matn_C_Andicator_Copy", "متن معیار", V_Object.DataType.Memo_Str, 100, True, V_Object.List_View_Type.Detail_View_Only)

    Public Property Code_Contacts As New V_Object("Code_Contacts", "کد مشتری", False, 100, V_Object.List_View_Type.Detail_View_Only, False)
    Public Property Code_User As New V_Object("Code_User", "کد کاربر", False, 200, V_Object.List_View_Type.Detail_View_Only, False)

    Public Sub New()
        Z_Type = CType(122, Table_Type)
        Z_Caption = ""
        Z_Name_Table = "C_Andicator_Copy"
        Z_Name_PK = "Code_C_Andicator_Copy"
        Z_Name_Caption = ""
        Z_Name_Form = ""
        IS_Identity = True
    End Sub

    Function Event_SQL(Noe_Event As Integer, Name_Column As String) As String
        ' One row for each staff copy of letter @STID (Name_Column: the sent or received letter's
        ' column), in the column order of Cls_C_Event.Save_Event_SQL.
        Dim SQL = " Select " & Code_User.DB_Name & ", " & Noe_Event & ", " & Name_Column & ",0,1,@MeDate,GetDate()," & Matn_C_Andicator_Copy.DB_Name &
                " From " & Z_Name_Table &
            " Where " & Code_User.DB_Name & " > 0 AND " & Name_Column & " = @STID"
        Return SQL
    End Function
    Public Function RENMENO_Users() As String
        ' The staff copies in Z_Name_Table (the copy dialog's temporary table): key, the user's
        ' name and the note.
        Return " Select " & Code_C_Andicator_Copy.DB_Name_Cpation() & ", dbo.Get_Name_User(" & Code_User.DB_Name & ") AS [" & Code_User.Caption & "]" _
            & Matn_C_Andicator_Copy.DB_Name_Cpation(", ") _
            & " FROM " & Z_Name_Table & " Where " & Code_User.DB_Name & " > 0"
    End Function
    ''' <summary>
    ''' Same shape as RENMENO_Users but over contacts, so a change to one likely belongs in both.
    ''' </summary>
    Public Function RENMENO_Contact() As String
        Return " Select " & Code_C_Andicator_Copy.DB_Name_Cpation() _
            & ", (Select C.Name_Contacts + ' ' + IsNull(C.Fame_Contacts, '') From C_Contacts AS C Where C.Code_Contacts = T." & Code_Contacts.DB_Name & ") AS [" & Code_Contacts.Caption & "]" _
            & Matn_C_Andicator_Copy.DB_Name_Cpation(", ") _
            & " FROM " & Z_Name_Table & " AS T Where T." & Code_Contacts.DB_Name & " > 0"

    End Function
    Public Function Save_From_TMP(TMP_Ronevesht As String) As String
        ' Copies the rows of the temporary table TMP_Ronevesht into this table under the letter
        ' given by the parameters @Code_C_Andicator_Recive and @Code_C_Andicator_Send.
        Return "Insert Into " & Z_Name_Table & " (" & Code_C_Andicator_Recive.DB_Name & "," & Code_C_Andicator_Send.DB_Name & "," & Matn_C_Andicator_Copy.DB_Name & "," & Code_Contacts.DB_Name & "," & Code_User.DB_Name & ")" _
            & " Select @" & Code_C_Andicator_Recive.DB_Name & ",@" & Code_C_Andicator_Send.DB_Name & "," & Matn_C_Andicator_Copy.DB_Name & "," & Code_Contacts.DB_Name & "," & Code_User.DB_Name & " From " & TMP_Ronevesht
    End Function
#End Region
End Class
