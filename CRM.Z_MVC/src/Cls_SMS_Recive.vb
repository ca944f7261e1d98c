''' <summary>
''' Adds no members, so every behaviour comes from RALVELIN.EMVC.Subs.Cls_SMS_Recive.
''' </summary>
Public Class Cls_SMS_Recive
    Inherits RALVELIN.EMVC.Subs.Cls_SMS_Recive

End Class
