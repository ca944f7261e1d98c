''' <summary>
''' Adds no members, so every behaviour comes from RALVELIN.EMVC.Subs.Cls_SMS_Panel.
''' </summary>
Public Class Cls_SMS_Panel
    Inherits RALVELIN.EMVC.Subs.Cls_SMS_Panel

End Class
