''' <summary>
''' Describes one FTP-server record as a subclass of MVC_Classes. Its V_Object properties give each
''' setting a data type, a size and a list-view type. The constructor binds it to the FTP_Server
''' table, with Code_FTP as key, Name_FTP as caption and FTPpage as form.
''' </summary>
Public Class Cls_FTP_Server
    Inherits MVC_Classes
    Public Property Code_FTP As New V_Object("Code_FTP", 158, V_Object.DataType.SmallInt, 0, True, V_Object.List_View_Type.Int32)
    Public Property Name_FTP As New V_Object("Name_FTP", 178, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Int32)
    Public Property Type_FTP As New V_Object(178, 178, V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.No_View)
    Public Property Address_FTP As New V_Object(194, 94, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Int32)
    Public Property User_FTP As New V_Object(214, 234, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Int32)
    Public Property Pass_FTP As New V_Object(234, 254, V_Object.DataType.String, 50, True, V_Object.List_View_Type.Password)
    Public Property PreWord As New V_Object(254, 274, V_Object.DataType.String, 50, True, V_Object.List_View_Type.No_View)
    Public Property IS_ZIP As New V_Object(274, 274, V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.No_View)
    Public Property IsEncrypted As New V_Object(294, 294, V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.No_View)
    ''' <summary>
    ''' This is the only property here built with False in the fifth argument.
    ''' </summary>
    Public Property ENC_Pass As New V_Object(294, 294, V_Object.DataType.String, 50, False, V_Object.List_View_Type.Password)
    Public Property BeginFlag As New V_Object(294, 294, V_Object.DataType.Bit, 0, True, V_Object.List_View_Type.No_View)
    Public Sub New()
        ' FTP_Server has the value 570 in MVC_Classes.Table_Type.
        Z_Type = Table_Type.FTP_Server
        Z_Caption = "سرور FTP"
        Z_Name_Table = "FTP_Server"
        Z_Name_PK = "Code_FTP"
        Z_Name_Caption = "Name_FTP"
        Z_Name_Form = "FTPpage"
        IS_Identity = False
    End Sub
    ''' <summary>
    ''' Shadows hides an inherited member of this name only for calls through a Cls_FTP_Server-typed
    ''' reference; an MVC_Classes or EMVC reference still reaches the base member.
    ''' </summary>
    Public Shadows Function SQL_Create_Table() As String
        Return ""
    End Function
End Class
