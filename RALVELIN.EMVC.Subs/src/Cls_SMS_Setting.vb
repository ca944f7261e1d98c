' Maps the SMS_Setting table for MVC_Classes in the same pattern as Cls_SMS_I_Setting, and uses
' the same caption string. The constructor sets the table, key, caption-column and form names,
' with ID_Setting serving as both key and caption column. Each property is a V_Object for one
' column, and every column passes List_View_Type.Show.
Imports RALVELIN.EMVC
Public Class Cls_SMS_Setting : Inherits MVC_Classes
    Public Sub New()
        Z_Type = Table_Type.SMS_Setting
        Z_Caption = "تنظيمات سامانه پيامکي"
        Z_Name_Table = "SMS_Setting"
        Z_Name_PK = "ID_Setting"
        Z_Name_Caption = "ID_Setting"
        Z_Name_Form = "Frm_SMS_Setting"
        Me.IS_Identity = False
    End Sub
    ''' <summary>
    ''' The key is typed Counter, while the constructor sets IS_Identity to False. Changing either
    ''' one alters how the key is described to the base class.
    ''' </summary>
    Public Property ID_Setting As New V_Object("ID_Setting", "ID_Setting", V_Object.DataType.Counter, 0, True, V_Object.List_View_Type.Show)
    Public Property SendTimeout As New V_Object("SendTimeout", "SendTimeout", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property SendInterval As New V_Object("SendInterval", "SendInterval", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property RetryTimes As New V_Object("RetryTimes", "RetryTimes", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property M_Error As New V_Object("M_Error", "M_Error", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property CM_SMSValidity As New V_Object("CM_SMSValidity", "CM_SMSValidity", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property AutoDeleteNewSMS As New V_Object("AutoDeleteNewSMS", "AutoDeleteNewSMS", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property AutoDeleteAllReport As New V_Object("AutoDeleteAllReport", "AutoDeleteAllReport", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property CM_ConnectionMode As New V_Object("CM_ConnectionMode", "CM_ConnectionMode", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property CM_Protocol As New V_Object("CM_Protocol", "CM_Protocol", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    Public Property CM_Port As New V_Object("CM_Port", "CM_Port", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    ''' <summary>
    ''' Parameter is the only Text column in this class. Every other column except PINCode is
    ''' Integer and passes 0 as its fourth argument.
    ''' </summary>
    Public Property Parameter As New V_Object("Parameter", "Parameter", V_Object.DataType.Text, 0, True, V_Object.List_View_Type.Show)
    Public Property RequestDeliveryReport As New V_Object("RequestDeliveryReport", "RequestDeliveryReport", V_Object.DataType.Integer, 0, True, V_Object.List_View_Type.Show)
    ''' <summary>
    ''' PINCode is the only String column here and the only column passing a nonzero fourth
    ''' argument, 15. The String columns of Cls_SMS_Template likewise pass 50 and 500.
    ''' </summary>
    Public Property PINCode As New V_Object("PINCode", "PINCode", V_Object.DataType.String, 15, True, V_Object.List_View_Type.Show)
End Class
