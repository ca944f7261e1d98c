''' <summary>
''' Adds no members, so every behaviour comes from RALVELIN.EMVC.Subs.Cls_SMS_Template.
''' </summary>
Public Class Cls_SMS_Template
    Inherits RALVELIN.EMVC.Subs.Cls_SMS_Template

End Class
