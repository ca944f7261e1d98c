' Defines one record type for the MVC framework. The constructor builds a V_Object descriptor for
' each column, then fills the inherited table settings that the base class works from: type,
' captions, view name, primary key, form page and feature flags. Each descriptor has its own
' property, so other code gets column names through these descriptors instead of hard-coded
' strings. Event_SQL reuses the descriptors to build a SELECT over the same view, keyed by the
' primary key column, so that an event can be recorded against one row.
Imports RALVELIN.EMVC.EMVC

Public Class Cls_C_Andicator_Recive : Inherits MVC_Classes

    Sub New()

        ' The first argument of each call is the column name, and it matches the property the
        ' descriptor is stored in.
        Code_C_Andicator_Recive = New V_Object("Code_C_Andicator_Recive", "کد ", V_Object.DataType.insert, 0, True, V_Object.List_View_Type.Hide)
        SN_RC = New V_Object("SN_RC", "S.N دریافت", V_Object.DataType.string, 25, True, V_Object.List_View_Type.Hide)
        Date_RC = New V_Object("Date_RC", "تاریخ ", V_Object.DataType.kosurater_shamsi_tarikh, 10, True, V_Object.List_View_Type.Hide)
        Foriat_RC = New V_Object("Foriat_RC", "فوریت ", V_Object.DataType.Combobox, 0, True, V_Object.List_View_Type.Just_Form)
        Security_RC = New V_Object("Security_RC", "امنیت ", V_Object.DataType.Combobox, 0, True, V_Object.List_View_Type.Just_Form)

        ' This call uses the other V_Object overload: a Boolean, a number, a list-view type and
        ' then a trailing Boolean. Code_User_RC and Code_User pass the same number 200, and
        ' Code_Shobe passes 202.
        Code_Contacts = New V_Object("Code_Contacts", "کد پیوند", True, 100, V_Object.List_View_Type.Just_Form, False)
        Date_RC_S = New V_Object("Date_RC_S", "تاریخ نامه ", V_Object.DataType.kosurater_shamsi_tarikh, 10, True, V_Object.List_View_Type.Just_Form)
        Code_RC_Dabir = New V_Object("Code_RC_Dabir", "شماره دبیرخانه", V_Object.DataType.string, 10, True, V_Object.List_View_Type.Hide)
        Atf_RC = New V_Object("Atf_RC", "عطف", V_Object.DataType.string, 10, True, V_Object.List_View_Type.Just_Form)
        Peyro_RC = New V_Object("Peyro_RC", "پیرو", V_Object.DataType.string, 10, True, V_Object.List_View_Type.Just_Form)


        Code_User_RC = New V_Object("Code_User_RC", "حوزه نامه", True, 200, V_Object.List_View_Type.Just_Form, False)
        Matn_RC = New V_Object("Matn_RC", "شرح نامه", V_Object.DataType.string, 1000, True, V_Object.List_View_Type.Just_Form)
        KeyMatn_RC = New V_Object("KeyMatn_RC", "کلمات کلیدی", V_Object.DataType.string, 200, True, V_Object.List_View_Type.Hide)


        BGM = New V_Object("BGM", "BGM", V_Object.DataType.Combobox, 0, True, V_Object.List_View_Type.Just_Report)

        ' These three calls pass a Noe_Child value in the numeric position instead of a literal
        ' number.
        Code_SL_Mozo = New V_Object("Code_SL_Mozo", "مفهوم", True, Noe_Child.SL_Mozo, V_Object.List_View_Type.Hide)
        Code_SL_Mohal = New V_Object("Code_SL_Mohal", "محل", True, Noe_Child.SL_Mohal, V_Object.List_View_Type.Hide)
        Code_SL_Noe_Send = New V_Object("Code_SL_Noe_Send", "نوع ارسال", True, Noe_Child.SL_Noe_Send, V_Object.List_View_Type.Hide)


        Level_U = New V_Object("Level_U", "Level_U", V_Object.DataType.Combobox, 0, True, V_Object.List_View_Type.Just_Report)

        Status = New V_Object("Status", " وضعیت ", V_Object.DataType.Combobox, 0, True, V_Object.List_View_Type.Just_Form)
        Code_User = New V_Object("Code_User", "کارمند ", True, 200, V_Object.List_View_Type.Just_Form, False)
        Code_Shobe = New V_Object("Code_Shobe", "شعبه ", True, 202, V_Object.List_View_Type.Just_Form, False)
        Date_Update = New V_Object("Date_Update", "به روز در ", V_Object.DataType.yy_Month_DD_HH24_MI_SS, 0, True, V_Object.List_View_Type.Just_Form)
        Save_Setting = New V_Object("Save_Setting", "Save_Setting", V_Object.DataType.string, 50, True, V_Object.List_View_Type.Just_Form)

        Z_Type = Table_Type.Extera
        Z_Caption = "شاخص در یافت"
        ' The table name comes from the DB_V_View lookup rather than being written here, so
        ' Event_SQL queries whatever name that lookup returns.
        Z_Name_Table = DB_V_View.Name_Dataview_By(Code_Tabel_DB.C_Andicator_Recive)

        ' This reads the DB_Name of the key descriptor created at the top of the constructor, so
        ' that assignment must stay ahead of this one.
        Z_Name_PK = Code_C_Andicator_Recive.DB_Name
        Z_Name_Caption = "شاخص ها"
        Z_Name_Form = "Frm_C_Andicator_Recive.aspx"

        ' These are inherited settings: the key is not marked as an identity column, SMS is off,
        ' and email and print are on.
        IS_Identity = False
        IS_SMS = False
        IS_EMail = True
        IS_Print = True

    End Sub


#Region "values"

    ''' <summary>
    ''' The properties are auto-implemented with public setters, so any caller can replace a
    ''' descriptor after construction and change what Event_SQL and the base class read.
    ''' </summary>
    Public Property Code_C_Andicator_Recive As V_Object
    Public Property SN_RC As V_Object
    Public Property Date_RC As V_Object
    Public Property Foriat_RC As V_Object
    Public Property Security_RC As V_Object
    Public Property Code_Contacts As V_Object
    Public Property Date_RC_S As V_Object
    Public Property Code_RC_Dabir As V_Object
    Public Property Atf_RC As V_Object
    Public Property Peyro_RC As V_Object
    Public Property Code_User_RC As V_Object
    Public Property Matn_RC As V_Object
    Public Property KeyMatn_RC As V_Object

    Public Property BGM As V_Object
    Public Property Code_SL_Mozo As V_Object
    Public Property Code_SL_Mohal As V_Object
    Public Property Code_SL_Noe_Send As V_Object

    Public Property Level_U As V_Object
    Public Property Status As V_Object
    Public Property Code_User As V_Object
    Public Property Code_Shobe As V_Object
    Public Property Date_Update As V_Object
    Public Property Save_Setting As V_Object
#End Region

    Function Event_SQL(Noe_Event As Integer) As String
        ' One row for the letter's user (Code_User_RC) of letter @STID, in the column order of
        ' Cls_C_Event.Save_Event_SQL.
        Return " Select " + Code_User_RC.DB_Name + "," + CStr(Noe_Event) + "," + Code_C_Andicator_Recive.DB_Name _
                    + "," + Foriat_RC.DB_Name + ",1,@MeDate,GetDate()," + KeyMatn_RC.DB_Name _
                    + " From " + Z_Name_Table + " WHERE " + Code_C_Andicator_Recive.DB_Name + " = @STID"
    End Function

End Class
