Namespace RALVELIN.SMS

''' <summary>Kinds of the notices the SMS panel shows (the icon of its tooltip balloon).</summary>
Public Class SMS
    Public Enum Zen_Noe_ToolTip
        None = 0
        Info = 1
        Warning = 2
        [Error] = 3
    End Enum
End Class
End Namespace
