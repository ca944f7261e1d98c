' Two model classes built on MVC_Classes describe database tables: received SMS messages and SMS
' account settings. Each constructor creates V_Object field descriptors, then sets table metadata
' such as the type number, caption, table name, key column, caption column and form name. Helper
' functions build SQL text from those descriptors and Z_Name_Table, so they depend on the
' constructor having run first. The received-message class refers to the account table through its
' Code_Namad column and the 502 argument, which equals the account class's Z_Type.
Imports RALVELIN.EMVC
#Region "Cls_SMS_Recive"
Public Class Cls_SMS_Recive
    Inherits MVC_Classes

    Sub New()
        ID_RCV = New V_Object("Code_____SMSr", "Code SMS R", V_Object.DataType.Number, 0, True, V_Object.List_View_Type.View)
        Mobile = New V_Object("Mobile_______", "Mobile_ Sned", V_Object.DataType.Mobile, 0, True, V_Object.List_View_Type.View)
        Matn_Rcv = New V_Object("Matn_Receiv_____", "Matn_Receiv____", V_Object.DataType.String_, 500, True, V_Object.List_View_Type.View)
        Date_Rcv = New V_Object("Date_Receive____", "Date_Receive__", V_Object.DataType.Date_, 10, True, V_Object.List_View_Type.View)
        Time_Rcv = New V_Object("Time_Receive___", "Time_Receive_", V_Object.DataType.Time, 0, True, V_Object.List_View_Type.Form)


        ' Built with a different constructor overload. Its column name equals Cls_SMS_Panel's key
        ' column, so each received row lines up with an account row.
        Code_IPn = New V_Object("Code_Namad", "Code Namad", True, 502, V_Object.List_View_Type.View, False, V_Object.DataType.Text)

        Code_SMS = New V_Object("Code_______SMS", "Code SMS", V_Object.DataType.Number, 0, False, V_Object.List_View_Type.View)
        SMS_Copy = New V_Object("SMS_____Copy____", "SMS Copy", V_Object.DataType.String_, 50, False, V_Object.List_View_Type.Form)


        Z_Type = 501
        Z_Caption = "دریافت پیام کوتاه"
        Z_Name_Table = "SMS_Receive"
        ' The key and caption column names must match the first strings passed for ID_RCV and
        ' Mobile, or the two will refer to different columns.
        Z_Name_PK = "Code_____SMSr"
        Z_Name_Caption = "Mobile_______"
        Z_Name_Form = "Form_Receive"
        ' True here but False for Cls_SMS_Panel.
        IS_Identity = True
    End Sub

    Public Property ID_RCV As V_Object
    Public Property Mobile As V_Object
    Public Property Matn_Rcv As V_Object
    Public Property Date_Rcv As V_Object
    Public Property Time_Rcv As V_Object
    Public Property Code_IPn As V_Object

    Public Property Code_SMS As V_Object
    Public Property SMS_Copy As V_Object

    Function SQL_SMS_Copy() As String
        ' Sets SMS_Copy only on the row matching the ID_RCV parameter. Column names come from
        ' the field objects, so they follow any change made there.
        Return "Update " & Z_Name_Table & " Set " & SMS_Copy.DB_Name_Param + " Where " + ID_RCV.DB_Name_Param

    End Function
    ''' <summary>
    ''' Returns the largest Time_Rcv value among rows whose Code_IPn matches the parameter. It uses
    ''' the time column, not Date_Rcv. When no row matches, the SQL MAX aggregate yields NULL, not
    ''' an empty result.
    ''' </summary>
    Function Last_Date_Recive() As String
        Return " Select Max(" & Time_Rcv.DB_Name & " )  From  " & Z_Name_Table & " Where " + Code_IPn.DB_Name_Param

    End Function


End Class
#End Region

Public Class Cls_SMS_Panel
    Inherits MVC_Classes

    ''' <summary>
    ''' Both overloads are used across these classes, so each argument's meaning depends on its
    ''' position in the matching overload.
    ''' </summary>
    Sub New()
        Code_IPn = New V_Object("Code_Namad", "Code Namad", V_Object.DataType.Number, 0, True, V_Object.List_View_Type.View)
        Name_IPn = New V_Object("Name_____Namad", "Name_____Namad", V_Object.DataType.String_, 50, True, V_Object.List_View_Type.View)
        User_IPn = New V_Object("User_____Namad", "User_____Namad", V_Object.DataType.String_, 50, True, V_Object.List_View_Type.View)
        Pass_IPn = New V_Object("Pass_____Namad", "Pass_____Namad", V_Object.DataType.String_, 50, True, V_Object.List_View_Type.Edit)
        GidIp = New V_Object("GID_IP", "GID_IP", V_Object.DataType.String_, 50, True, V_Object.List_View_Type.Edit)

        IS_Proxy = New V_Object("IS_Proxy____", "IS_Proxy", V_Object.DataType.Boolean_, 0, True, V_Object.List_View_Type.Form)
        Proxy_Port = New V_Object("Proxy_Port", "Proxy_Port", V_Object.DataType.Number, 0, False, V_Object.List_View_Type.Form)
        Proxy_Add = New V_Object("Proxy_Add__", "Proxy_Add__", V_Object.DataType.String_, 50, False, V_Object.List_View_Type.Form)
        Proxy_User = New V_Object("Proxy_____User", "Proxy_____User", V_Object.DataType.String_, 50, False, V_Object.List_View_Type.Edit)
        Proxy_Pass = New V_Object("Proxy_____Pass", "Proxy_____Pass", V_Object.DataType.String_, 50, False, V_Object.List_View_Type.Edit)


        BgnSetting = New V_Object("BGN__", "BGN__", V_Object.DataType.Boolean_, 0, True, V_Object.List_View_Type.Form)
        NoeSetting = New V_Object("NO___Namad", "NO___Namad", V_Object.DataType.Boolean_, 0, True, V_Object.List_View_Type.Form)

        ' A Currency-typed counter that SQL_Len_Send_ADD resets.
        Len_Send = New V_Object("Length_IPn______", "Length_IPn______", V_Object.DataType.Currency, 0, True, V_Object.List_View_Type.Form)

        Z_Type = 502
        Z_Caption = "اطلاعات حساب های پیام کوتاه"
        Z_Name_Table = "SMS_Panel"
        ' Not an identity key, so Code_Namad values are set by the caller rather than generated.
        Z_Name_PK = "Code_Namad"
        Z_Name_Caption = "Name_____Namad"
        Z_Name_Form = "Form_Namad_SMS"
        IS_Identity = False
    End Sub

    Public Property Code_IPn As V_Object
    Public Property Name_IPn As V_Object
    Public Property User_IPn As V_Object
    Public Property Pass_IPn As V_Object
    Public Property GidIp As V_Object

    Public Property IS_Proxy As V_Object
    Public Property Proxy_Port As V_Object
    Public Property Proxy_Add As V_Object
    Public Property Proxy_User As V_Object
    Public Property Proxy_Pass As V_Object

    Public Property BgnSetting As V_Object
    Public Property NoeSetting As V_Object
    Public Property Len_Send As V_Object

    ''' <summary>
    ''' The statement has no Where clause, so it sets Len_Send to 0 on every row of SMS_Panel. It
    ''' needs no parameters.
    ''' </summary>
    Function SQL_Len_Send_ADD() As String
        Return " UPDATE " & Z_Name_Table & " SET " & Len_Send.DB_Name & " =0"
    End Function
End Class
