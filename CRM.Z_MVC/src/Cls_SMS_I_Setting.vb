''' <summary>
''' Adds no members, so every behaviour comes from RALVELIN.EMVC.Subs.Cls_SMS_I_Setting.
''' </summary>
Public Class Cls_SMS_I_Setting
    Inherits RALVELIN.EMVC.Subs.Cls_SMS_I_Setting

End Class
