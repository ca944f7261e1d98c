''' <summary>
''' Describes one row of the C_Andicator_Send table as a set of V_Object column descriptors used
''' with the MVC_Classes base, and supplies a query that turns a stored row into event records. The
''' constructor builds every descriptor and sets the table, key and output settings. Event_SQL
''' depends on that setup: it takes the table name from Z_Name_Table and its columns from the
''' descriptors' DB_Name values. Renaming a descriptor or the table therefore changes the generated
''' SQL.
''' </summary>
Public Class Cls_C_Andicator_Send
    Inherits MVC_Classes


    '-----------------------------------------------
    Public Property Code_C_Andicator_Send As V_Object
    Public Property Date_SC As V_Object
    Public Property Foriat_SC As V_Object
    Public Property Security_SC As V_Object

    Public Property Code_Contacts As V_Object
    Public Property Code_SC_Dabir As V_Object
    Public Property Atf_SC As V_Object
    Public Property Peyro_SC As V_Object

    Public Property Code_User_SC As V_Object
    Public Property Code_User_SC2 As V_Object
    Public Property KeyMatn_SC As V_Object
    Public Property BGM As V_Object
    Public Property Code_SL_Mozo As V_Object
    Public Property Code_SL_Noe_Send As V_Object
    Public Property Level_U As V_Object

    Public Property Status As V_Object
    Public Property Code_User As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object

    '--------------------------------------------
    Public Sub New()
        ' Most descriptors use the overload that takes a DataType, a size (0 where the type needs
        ' none) and a list-view choice of Show, Hide or No_Show.
        Code_C_Andicator_Send = New V_Object("Code_C_Andicator_Send", "", V_Object.DataType.BigInt, 0, True, V_Object.List_View_Type.Show)
        Date_SC = New V_Object("Date_SC", "", V_Object.DataType.Date_Shamsi, 10, True, V_Object.List_View_Type.Show)
        Foriat_SC = New V_Object("Foriat_SC", "", V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Hide)
        Security_SC = New V_Object("Security_SC", "", V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Hide)
        ' Code_Contacts, the three Code_User fields and Code_Shobe use a second overload with no
        ' DataType but a number and a trailing flag. Only Code_Contacts and Code_User_SC2 pass
        ' True for that flag.
        Code_Contacts = New V_Object("Code_Contacts", "", True, 100, V_Object.List_View_Type.Hide, True)
        Code_SC_Dabir = New V_Object("Code_SC_Dabir", "", V_Object.DataType.NVarchar, 10, True, V_Object.List_View_Type.Show)
        Atf_SC = New V_Object("Atf_SC", "", V_Object.DataType.NVarchar, 10, True, V_Object.List_View_Type.Hide)
        Peyro_SC = New V_Object("Peyro_SC", "", V_Object.DataType.NVarchar, 10, True, V_Object.List_View_Type.Hide)
        Code_User_SC = New V_Object("Code_User_SC", "", True, 200, V_Object.List_View_Type.Hide, False)
        Code_User_SC2 = New V_Object("Code_User_SC2", "", True, 200, V_Object.List_View_Type.Hide, True)
        KeyMatn_SC = New V_Object("KeyMatn_SC", "", V_Object.DataType.NVarchar, 200, True, V_Object.List_View_Type.Show)
        BGM = New V_Object("BGM", "", V_Object.DataType.Int, 0, True, V_Object.List_View_Type.No_Show)
        ' Code_SL_Mozo and Code_SL_Noe_Send pass a Noe_Child value in place of the number and have
        ' no trailing flag.
        Code_SL_Mozo = New V_Object("Code_SL_Mozo", "", True, Noe_Child.SL_Mozo, V_Object.List_View_Type.Show)
        Code_SL_Noe_Send = New V_Object("Code_SL_Noe_Send", "", True, Noe_Child.SL_Noe_Send, V_Object.List_View_Type.Show)
        Level_U = New V_Object("Level_U", "", V_Object.DataType.Int, 0, True, V_Object.List_View_Type.No_Show)
        Status = New V_Object("Status", "", V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Hide)
        Code_User = New V_Object("Code_User", "", True, 200, V_Object.List_View_Type.Hide, False)
        Code_Shobe = New V_Object("Code_Shobe", "", True, 202, V_Object.List_View_Type.Hide, False)
        Date_Update = New V_Object("Date_Update", "", V_Object.DataType.DateTime, 0, True, V_Object.List_View_Type.Hide)
        Save_Setting = New V_Object("Save_Setting", "", V_Object.DataType.NVarchar, 50, True, V_Object.List_View_Type.Hide)
        Z_Type = Table_Type.C_Andicator_Send
        Z_Caption = ""
        ' The caption and form names are left empty here; Event_SQL builds its FROM clause from
        ' Z_Name_Table.
        Z_Name_Table = "C_Andicator_Send"
        Z_Name_PK = "Code_C_Andicator_Send"
        Z_Name_Caption = ""
        Z_Name_Form = ""
        ' Of the four IS_ flags, only IS_EMail and IS_Print are True for this table.
        IS_Identity = False
        IS_SMS = False
        IS_EMail = True
        IS_Print = True
    End Sub

    '--------------------------------------------
    Public Function Event_SQL(Noe_Event As Integer) As String
        ' One row for the requester and one for the signer of letter @STID, each carrying the
        ' event number and the letter's keywords, in the column order of Cls_C_Event.Save_Event_SQL.
        Dim Row As String = "," & Noe_Event & "," & Code_C_Andicator_Send.DB_Name & "," & Foriat_SC.DB_Name & ",1,@MeDate,GetDate()," & KeyMatn_SC.DB_Name &
            " From " & Z_Name_Table & " WHERE " & Code_C_Andicator_Send.DB_Name & " = @STID"
        ' Row starts with a comma so that it follows the user column in both selects. Union All
        ' keeps both rows even when Code_User_SC and Code_User_SC2 hold the same user. For
        ' Noe_Event = 5, each select yields the user, 5, the key, Foriat_SC, 1, @MeDate, GetDate()
        ' and KeyMatn_SC. The caller must bind @STID and @MeDate.
        Return " Select " & Code_User_SC.DB_Name & Row & " Union All Select " & Code_User_SC2.DB_Name & Row
    End Function

End Class
