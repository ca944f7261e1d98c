' Holds one point: an integer code, X and Y coordinates, and caption and description text.
Namespace RALVELIN.GIS
Public Class GIS_Z_Point
    Property Code As Int64
    Property X As Double
    Property Y As Double
    Property Caption As String
    Property Description As String

    ''' <summary>
    ''' The parameter order (code, caption, description, X, Y) matches the DataTable column order
    ''' used by GIS_Z_Layers.
    ''' </summary>
    Public Sub New(ByVal Code As Int64, ByVal Caption As String, ByVal Description As String, ByVal X As Double, ByVal Y As Double)
        Me.X = X
        Me.Y = Y
        Me.Code = Code
        Me.Caption = Caption
        Me.Description = Description
    End Sub
End Class
End Namespace
