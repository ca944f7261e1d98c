' Describes the notes table as column descriptors and builds SQL text from them. The descriptors
' are created with each instance, and the constructor then sets table metadata on the base class.
' RENMENO_Notes and Event_SQL both assemble their queries from the descriptors' column names plus
' literal table and column text. Both sets of names must therefore stay in step with the database.
Imports RALVELIN.EMVC.EMVC
Public Class Cls_C_Notes
    Inherits MVC_Classes
    Public Property Code_C_Notes As New RALVELIN.EMVC.EMVC.V_Object(
        "Code_C_Notes",
        "كد یادداشت",
        V_Object.DataType.BigInt,
        0,
        True,
        V_Object.List_View_Type.On_ListView)

    ''' <summary>
    ''' Only Code_C_Notes, Date_C_Notes and Matn_C_Notes use On_ListView; the other descriptors here
    ''' use Off_ListView or On_Set.
    ''' </summary>
    Public Property Date_C_Notes As New RALVELIN.EMVC.EMVC.V_Object(
        "Date_C_Notes",
        "تاریخ یادداشت",
        V_Object.DataType.Date_Shamsi,
        10,
        True,
        V_Object.List_View_Type.On_ListView)
    Public Property Time_C_Notes As New RALVELIN.EMVC.EMVC.V_Object(
        "Time_C_Notes",
        "ساعت یادداشت",
        V_Object.DataType.Date_Time,
        0,
        True,
        V_Object.List_View_Type.Off_ListView)

    Public Property Security_C_Notes As New RALVELIN.EMVC.EMVC.V_Object(
        "Security_C_Notes",
        "امنیت نا محدود",
        V_Object.DataType.Int,
        0,
        True,
        V_Object.List_View_Type.Off_ListView)

    Public Property Fori_C_Notes As New RALVELIN.EMVC.EMVC.V_Object(
        "Fori_C_Notes",
        "فوری",
        V_Object.DataType.Int,
        0,
        True,
        V_Object.List_View_Type.Off_ListView)

    Public Property Matn_C_Notes As New RALVELIN.EMVC.EMVC.V_Object(
        "Matn_C_Notes",
        "متن یاد داشت",
        V_Object.DataType.String,
        200,
        True,
        V_Object.List_View_Type.On_ListView)

    ''' <summary>
    ''' Code_User_Notes and Code_User are built with the same overload and the same arguments apart
    ''' from their names.
    ''' </summary>
    Public Property Code_User_Notes As New RALVELIN.EMVC.EMVC.V_Object(
        "Code_User_Notes",
        "فرزند کد کاربر",
        True,
        200,
        V_Object.List_View_Type.Off_ListView,
        False)

    Public Property is_Read As New RALVELIN.EMVC.EMVC.V_Object(
        "is_Read",
        "خوانده شده",
        V_Object.DataType.Int,
        0,
        True,
        V_Object.List_View_Type.Off_ListView)

    ''' <summary>
    ''' BGS is the only descriptor built with On_Set.
    ''' </summary>
    Public Property BGS As New RALVELIN.EMVC.EMVC.V_Object(
        "BGS",
        "BGS",
        V_Object.DataType.Int,
        0,
        True,
        V_Object.List_View_Type.On_Set)
    Public Property Status As New RALVELIN.EMVC.EMVC.V_Object(
        "Status",
        "وضعیت",
        V_Object.DataType.Int,
        0,
        True,
        V_Object.List_View_Type.Off_ListView)

    Public Property Code_User As New RALVELIN.EMVC.EMVC.V_Object(
        "Code_User",
        "فرزند کد کاربر",
        True,
        200,
        V_Object.List_View_Type.Off_ListView,
        False)

    Public Property Code_Shobe As New RALVELIN.EMVC.EMVC.V_Object(
        "Code_Shobe",
        "مدیریت شعب",
        True,
        202,
        V_Object.List_View_Type.Off_ListView,
        False)

    Public Property Date_Update As New RALVELIN.EMVC.EMVC.V_Object(
        "Date_Update",
        "مدیریت شعب",
        V_Object.DataType.Date_Time,
        0,
        True,
        V_Object.List_View_Type.Off_ListView)

    'Setting
    Public Property Save_Setting As New RALVELIN.EMVC.EMVC.V_Object(
        "Save_Setting",
        "Save_Setting",
        V_Object.DataType.String,
        50,
        True,
        V_Object.List_View_Type.Off_ListView)

    ''' <summary>
    ''' Z_Name_PK and Z_Name_Caption are plain strings. They must equal the first argument of the
    ''' matching descriptors, so renaming a column means editing both places.
    ''' </summary>
    Sub New()

        Me.Z_Type = Table_Type.S_Form_Multi_Code 'نوع جدول
        Me.Z_Caption = "یادداشت ها"
        Me.Z_Name_Table = "dbo.C_Notes" 'نام دیتا بیس
        Me.Z_Name_PK = "Code_C_Notes" 'PK
        Me.Z_Name_Caption = "Matn_C_Notes" 'کپشن
        Me.Z_Name_Form = "ComponentNotes"
        IS_Identity = False
    End Sub

    Public Function RENMENO_Notes(xCode_User As Long) As String
        ' Rows are limited to Status 1 and one user, with the table name written literally in the
        ' filter. For example, xCode_User = 15 ends the text with "Where dbo.C_Notes.Status=1 And
        ' dbo.C_Notes.Code_User=15". Every row also carries a fixed Name_Control label column.
        Return vbCrLf & " SELECT " & Code_C_Notes.DB_Name & "," & Date_C_Notes.DB_Name & Time_C_Notes.DB_Name_ToTime(",") & Matn_C_Notes.DB_Name_Cpation(",") & Fori_C_Notes.DB_Name_Cpation(",") &
           ", " & Z_Name_Table & "." & Status.DB_Name & ",'كد یادداشت'as Name_Control , " & Code_User.DB_Name &
           "  From dbo.C_Notes Where dbo.C_Notes.Status=1 And dbo.C_Notes.Code_User=" & xCode_User
    End Function

    ''' <summary>
    ''' One row for the note's user of note @STID, in the column order of Cls_C_Event.Save_Event_SQL:
    ''' user, event number (a literal), note code, urgency, status 1, date, time and text.
    ''' </summary>
    Public Function Event_SQL(Noe_Event As Integer) As String
        ' Noe_Event is concatenated as a number, so 3 puts a literal 3 in every row. GetDate()
        ' takes the time from the database server. @STID and @MeDate stay as parameters that must
        ' be bound when the text runs. Because @STID is matched against the key column named in
        ' Z_Name_PK, at most one note qualifies.
        Return vbCrLf & " SELECT " & Code_User_Notes.DB_Name & "," & Noe_Event & "," & Code_C_Notes.DB_Name & "," & Fori_C_Notes.DB_Name & ",1,@MeDate,GetDate()," & Matn_C_Notes.DB_Name &
           "  From dbo.C_Notes Where " & Z_Name_Table & "." & Code_C_Notes.DB_Name & " = @STID"
    End Function
End Class
