''' <summary>
''' Adds no members, so every behaviour comes from RALVELIN.EMVC.Subs.Cls_SMS_Setting.
''' </summary>
Public Class Cls_SMS_Setting
    Inherits RALVELIN.EMVC.Subs.Cls_SMS_Setting

End Class
