' Groups points under a named layer with an integer type. The points come either from a list
' passed in or from the rows of a DataTable whose second column matches the layer name. Each row's
' values are turned into a GIS_Z_Point.
Namespace RALVELIN.GIS
Public Class GIS_Z_Layers
    Property Type_Layer As Integer
    Property Name_Layer As String


    Public Z_Points As New List(Of GIS_Z_Point)

    Public Sub New(ByVal Type_Layer As Integer, ByVal Name_Layer As String, ByVal Z_Points As List(Of GIS_Z_Point))
        Me.Type_Layer = Type_Layer
        Me.Name_Layer = Name_Layer
        ' The caller's list object itself becomes Z_Points, so later changes through either
        ' reference affect the same points.
        Me.Z_Points = Z_Points
    End Sub

    Public Sub New(ByVal Type_Layer As Integer, ByVal Name_Layer As String, ByVal DBL As DataTable)
        Me.Type_Layer = Type_Layer
        Me.Name_Layer = Name_Layer
        Z_Points.Clear()
        ' If the table has no rows or none match, the layer keeps an empty point list.
        For i As Integer = 0 To DBL.Rows.Count - 1
            ' Only this layer's rows (column 1) are taken; columns 2 to 6 map to Code, Caption,
            ' Description, X, Y.
            If DBL.Rows(i).Item(1) = Name_Layer Then Z_Points.Add(New GIS_Z_Point(DBL.Rows(i).Item(2), DBL.Rows(i).Item(3), DBL.Rows(i).Item(4), DBL.Rows(i).Item(5), DBL.Rows(i).Item(6)))
        Next
    End Sub


End Class
End Namespace
