Imports CRM.Z_MVC
Imports RALVELIN.Data
Imports RALVELIN.EMVC
Imports RALVELIN.EMVC.Subs
Imports Xunit

''' <summary>The SQL the record classes (EMVC) build for the forms: save, list, search and load.</summary>
Public Class EmvcTests

    <Fact>
    Public Sub Insert_Leaves_Out_An_Identity_Key_And_Keeps_Any_Other()
        Dim SQL As String = New Cls_C_Meeting().Data_Save_SQL()
        Assert.StartsWith("INSERT INTO MA_C_Meeting ([Date_C_Meeting], [Time_1]", SQL)
        Assert.DoesNotContain("Code_C_Meeting", SQL)
        Assert.Contains("@Matn_C_Meeting, @Code_SL_Meeting", SQL)
        ' Date_Update is stamped by the server, so the forms need not send it.
        Assert.EndsWith("@Code_Shobe, GETDATE(), @Save_Setting)", SQL)
        ' User_Setting's key is typed in, so it is inserted like any column.
        Assert.StartsWith("INSERT INTO User_Setting ([Code_User], [Name_User]", New Cls_User_Setting().Data_Save_SQL(0, Nothing))
    End Sub

    <Fact>
    Public Sub Update_Keys_On_STID_Or_On_The_Key_Parameter()
        Dim SQL As String = New Cls_C_Meeting().Data_Save_SQL(7, Nothing)
        Assert.StartsWith("UPDATE MA_C_Meeting SET [Date_C_Meeting] = @Date_C_Meeting, ", SQL)
        Assert.EndsWith(", [Date_Update] = GETDATE(), [Save_Setting] = @Save_Setting WHERE [Code_C_Meeting] = @STID", SQL)
        Assert.EndsWith("WHERE [ID_S_Monasebat] = @ID_S_Monasebat", New CLs_S_Monasebat().Data_Save_SQL(7, Nothing, False))
        ' Each column's parameter carries its name, type and length.
        Dim P As New Databank.RALVELIN_ParametrCollection
        Call New Cls_C_Meeting().Matn_C_Meeting.Set_Param(P, "متن")
        Assert.Equal("@Matn_C_Meeting", P.Params(0).ParametrName)
        Assert.Equal(SqlDbType.NVarChar, P.Params(0).DataType)
        Assert.Equal(200, P.Params(0).Size)
    End Sub

    <Fact>
    Public Sub List_Shows_Listed_Columns_With_The_Text_Of_Their_Keys()
        Dim SQL As String = New Cls_SMS_Send().RENMENO_SQL(" TOP 50 ")
        Assert.StartsWith("SELECT TOP 50 Tbl_SMS_Send.[ID_Send] AS [شناسه], ", SQL)
        ' A key into another record class shows that record's caption column.
        Assert.Contains("Tbl_SMS_Send.[Code_IPn] AS [کد پیام شاسی], (SELECT TOP 1 R.[Name_____Namad] FROM SMS_Panel R WHERE R.[Code_Namad] = Tbl_SMS_Send.[Code_IPn]) AS [عنوان کد پیام شاسی]", SQL)
        ' Columns kept to the form (List_View_Type.Create) stay out of the list.
        Assert.DoesNotContain("Time_Send", SQL)
        Assert.EndsWith(" FROM Tbl_SMS_Send WHERE Tbl_SMS_Send.[ID_Send] > 0", SQL)
        ' A key into a pick list shows the list's text.
        Assert.Contains("dbo.Get_Child( MA_C_Meeting.[Code_SL_Meeting]) AS [عنوان Status View]", New Cls_C_Meeting().RENMENO_SQL())
    End Sub

    <Fact>
    Public Sub List_Filters_Take_Options_Search_And_A_Temp_Table()
        Dim Cls As New Cls_C_Meeting
        Cls.Z_SQL_Option = " AND MA_C_Meeting.BGM = 1"
        Dim SQL As String = Cls.RENMENO_SQL(Nothing, False, "TIME_1,CODE_CAMPAIGN")
        Assert.DoesNotContain("[Time_1]", SQL)
        Assert.DoesNotContain("[Code_Campaign]", SQL)
        Assert.EndsWith("WHERE MA_C_Meeting.[Code_C_Meeting] > 0 AND MA_C_Meeting.BGM = 1", SQL)
        Dim T As SqlDbType
        Assert.Equal(" AND MA_C_Meeting.[Matn_C_Meeting] LIKE @STID", Cls.Find_SQL("Subject", T))
        Assert.Equal(SqlDbType.VarChar, T)
        Assert.Equal(" AND MA_C_Meeting.[Code_Contacts] = @STID", Cls.Find_SQL("Code Company", T))
        Assert.Equal(SqlDbType.Int, T)
        ' Detail forms list a temp copy by swapping the table name after a space.
        Assert.DoesNotContain("MA_C_Meeting", Cls.RENMENO_SQL().Replace(" " & Cls.Z_Name_Table, " #TMP"))
        ' Occasions are filtered on a bound date and type.
        Assert.Equal(" AND [Date_S_Monasebat] = @Date_S_Monasebat AND [Noe_S_Monasebat] = @Noe_S_Monasebat", New CLs_S_Monasebat().Get_Monasebat())
    End Sub

    <Fact>
    Public Sub Report_Prints_A_Payment_Amount_In_Words()
        Assert.Contains("dbo.Fun_Convert_Number_To_Alphabet(Price_F_Pardakht) AS ", New Cls_F_N_Pardakht().RENMENO_Report())
    End Sub

    <Fact>
    Public Sub Load_Fills_Values_From_The_First_Row()
        Dim DT As New DataTable
        DT.Columns.Add("Code_C_Meeting", GetType(Integer))
        DT.Columns.Add("Matn_C_Meeting", GetType(String))
        DT.Columns.Add("Code_Campaign", GetType(Integer))
        DT.Rows.Add(12, "جلسه", DBNull.Value)
        DT.Rows.Add(13, "دیگر", 4)
        Dim Cls As New Cls_C_Meeting
        Cls.Load_From_DB(DT)
        Assert.Equal(12, Cls.Code_C_Meeting.Value)
        Assert.Equal("جلسه", Cls.Matn_C_Meeting.Value)
        Assert.Null(Cls.Code_Campaign.Value_NotNull)
        ' Columns the row does not hold keep their value.
        Assert.Null(Cls.Date_C_Meeting.Value)
        Assert.StartsWith("SELECT [Code_C_Meeting], [Date_C_Meeting], [Time_1],", Cls.Select_SQL)
    End Sub

    <Fact>
    Public Sub Required_Check_Names_The_Empty_Caption()
        Dim Cls As New CLs_S_Monasebat
        Dim Msg As String = Nothing
        For Each O In Cls.List_Objects
            O.Value = 1
        Next
        Assert.True(Cls.S_Data(Msg))
        Cls.Matn_S_Monasebat.Value = " "
        Assert.False(Cls.S_Data(Msg))
        Assert.Contains("Matn", Msg)
    End Sub

End Class
