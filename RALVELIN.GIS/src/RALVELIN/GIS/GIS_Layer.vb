Namespace RALVELIN.GIS
''' <summary>
''' The kinds of map layer: the Noe_Layer column (column 0) of the table a GIS_MAP is built from.
''' </summary>
Public Class GIS_Layer
    Public Enum enuLayer
        ''' <summary>The office (branch) point.</summary>
        Cartable = 1
    End Enum
End Class
End Namespace
