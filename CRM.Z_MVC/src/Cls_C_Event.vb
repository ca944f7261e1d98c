''' <summary>
''' Describes the event table to the MVC_Classes base: each property is a V_Object column descriptor
''' holding a column name, a caption and display settings. The constructor fills the inherited table
''' metadata (type, caption, table name, key, caption column, form path, identity flag).
''' Save_Event_SQL reads the DB_Name of several of these descriptors to build the column list of a
''' bulk INSERT.
''' </summary>
Public Class Cls_C_Event
    Inherits MVC_Classes

    ''' <summary>
    ''' Key column, also named in Z_Name_PK; Save_Event_SQL leaves it out of its column list.
    ''' </summary>
    Public Property Code_C_Event As V_Object = New V_Object("Code_C_Event", "رمز پيشآمد", V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Show)
    Public Property Noe_C_Event As V_Object = New V_Object("Noe_C_Event", "نوع پيشآمد", V_Object.DataType.String_List, 0, True, V_Object.List_View_Type.Show)
    Public Property Status_C_Event As V_Object = New V_Object("Status_C_Event", "وضعيت پيشآمد", V_Object.DataType.String_List, 0, True, V_Object.List_View_Type.Show)
    Public Property Date_C_Event As V_Object = New V_Object("Date_C_Event", "زمان پيشآمد", V_Object.DataType.Shamsi_Date, 10, True, V_Object.List_View_Type.Show)
    Public Property Time_C_Event As V_Object = New V_Object("Time_C_Event", "زمان پيشآمد", V_Object.DataType.Time, 0, True, V_Object.List_View_Type.Show)
    Public Property Fori_C_Event As V_Object = New V_Object("Fori_C_Event", "خيلي فوري", V_Object.DataType.String_List, 0, True, V_Object.List_View_Type.Show)
    Public Property Matn_C_Event As V_Object = New V_Object("Matn_C_Event", "متن پيشآمد", V_Object.DataType.Varchar, 250, True, V_Object.List_View_Type.Show)

    ''' <summary>
    ''' Neither this column nor SysRecive appears in Save_Event_SQL's column list, so rows added
    ''' through that statement get no value for them from it.
    ''' </summary>
    Public Property Time_C_Recive As V_Object = New V_Object("Time_C_Recive", "ساعت درخواست", V_Object.DataType.Time, 0, False, V_Object.List_View_Type.Show)
    Public Property SysRecive As V_Object = New V_Object("SysRecive", "سيستم درخواست", V_Object.DataType.Varchar, 50, False, V_Object.List_View_Type.Show)

    ''' <summary>
    ''' From here on the descriptors use the other V_Object constructor overload, which takes a
    ''' boolean and then a number where the others take a data type and a size.
    ''' </summary>
    Public Property Code_User As V_Object = New V_Object("Code_User", "شماره پرسنلي", True, 200, V_Object.List_View_Type.Hide, False)
    Public Property Code_C_Event_GH As V_Object = New V_Object("Code_C_Event_GH", "رمز پيشآمد پراکنده", False, 103, V_Object.List_View_Type.Hide, False)
    Public Property Code_C_Andicator_Send As V_Object = New V_Object("Code_C_Andicator_Send", "رمز شاخص ارسالي", False, 120, V_Object.List_View_Type.Hide, False)
    Public Property Code_C_Andicator_Recive As V_Object = New V_Object("Code_C_Andicator_Recive", "رمز شاخص دريافتي", False, 121, V_Object.List_View_Type.Hide, False)
    Public Property Code_Mail As V_Object = New V_Object("Code_Mail", "رمز ميل", False, 110, V_Object.List_View_Type.Hide, False)

    Public Property ID_RCV As V_Object = New V_Object("ID_RCV", "شناسه دريافت کننده", False, 501, V_Object.List_View_Type.Hide, False)
    Public Property ID_Send As V_Object = New V_Object("ID_Send", "شناسه دريافت کننده", False, 500, V_Object.List_View_Type.Hide, False)
    Public Property Code_C_Notes As V_Object = New V_Object("Code_C_Notes", "يادداشتها", False, 104, V_Object.List_View_Type.Hide, False)
    Public Property Code_C_Paraf As V_Object = New V_Object("Code_C_Paraf", "پارافها", False, 106, V_Object.List_View_Type.Hide, False)
    Public Property Code_C_Tamas_Erja As V_Object = New V_Object("Code_C_Tamas_Erja", "رمز تماس ارجاع", False, 105, V_Object.List_View_Type.Hide, False)


    Sub New()
        ' These strings name columns declared above: Z_Name_PK matches Code_C_Event and
        ' Z_Name_Caption matches Matn_C_Event.
        Me.Z_Type = Table_Type.TBL
        Me.Z_Caption = "ثبتهاي پيشآمدها"
        Me.Z_Name_Table = "Tbl_C_Event"
        Me.Z_Name_PK = "Code_C_Event"
        Me.Z_Name_Caption = "Matn_C_Event"
        Me.Z_Name_Form = "/Z_MVC_Event/C_Event_MVC"
        ' This flag goes with Save_Event_SQL leaving Code_C_Event out of the insert.
        Me.IS_Identity = True

    End Sub
    ''' <summary>
    ''' Builds only the head of an INSERT, ending after the column list. The caller must append a
    ''' query (SELECT ... [UNION ALL SELECT ...]) whose columns follow exactly this order: user,
    ''' type, the column named by Name_Code_Event, urgency, status, date, time, text. Code_C_Event is left out because IS_Identity is set, so
    ''' the database supplies the key.
    ''' </summary>
    Function Save_Event_SQL(Name_Code_Event As String) As String
        ' Name_Code_Event is joined into the SQL text exactly as given, so it must be a bare
        ' column name. The trailing space lets the caller append its SELECT straight after the
        ' closing parenthesis.
        Return "INSERT INTO  " & Me.Z_Name_Table & " ( " & Me.Code_User.DB_Name & ", " & Me.Noe_C_Event.DB_Name & ", " & Name_Code_Event & ", " & Me.Fori_C_Event.DB_Name & ", " & Me.Status_C_Event.DB_Name & ", " & Me.Date_C_Event.DB_Name & ", " & Me.Time_C_Event.DB_Name & ", " & Me.Matn_C_Event.DB_Name & ") "


    End Function


End Class
