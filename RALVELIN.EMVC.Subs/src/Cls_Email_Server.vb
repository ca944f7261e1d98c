''' <summary>
''' Describes one email-server record as a subclass of MVC_Classes. Each setting is a V_Object
''' property, built with a data type, a size and a list-view type. The constructor ties the class to
''' the Email_Server table. It names ID_S_Email as key, Email_Add as caption and Emailpage as form,
''' and all three match property names declared here.
''' </summary>
Public Class Cls_Email_Server
    Inherits MVC_Classes
    Public Property ID_S_Email As New V_Object("ID_S_Email", 82, V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Int32)
    Public Property Email_Add As New V_Object("Email_Add", 50, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Int32)
    Public Property Email_Server As New V_Object("Email_Server", 94, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Int32)
    Public Property Email_Port As New V_Object(94, 114, V_Object.DataType.Int, 0, True, V_Object.List_View_Type.Int32)
    Public Property Email_SSL As New V_Object(114, 114, V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.No_View)
    Public Property Email_User As New V_Object(130, 130, V_Object.DataType.String, 50, True, V_Object.List_View_Type.No_View)
    Public Property Email_Pass As New V_Object(154, 154, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Password)

    Public Property Email_Server_pop3 As New V_Object(238, 238, V_Object.DataType.String, 50, True, V_Object.List_View_Type.No_View)
    Public Property Email_Port_pop3 As New V_Object(266, 266, V_Object.DataType.Int, 0, True, V_Object.List_View_Type.No_View)
    ''' <summary>
    ''' Unlike its neighbours, this property uses a different V_Object overload that passes the data
    ''' type last, here as a foreign-key Fk_Int32.
    ''' </summary>
    Public Property Code_User As New V_Object(18, 40, True, 200, V_Object.List_View_Type.No_View, False, V_Object.DataType.Fk_Int32)
    Public Sub New()
        ' Email_User has the value 550 in MVC_Classes.Table_Type.
        Z_Type = Table_Type.Email_User
        Z_Caption = "ایمیل"
        Z_Name_Table = "Email_Server"
        Z_Name_PK = "ID_S_Email"
        Z_Name_Caption = "Email_Add"
        Z_Name_Form = "Emailpage"
        IS_Identity = False
    End Sub
End Class
