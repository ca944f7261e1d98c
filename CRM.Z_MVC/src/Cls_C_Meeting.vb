' Describes a meeting record stored in the MA_C_Meeting table for the MVC_Classes framework. Each
' property is a V_Object column descriptor built in the constructor from a field-name constant, a
' display caption and type and size settings. The constructor also sets the table name, primary
' key, caption field and form name. RENMENO_Notes then uses the key and contact descriptors to
' build a WHERE clause that selects every meeting for one contact.
Imports System.Data.SqlClient
Imports RALVELIN.EMVC
Imports RALVELIN.EMVC.EMVC
Imports CRM.Z_MVC.SClass_SQL.SQL
Public Class Cls_C_Meeting
        Inherits MVC_Classes

    Public Property Code_C_Meeting As V_Object
    Public Property Date_C_Meeting As V_Object
    Public Property Time_1 As V_Object
    Public Property Time_2 As V_Object
    Public Property Code_User_Meeting As V_Object
    Public Property Code_Contacts As V_Object
    ''' <summary>
    ''' Not a stored column: its source is a SQL subquery that looks up the contact name for each
    ''' meeting row.
    ''' </summary>
    Public Property Name_Contacts As V_Object
    Public Property Matn_C_Meeting As V_Object
    Public Property Code_SL_Meeting As V_Object
    Public Property Code_Campaign As V_Object
    Public Property Noe_Makan As V_Object
    Public Property ADD_C_Meeting As V_Object
    Public Property Fori_C_Meeting As V_Object
    Public Property BGM As V_Object
    Public Property Level_U As V_Object
    Public Property Status As V_Object
    Public Property Code_User As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object

    ''' <summary>
    ''' Descriptors are created in a fixed order because Name_Contacts reads Code_Contacts.DB_Name.
    ''' If that line runs before Code_Contacts is assigned, the access on Nothing throws.
    ''' </summary>
    Public Sub New()
        '<IS_Data= 0,List.view=1,VIew.View=2,Save_1_View=3,Save_1_View=3,New.View=4>
        Code_C_Meeting = New V_Object(F_Code_C_Meeting, "Code", V_Object.DataType.Number, 0, True, V_Object.List_View_Type.Field)
        Date_C_Meeting = New V_Object(F_Date_C_Meeting, "Date", V_Object.DataType.PersionDate, 10, True, V_Object.List_View_Type.Field)
        Time_1 = New V_Object(F_Time_1, "Time 1", V_Object.DataType.Time, 0, True, V_Object.List_View_Type.View)
        Time_2 = New V_Object(F_Time_2, "Time 2", V_Object.DataType.Time, 0, True, V_Object.List_View_Type.View)
        Code_User_Meeting = New V_Object(F_Code_User_Meeting, "Code Marketer", True, 200, V_Object.List_View_Type.View, False)
        Code_Contacts = New V_Object(F_Code_Contacts, "Code Company", True, 100, V_Object.List_View_Type.Field, True)
        ' The correlation names the table [MA_C_Meeting] literally rather than using Z_Name_Table,
        ' so renaming the table means editing this string as well.
        Name_Contacts = New V_Object("SELECT [MA_Contacts].[Name_Contacts] FROM [dbo].[MA_Contacts] WHERE [MA_Contacts].[Code_Contacts] = [MA_C_Meeting].[" & Code_Contacts.DB_Name & "]", "Namer", V_Object.DataType.Text, 50, True, V_Object.List_View_Type.Coding)
        Matn_C_Meeting = New V_Object(F_Matn_C_Meeting, "Subject", V_Object.DataType.Text, 200, True, V_Object.List_View_Type.Field)
        Code_SL_Meeting = New V_Object(F_Code_SL_Meeting, "Status View", True, Noe_Child.MeetingS, V_Object.List_View_Type.Field)
        Code_Campaign = New V_Object(F_Code_Campaign, "Category", False, 101, V_Object.List_View_Type.View, False)
        Noe_Makan = New V_Object(F_Noe_Makan, "Type Address", V_Object.DataType.Numeric, 0, True, V_Object.List_View_Type.View)
        ADD_C_Meeting = New V_Object(F_ADD_C_Meeting, "Address", V_Object.DataType.Text, 100, True, V_Object.List_View_Type.View)
        Fori_C_Meeting = New V_Object(F_Fori_C_Meeting, "Urgent", V_Object.DataType.Numeric, 0, True, V_Object.List_View_Type.View)
        BGM = New V_Object(F_BGM, "BGM", V_Object.DataType.Numeric, 0, True, V_Object.List_View_Type.View)
        Level_U = New V_Object(F_Level_U, F_Level_U, V_Object.DataType.Numeric, 0, True, V_Object.List_View_Type.Save_1_View)
        Status = New V_Object(F_Status, "Status", V_Object.DataType.Numeric, 0, True, V_Object.List_View_Type.View)

        Code_User = New V_Object(F_Code_User, "Code User", True, 200, V_Object.List_View_Type.View, False)
        Code_Shobe = New V_Object(F_Code_Shobe, "Code Branch", True, 202, V_Object.List_View_Type.View, False)

        Date_Update = New V_Object(F_Date_Update, "Date Update", V_Object.DataType.Time, 0, True, V_Object.List_View_Type.View)
        Save_Setting = New V_Object(Sys_Sitting_MA, Sys_Sitting_MA, V_Object.DataType.Text, 50, True, V_Object.List_View_Type.View)

        Z_Type = Table_Type.MA_C_Meeting
        Z_Caption = "Contacts Interview"
        Z_Name_Table = "MA_C_Meeting"
        ' The primary key is the Code_C_Meeting field, which is the column that RENMENO_Notes
        ' filters with IN.
        Z_Name_PK = F_Code_C_Meeting
        Z_Name_Caption = F_Matn_C_Meeting
        Z_Name_Form = "V_Meeting"

        IS_Identity = True
    End Sub
    ''' <summary>
    ''' Returns a clause that begins with a space so it can be appended to a query. For
    ''' xCode_Contacts = 42 the result is " WHERE &lt;key&gt; IN (SELECT &lt;key&gt; FROM
    ''' MA_C_Meeting WHERE &lt;contact column&gt;=42)". The Long is concatenated as plain digits
    ''' without quoting, and 0 matches rows whose contact code is 0.
    ''' </summary>
    Public Function RENMENO_Notes(ByVal xCode_Contacts As Long) As String
        Return " WHERE " & Code_C_Meeting.DB_Name & _
              " IN (SELECT " & Code_C_Meeting.DB_Name & _
              " FROM  " & Z_Name_Table & "  WHERE   " & Code_Contacts.DB_Name & _
              "=" & xCode_Contacts & ")"

    End Function


End Class
