' Maps the SMS_Template table for MVC_Classes: a Counter key, a name column that serves as the
' caption column, and a text column, each described by a V_Object.
Imports RALVELIN.EMVC
Public Class Cls_SMS_Template : Inherits MVC_Classes
    Public Sub New()
        Z_Type = Table_Type.SMS_Template
        Z_Caption = "الگوهای پيامک"
        Z_Name_Table = "SMS_Template"
        Z_Name_PK = "Code_SMS_Template"
        Z_Name_Caption = "Name_SMS_Template"
        Z_Name_Form = "Frm_SMS_Template"
        Me.IS_Identity = False
    End Sub
    Public Property Code_SMS_Template As New V_Object("Code_SMS_Template", "Code_SMS_Template", V_Object.DataType.Counter, 0, True, V_Object.List_View_Type.Show)
    Public Property Name_SMS_Template As New V_Object("Name_SMS_Template", "Name_SMS_Template", V_Object.DataType.String, 50, True, V_Object.List_View_Type.Show)
    ''' <summary>
    ''' Both String columns pass a nonzero fourth argument: 50 for the name and 500 for this text.
    ''' </summary>
    Public Property Matn_SMS_Template As New V_Object("Matn_SMS_Template", "Matn_SMS_Template", V_Object.DataType.String, 500, True, V_Object.List_View_Type.Show)
End Class
