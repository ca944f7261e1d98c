''' <summary>
''' Checks a user's code and password against the User_Setting table and loads that user's session
''' state into the shared RALVELIN_User object, then records user operations in User_Opr.
''' Mdl_UserCheck must succeed before logging is useful, because Amval_User_Log takes the user code
''' that Mdl_UserCheck stores in z_User.Code_User and writes nothing unless that code is above zero.
''' Mdl_TryUser ends the program.
''' </summary>
Module MdlUser
    ''' <summary>
    ''' Returns the default False when the query yields no table or no row, and in that case leaves
    ''' z_User unchanged.
    ''' </summary>
    Public Function Mdl_UserCheck(ByVal Meform As System.Windows.Forms.Form, ByVal zUser As Long, ByVal zPass As String, Optional ByVal Is_First As Boolean = True) As Boolean
        Dim Coding As String
        Dim Tb As DataSet
        Dim EN_H As String = Nothing
        Dim EN_M As String = Nothing
        Dim ss As Integer

        Dim LVU As String
        Dim PLW As String = Nothing
        LVU = Nothing
        Coding = Nothing
        Tb = New DataSet

        ' The password is compared in encrypted form, so the query matches the stored ID_S value
        ' rather than plain text. Single quotes in it are doubled before it goes into the SQL.
        Coding = RALVELIN_Public.Mdl_EncryptStr(zPass, Encript_Pass)

        RALVELIN_Data.Open_Data(Meform, Tb, "Select Code_User,Name_User,PLW,LVU,EN_H,EN_M From User_Setting Where Code_User =" & zUser & " And ID_S ='" & Replace(Coding, "'", "''") & "'", Nothing, "DB")
        If Tb.Tables.Count = 0 Then
            Exit Function
        End If

        If Tb.Tables(0).Rows.Count = 0 Then
            Exit Function
        Else
            With Tb.Tables(0)

                RALVELIN_User.z_User.Code_User = .Rows(0).Item("Code_User").ToString
                RALVELIN_User.z_User.Pass_User = zPass
                RALVELIN_User.z_User.Name_User = .Rows(0).Item("Name_User").ToString


                EN_H = RALVELIN_Public.Mdl_DecryptStr(.Rows(0).Item("EN_H").ToString, Encript_Level).Trim
                EN_M = RALVELIN_Public.Mdl_DecryptStr(.Rows(0).Item("EN_M").ToString, Encript_Level).Trim
                PLW = RALVELIN_Public.Mdl_DecryptStr(.Rows(0).Item("PLW").ToString, Encript_Level).Trim

                LVU = .Rows(0).Item("LVU").ToString
            End With

            ' Resets SC_ZObU to one element so that a user with no decrypted entries keeps nothing
            ' from a previous login.
            ReDim RALVELIN_User.SC_ZObU(0)
            ss = EN_H.Length + EN_M.Length + PLW.Length
            If ss > 0 Then
                ReDim RALVELIN_User.SC_ZObU(ss)
                ' Split builds the array that is finally kept. For example, EN_H "a b", EN_M "c"
                ' and PLW "" give {"a","b","c",""}, with a trailing empty entry.
                RALVELIN_User.SC_ZObU = Split(EN_H & " " & EN_M & " " & PLW, " ")
            End If

            RALVELIN_User.z_User.User_Delete = RALVELIN_User.Mdl_User_FormS("User_Delete", False)
            RALVELIN_User.z_User.User_BGN = RALVELIN_User.Mdl_User_FormS("User_BGN", False)
            RALVELIN_User.z_User.User_Edit = RALVELIN_User.Mdl_User_FormS("User_Edit", False)
            RALVELIN_User.z_User.User_New = RALVELIN_User.Mdl_User_FormS("User_New", False)
            RALVELIN_User.z_User.User_Short = RALVELIN_User.Mdl_User_FormS("User_Short", False)
            RALVELIN_User.z_User.User_SMS = RALVELIN_User.Mdl_User_FormS("User_SMS", False)
            RALVELIN_User.z_User.User_SMS_Timer = RALVELIN_User.Mdl_User_FormS("User_SMS_Timer", False)
            RALVELIN_User.z_User.User_Report = RALVELIN_User.Mdl_User_FormS("User_Report", False)
            RALVELIN_User.z_User.User_Report_Edit = RALVELIN_User.Mdl_User_FormS("User_Report_Edit", False)
            RALVELIN_User.z_User.User_Report_Save = RALVELIN_User.Mdl_User_FormS("User_Report_Save", False)
            ' The level is decrypted with the same key used for EN_H, EN_M and PLW.
            RALVELIN_User.z_User.Level_User = RALVELIN_Public.Mdl_DecryptStr(LVU, Encript_Level)
            ' The login is logged only after every session field has been set.
            RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Login, Nothing, Nothing)
            Mdl_UserCheck = True
        End If
    End Function

    ''' <summary>
    ''' End stops the whole application at once, without closing the forms in the usual way.
    ''' </summary>
    Public Sub Mdl_TryUser()

        End

    End Sub

    Public Sub Amval_User_Log(ByVal Noe As RALVELIN.Public.User.ZS_User_Log, ByVal cCode As String, ByVal Description As String)
        Dim mHand As Long = RALVELIN_User.z_User.Code_User
        ' Noe goes in as its numeric enum value. cCode and Description are quoted strings with
        ' their single quotes doubled.
        Dim mSQL As String = "INSERT INTO User_Opr (Code_User, DTF, Name_Com,Code_SU,Matn_SU ,Noe_SU) VALUES (" & mHand & ",'" & RALVELIN_Date.Mdl_Date_Load(Now) & "','" & My.Computer.Name & "','" & Replace(cCode, "'", "''") & "','" & Replace(Description, "'", "''") & "'," & Noe & ")"
        ' Nothing is written while no user is loaded, meaning Code_User is zero or less.
        If mHand > 0 Then
            RALVELIN_Data.Sql_Command(Nothing, mSQL, True, "", Nothing)
        End If
    End Sub
End Module
