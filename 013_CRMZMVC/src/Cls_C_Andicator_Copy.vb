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
        Dim SQL = " Insert into " & Code_User.DB_Name & ", " & Noe_Event & ", " & Name_Column &
            " from " & Matn_C_Andicator_Copy.DB_Name &
                " From " & Z_Name_Table &
                   " as " & Code_User.DB_Name &
            " Where " & Name_Column & " = @Code"
        Return SQL
    End Function
    Public Function RENMENO_Users() As String
        Return " Select " & Code_C_Andicator_Copy.DB_Name_Cpation() & Code_User.DB_Name_Cpation(", ") _
            & " FROM CRM.Users as " & Code_User.DB_Name _
             & " outer apply (Select " & Matn_C_Andicator_Copy.DB_Name_Cpation(", ") _
               & " From " & Z_Name_Table & " as " & Code_User.DB_Name & ")"
    End Function
    ''' <summary>
    ''' Same shape as RENMENO_Users but over contacts, so a change to one likely belongs in both.
    ''' </summary>
    Public Function RENMENO_Contact() As String
        Return " Select " & Code_C_Andicator_Copy.DB_Name_Cpation() & Code_Contacts.DB_Name_Cpation(", ") _
            & " FROM CRM.Contacts as " & Code_Contacts.DB_Name _
             & " outer apply (Select " & Matn_C_Andicator_Copy.DB_Name_Cpation(", ") _
               & " From " & Z_Name_Table & " as " & Code_Contacts.DB_Name & ")"

    End Function
    Public Function Save_From_TMP(TMP_Ronevesht As String) As String
        ' TMP_Ronevesht is appended as raw SQL after the column list, so it must yield exactly two
        ' columns, receiving code first and sending code second.
        Return "Insert Into " & Z_Name_Table & " (" & Code_C_Andicator_Recive.DB_Name & "," & Code_C_Andicator_Send.DB_Name & ") " & TMP_Ronevesht
    End Function
#End Region
End Class
