''' <summary>
''' Describes one record of the V_C_Tamas_Erja view as a set of V_Object columns, each holding a
''' column name, caption, type or lookup setting and list-view placement, which the constructor
''' builds together with the table settings inherited from MVC_Classes. The two functions then
''' assemble SQL text from these column objects, so a renamed or re-typed column changes the queries
''' with it. RENMENO_Erja lists the active rows of one user, and Event_SQL selects a single row for
''' event saving.
''' </summary>
Public Class Cls_Tamas_Erja
    Inherits MVC_Classes

    Public Property Code_C_Tamas_Erja As V_Object
    Public Property Date_C_Tamas_Erja As V_Object
    Public Property Code_SL_Note_Mozo As V_Object
    Public Property Security_C_Tamas_Erja As V_Object
    Public Property Fori_C_Tamas_Erja As V_Object
    Public Property Matn_C_Tamas_Erja As V_Object
    Public Property Code_User_Tamas_Erja As V_Object
    Public Property Code_C_Tamas As V_Object



    Public Property is_Read As V_Object
    Public Property BGS As V_Object
    Public Property Status As V_Object
    Public Property Code_User As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object
    Sub New()
        MyBase.New
        ' The key column, named as the primary key below; both queries return it and Event_SQL
        ' filters on it.
        Me.Code_C_Tamas_Erja = New V_Object("Code_C_Tamas_Erja", "کد", V_Object.DataType._Long, 0, True, V_Object.List_View_Type._MasterReplication)
        Me.Date_C_Tamas_Erja = New V_Object("Date_C_Tamas_Erja", "زمان ثبت", V_Object.DataType._Date, 10, True, V_Object.List_View_Type._MasterReplication)

        Me.Code_SL_Note_Mozo = New V_Object("Code_SL_Note_Mozo", "یادداشت مرتبط", True, Noe_Child._Master_Notes__, V_Object.List_View_Type._Detailes_Report)
        Me.Security_C_Tamas_Erja = New V_Object("Security_C_Tamas_Erja", "دسترسی", V_Object.DataType._Int, 0, True, V_Object.List_View_Type._Detailes_Report)
        Me.Fori_C_Tamas_Erja = New V_Object("Fori_C_Tamas_Erja", "اهمیت", V_Object.DataType._Int, 0, True, V_Object.List_View_Type._Detailes_Report)
        Me.Matn_C_Tamas_Erja = New V_Object("Matn_C_Tamas_Erja", "متن", V_Object.DataType._String, 200, True, V_Object.List_View_Type._MasterReplication)
        ' This constructor overload takes a flag and a number instead of a data type, as do
        ' Code_C_Tamas, Code_User and Code_Shobe.
        Me.Code_User_Tamas_Erja = New V_Object("Code_User_Tamas_Erja", "کاربر", True, 200, V_Object.List_View_Type._Detailes_Report, False)
        Me.Code_C_Tamas = New V_Object("Code_C_Tamas", "پیگیریها", True, 102, V_Object.List_View_Type._Detailes_Report, False)
        Me.is_Read = New V_Object("is_Read", "دیده شد", V_Object.DataType._Int, 0, True, V_Object.List_View_Type._Detailes_Report)
        Me.BGS = New V_Object("BGS", "BGS", V_Object.DataType._Int, 0, True, V_Object.List_View_Type._Non)
        Me.Status = New V_Object("Status", "وضعیت تامس", V_Object.DataType._Int, 0, True, V_Object.List_View_Type._Detailes_Report)
        Me.Code_User = New V_Object("Code_User", "کد کاربر", True, 200, V_Object.List_View_Type._Detailes_Report, False)
        Me.Code_Shobe = New V_Object("Code_Shobe", "شعبه", True, 202, V_Object.List_View_Type._Detailes_Report, False)
        Me.Date_Update = New V_Object("Date_Update", "آخرین بروزآوری", V_Object.DataType._DateTime, 0, True, V_Object.List_View_Type._Detailes_Report)
        Me.Save_Setting = New V_Object("Save_Setting", "Save_Setting", V_Object.DataType._String, 50, True, V_Object.List_View_Type._Detailes_Report)

        ' The settings below come from MVC_Classes; Z_Name_Table is the FROM source that both
        ' functions use.
        Me.Z_Type = Table_Type._Sys_tbl
        Me.Z_Caption = ""
        Me.Z_Name_Table = "V_C_Tamas_Erja"
        Me.Z_Name_PK = "Code_C_Tamas_Erja"
        Me.Z_Name_Caption = "Matn_C_Tamas_Erja"
        Me.Z_Name_Form = "Frm_C_Tamas_Erja"
        Me.IS_Identity = False
    End Sub

    ''' <summary>
    ''' The DB_Name_ToTime, DB_Name_Child and DB_Name_Cpation helpers receive their own leading
    ''' separator, so no comma is written before them here. Only rows with Status 1 that belong to
    ''' the given user are returned. For xCode_User = 15, the text ends with the Status column name,
    ''' "= 1 And", the Code_User column name and "= 15"; a Long always renders as plain digits.
    ''' </summary>
    Function RENMENO_Erja(xCode_User As Long) As String

        Return "Select " & Me.Code_C_Tamas_Erja.DB_Name & ", " & Me.Date_C_Tamas_Erja.DB_Name & Date_Update.DB_Name_ToTime(",") & Me.Code_SL_Note_Mozo.DB_Name_Child(", ") & Matn_C_Tamas_Erja.DB_Name_Cpation(", ") & ", " & Me.Fori_C_Tamas_Erja.DB_Name & " From " & Me.Z_Name_Table & " Where " & Me.Status.DB_Name & " = 1 And " & Me.Code_User.DB_Name & " = " & xCode_User
    End Function
    Function Event_SQL(Noe_Event As Integer) As String
        ' One row for the user the referral @STID is referred to (Code_User), in the column order
        ' of Cls_C_Event.Save_Event_SQL: user, event number (a literal), referral code, urgency,
        ' status 1, date, time and text.
        Return "Select " & Me.Code_User.DB_Name & ", " & Noe_Event & ", " & Me.Code_C_Tamas_Erja.DB_Name & ", " & Me.Fori_C_Tamas_Erja.DB_Name & ",1,@MeDate,GetDate(), " & Me.Matn_C_Tamas_Erja.DB_Name & " From " & Me.Z_Name_Table & " Where " & Me.Code_C_Tamas_Erja.DB_Name & " = @STID"
    End Function
End Class
