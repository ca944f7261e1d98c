''' <summary>برچسب فرمهای برنامه.</summary>
Public Class Z_Label
    Inherits Label
End Class
