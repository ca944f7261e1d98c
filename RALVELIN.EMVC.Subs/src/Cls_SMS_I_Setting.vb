' Describes the SMS_I_Setting table to the MVC_Classes framework. The constructor records the
' table, key, caption-column and form names. Each property holds a V_Object describing one column.
' IS_Identity is False, and the key Code_I_Setting is typed Text rather than Counter.
Imports RALVELIN.EMVC
Public Class Cls_SMS_I_Setting : Inherits MVC_Classes
    Public Sub New()
        Z_Type = Table_Type.SMS_I_Setting
        Z_Caption = "تنظيمات سامانه پيامکي"
        Z_Name_Table = "SMS_I_Setting"
        Z_Name_PK = "Code_I_Setting"
        Z_Name_Caption = "Code_I_Setting"
        Z_Name_Form = "Frm_SMS_I_Setting"
        Me.IS_Identity = False
    End Sub
    Public Property Code_I_Setting As New V_Object("Code_I_Setting", "شناسه تنظيمات لوکال", V_Object.DataType.Text, 0, True, V_Object.List_View_Type.Show)
    ''' <summary>
    ''' This call uses a different V_Object overload from its neighbours, with the data type passed
    ''' last, so keep this argument order when editing.
    ''' </summary>
    Public Property Code_IPn As New V_Object("Code_IPn", "کد نوع تنظيمات", False, 502, V_Object.List_View_Type.Show, False, V_Object.DataType.SMS_I_Pn)
    Public Property Timer As New V_Object("Timer", "Timer", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property InterfaceDefault As New V_Object("IS_I_Def", "IS_I_Def", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property InterfaceGsm As New V_Object("IS_I_GSM", "IS_I_GSM", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property IS_Timer As New V_Object("IS_Timer", "IS_Timer", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
End Class
