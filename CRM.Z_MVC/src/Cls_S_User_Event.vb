' Describes a user-event table to the inherited MVC base. Each property holds a V_Object column
' descriptor built in the constructor, and the constructor then sets the inherited table metadata:
' type, caption, table name, key, caption column, form name and feature flags.
Imports RALVELIN.EMVC

Public Class Cls_S_User_Event
    Inherits MVC_Classes

#Region "Field"
    Public Property ID_S_Event As EMVC.V_Object
    Public Property Noe_Event As EMVC.V_Object
    Public Property BGM_Type As EMVC.V_Object
    Public Property Date_S_Event As EMVC.V_Object
    Public Property Matn_Event As EMVC.V_Object
    Public Property Code_User As EMVC.V_Object
    Public Property IP_Event As EMVC.V_Object
    Public Property ID_Delete As EMVC.V_Object
#End Region

    Sub New()

        ID_S_Event = New EMVC.V_Object("ID_S_Event", "کد کاربر", EMVC.V_Object.DataType.STR_INT, 0, False, EMVC.V_Object.List_View_Type.OFF)
        Noe_Event = New EMVC.V_Object("Noe_Event", "نوع رخداد", EMVC.V_Object.DataType.Combo, 0, True, EMVC.V_Object.List_View_Type.ON)
        ' The name is built from Noe_Event.DB_Name with "_NAME" appended, so Noe_Event must be
        ' constructed first; moving this line earlier would read a property of Nothing.
        BGM_Type = New EMVC.V_Object("" & Noe_Event.DB_Name & "_NAME", "اسم", EMVC.V_Object.DataType.STR_STR, 50, True, EMVC.V_Object.List_View_Type.Combo_Name)
        Date_S_Event = New EMVC.V_Object("Date_S_Event", "زمان رخداد", EMVC.V_Object.DataType.Date_Time, 0, True)
        Matn_Event = New EMVC.V_Object("Matn_Event", "شرح رخداد", EMVC.V_Object.DataType.STR_STR, 50, True)
        ' Uses a different V_Object constructor overload from the other columns.
        Code_User = New EMVC.V_Object("Code_User", "کد کاربر", True, 200)
        IP_Event = New EMVC.V_Object("IP_Event", "IP کاربر", EMVC.V_Object.DataType.STR_STR, 50, True)
        ID_Delete = New EMVC.V_Object("ID_Delete", "", EMVC.V_Object.DataType.STR_INT, 0, True)

        Z_Type = Table_Type.S_User_Event
        Z_Caption = "لیست رخدادهای کاربران"
        Z_Name_Table = "Tb_S_User_Event"
        ' Must match the name string given to ID_S_Event above.
        Z_Name_PK = "ID_S_Event"

        ' Matches the name string given to Matn_Event above.
        Z_Name_Caption = "Matn_Event"
        Z_Name_Form = "Frm_S_User_Event"

        IS_Identity = True
        IS_SMS = False
        IS_EMail = False
        IS_Print = False
        IS_VOIP = False

    End Sub


End Class
