''' <summary>
''' This is the EMVC subclass that the table classes inherit. Its Table_Type numbers, grouped by
''' area, are what each subclass assigns to Z_Type.
''' </summary>
Public Class MVC_Classes
    Inherits EMVC
    Public Sub New()
    End Sub
    Public Enum Table_Type
        'Authentication
        UserS = 200
        'SMS
        SMS_Send = 500
        SMS_Recive = 501
        SMS_Panel = 502
        SMS_I_Setting = 503
        SMS_Setting = 504
        SMS_Template = 505

        'Email
        Email_User = 550
        Email_Send = 551
        Email_Recive = 552

        'S
        S_Monasebat = 560

        ''' <summary>
        ''' FTP_Server is the only group without a heading comment.
        ''' </summary>
        FTP_Server = 570


    End Enum
End Class
