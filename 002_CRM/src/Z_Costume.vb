''' <summary>
''' جای ستونهای سفارشی (ECO_...) جدول Name_Table در فرم سند.
''' </summary>
Public Class Z_Costume
    Inherits Panel
    Public Property Name_Table As String
End Class
