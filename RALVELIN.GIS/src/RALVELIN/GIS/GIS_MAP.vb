' Groups point records from a table into named layers and turns each layer into a MapWinGIS point
' shapefile. Layers live in Z_Layers, while Name_Layer keeps their keys in first-seen order.
' Convert_TO_Shape and Point_Default_Zoom both index through Name_Layer, so it must stay aligned
' with the dictionary. Point_Default_Zoom picks a starting point for the view, and Create_Shape
' builds one shapefile per layer with five attribute fields per point.
Imports RALVELIN.GIS
Imports MapWinGIS
Imports AxMapWinGIS
Imports RALVELIN.Tools
Imports RALVELIN.CTL
Imports RALVELIN.Public
Imports RALVELIN.ClsMsgLog
Imports RALVELIN.Error


Namespace RALVELIN.GIS
Public Class GIS_MAP
    ''' <summary>
    ''' Keyed by the value in column 1 of the source table; for a repeated key, only the first row
    ''' seen creates a layer.
    ''' </summary>
    Public Z_Layers As New Dictionary(Of String, GIS_Z_Layers)
    Public Name_Layer As String()
    ''' <summary>
    ''' When set, Point_Default_Zoom returns this instead of a layer's first point.
    ''' </summary>
    Public Zoom_Location As GIS_Z_Point

    Public Sub New(ByVal DBL As DataTable, Optional ByVal Zoom_Location As GIS_Z_Point = Nothing)
        Dim C_Z_Layers As Integer

        Me.Zoom_Location = Zoom_Location
        Z_Layers.Clear()

        ' Rows whose key is already present are skipped, so a column 1 sequence A, B, A gives two
        ' layers and Name_Layer = {A, B}. Each new layer receives column 0, the key and the whole
        ' table.
        For i = 0 To DBL.Rows.Count - 1
            If Not Z_Layers.ContainsKey(DBL.Rows(i)(1)) Then

                Z_Layers.Add(DBL.Rows(i)(1), New GIS_Z_Layers(DBL.Rows(i)(0), DBL.Rows(i)(1), DBL))
                ' Grows the array by one for each new key, keeping it parallel to the dictionary's
                ' insertion order.
                ReDim Preserve Name_Layer(C_Z_Layers)
                Name_Layer(C_Z_Layers) = DBL.Rows(i)(1)
                C_Z_Layers += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Name_Layer takes the dictionary's keys in their order; an empty dictionary leaves it Nothing,
    ''' as an empty table does.
    ''' </summary>
    Public Sub New(ByVal Z_Layers As Dictionary(Of String, GIS_Z_Layers))
        ' The caller's dictionary is kept by reference, but Name_Layer is a snapshot, so keys
        ' added to the dictionary later do not appear in Name_Layer.
        Me.Z_Layers = Z_Layers
        If Z_Layers.Count > 0 Then Name_Layer = Z_Layers.Keys.ToArray
    End Sub

#Region "Function"
    Public Function Point_Default_Zoom() As GIS_Z_Point
        Dim layer As GIS_Z_Layers = Nothing

        If Name_Layer Is Nothing Then

            Return Nothing
        Else
            ' The single-layer and multi-layer branches both take the last name, so with layers A,
            ' B the default is the first point of B.
            Select Case Name_Layer.Length
                Case 0
                Case 1
                    Z_Layers.TryGetValue(Name_Layer(0), layer)
                Case Else
                    Z_Layers.TryGetValue(Name_Layer(Name_Layer.Length - 1), layer)
            End Select
            If Zoom_Location Is Nothing Then
                Return layer.Z_Points(0)
            Else
                Return Zoom_Location
            End If
        End If
    End Function

    Public Function Convert_TO_Shape() As MapWinGIS.Shapefile()
        ' Slot i holds the shapefile for Name_Layer(i). A layer whose build failed leaves Nothing
        ' in its slot.
        Dim Shapefile(Z_Layers.Count - 1) As MapWinGIS.Shapefile
        For i = 0 To Z_Layers.Count - 1
            Dim layer_2 As GIS_Z_Layers = Nothing

            Z_Layers.TryGetValue(Name_Layer(i), layer_2)
            Shapefile(i) = Create_Shape(layer_2.Z_Points)
        Next
        Return Shapefile
    End Function

    Private Function Create_Shape(ByVal DataTable As List(Of GIS_Z_Point)) As MapWinGIS.Shapefile
        Dim Shape_Points As New MapWinGIS.Shapefile
        Dim Shape_field As New Field
        Try
            Shape_Points.CreateNew("", ShpfileType.SHP_POINT)
            Shape_Points.StartEditingShapes(True)

            Shape_field = New Field
            Shape_field.Name = "Lat"
            Shape_field.Type = FieldType.DOUBLE_FIELD
            Shape_field.Width = 15
            ' Each field goes in at index 0, so the final order is reversed: Description, Code,
            ' Caption, Lon, Lat.
            Shape_Points.EditInsertField(Shape_field, 0)

            Shape_field = New Field
            Shape_field.Name = "Lon"
            Shape_field.Type = FieldType.DOUBLE_FIELD
            Shape_field.Width = 15
            Shape_Points.EditInsertField(Shape_field, 0)

            Shape_field = New Field
            Shape_field.Name = "Caption"
            Shape_field.Type = FieldType.STRING_FIELD
            Shape_field.Width = 50
            Shape_Points.EditInsertField(Shape_field, 0)

            Shape_field = New Field
            Shape_field.Name = "Code"
            Shape_field.Type = FieldType.STRING_FIELD
            Shape_field.Width = 25
            Shape_Points.EditInsertField(Shape_field, 0)

            Shape_field = New Field
            Shape_field.Name = "Description"
            Shape_field.Type = FieldType.STRING_FIELD
            Shape_field.Width = 100
            Shape_Points.EditInsertField(Shape_field, 0)

            Dim Shape_Point As New MapWinGIS.Shape
            Dim Point_GIS As New MapWinGIS.Point
            Dim b As Boolean
            ' Each shape is inserted at index 0, so row 0 is always the shape just added and the
            ' cell edits below target it. The finished order is reversed: points P1, P2, P3 end up
            ' as rows P3, P2, P1.
            For i = 0 To DataTable.Count - 1
                Point_GIS = New MapWinGIS.Point
                Shape_Point = New MapWinGIS.Shape

                Point_GIS.x = DataTable.Item(i).X
                Point_GIS.y = DataTable.Item(i).Y

                Shape_Point.Create(ShpfileType.SHP_POINT)
                Shape_Point.InsertPoint(Point_GIS, 0)

                b = Shape_Points.EditInsertShape(Shape_Point, 0)
                ' Fields are looked up by name, so their reversed order does not matter here. The
                ' code value gets a fixed "SLDC." prefix.
                b = Shape_Points.EditCellValue(Shape_Points.FieldIndexByName("Code"), 0, "SLDC." & CType(DataTable.Item(i).Code, String))
                b = Shape_Points.EditCellValue(Shape_Points.FieldIndexByName("Caption"), 0, DataTable.Item(i).Caption)
                b = Shape_Points.EditCellValue(Shape_Points.FieldIndexByName("Description"), 0, DataTable.Item(i).Description)
                b = Shape_Points.EditCellValue(Shape_Points.FieldIndexByName("Lon"), 0, Point_GIS.x)
                b = Shape_Points.EditCellValue(Shape_Points.FieldIndexByName("Lat"), 0, Point_GIS.y)
            Next

            Shape_Points.StopEditingShapes(True)
            Shape_Points.Save()

            Return Shape_Points
        Catch ex As Exception
            ' Any failure is reported through Error_Box and returns Nothing, not a partly built
            ' shapefile.
            E_Error.Error_Box(ex)
            Return Nothing
        End Try
    End Function
#End Region
End Class
End Namespace
