' Stand-in for AxMapWinGIS (the ActiveX map control of MapWinGIS; not served): a panel that draws its
' shapefile layers (polygons, lines, points, labels) and the drawings put on it, maps pixels to map units
' through its extents, and pans or zooms with the mouse by cursor mode. No tile servers are reached, and
' map units are taken to be degrees. Only the members RALVELIN.GIS calls.
Imports System.Drawing.Drawing2D
Imports MapWinGIS

Namespace AxMapWinGIS
    Public Class _DMapEvents_MouseDownEvent
        Public button As Short, shift As Short, x As Integer, y As Integer
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            Me.button = button : Me.shift = shift : Me.x = x : Me.y = y
        End Sub
    End Class
    Public Class _DMapEvents_MouseMoveEvent
        Public button As Short, shift As Short, x As Integer, y As Integer
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Integer, ByVal y As Integer)
            Me.button = button : Me.shift = shift : Me.x = x : Me.y = y
        End Sub
    End Class
    Public Class _DMapEvents_MeasuringChangedEvent
    End Class
    Public Class _DMapEvents_ShapeHighlightedEvent
        Public layerHandle As Integer, shapeIndex As Integer
    End Class
    Public Delegate Sub _DMapEvents_MouseDownEventHandler(ByVal sender As Object, ByVal e As _DMapEvents_MouseDownEvent)
    Public Delegate Sub _DMapEvents_MouseMoveEventHandler(ByVal sender As Object, ByVal e As _DMapEvents_MouseMoveEvent)

    Public Class AxMap
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Private Class Layer
            Public Handle As Integer, Shapefile As Shapefile, Visible As Boolean
        End Class
        ''' <summary>A drawn point (x2 = Nothing) or line; screen drawings are in pixels.</summary>
        Private Class Mark
            Public Screen As Boolean, x1 As Double, y1 As Double, x2 As Double?, y2 As Double, Size As Integer, Color As UInteger
        End Class

        Private ReadOnly Layers As New List(Of Layer)
        Private ReadOnly Marks As New List(Of Mark)
        Private ReadOnly Tip As New ToolTip
        Private _extents As New Extents With {.xMin = -180, .yMin = -90, .xMax = 180, .yMax = 90}
        Private nextHandle As Integer
        Private screenDrawing As Boolean
        Private dragFrom As System.Drawing.Point?

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Property OcxState As AxHost.State
        Public Property CursorMode As tkCursorMode = tkCursorMode.cmPan
        Public Property SendMouseDown As Boolean
        Public Property SendMouseMove As Boolean
        Public Property DisableWaitCursor As Boolean
        Public Property KnownExtents As tkKnownExtents
        ''' <summary>Kept only: the stand-in draws no tiles.</summary>
        Public Property TileProvider As Integer
        Public Event MouseDownEvent As _DMapEvents_MouseDownEventHandler
        Public Event MouseMoveEvent As _DMapEvents_MouseMoveEventHandler

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

#Region "Layers"
        Public ReadOnly Property NumLayers As Integer
            Get
                Return Layers.Count
            End Get
        End Property
        Private Function Find(ByVal handle As Integer) As Layer
            Return Layers.FirstOrDefault(Function(l) l.Handle = handle)
        End Function
        Public Function AddLayer(ByVal obj As Object, ByVal visible As Boolean) As Integer
            Dim sf = TryCast(obj, Shapefile)
            If sf Is Nothing Then Return -1
            Layers.Add(New Layer With {.Handle = nextHandle, .Shapefile = sf, .Visible = visible})
            If Layers.Count = 1 Then ZoomToMaxExtents()
            Invalidate()
            nextHandle += 1
            Return nextHandle - 1
        End Function
        Public Sub RemoveLayer(ByVal layerHandle As Integer)
            Layers.RemoveAll(Function(l) l.Handle = layerHandle)
            Invalidate()
        End Sub
        Public Sub RemoveAllLayers()
            Layers.Clear()
            Invalidate()
        End Sub
        Public ReadOnly Property LayerHandle(ByVal layerPosition As Integer) As Integer
            Get
                Return If(layerPosition >= 0 AndAlso layerPosition < Layers.Count, Layers(layerPosition).Handle, -1)
            End Get
        End Property
        ''' <summary>Layers get no name when added, so every name is "".</summary>
        Public ReadOnly Property LayerName(ByVal layerHandle As Integer) As String
            Get
                Return ""
            End Get
        End Property
        Public ReadOnly Property LayerFilename(ByVal layerHandle As Integer) As String
            Get
                Dim l = Find(layerHandle)
                Return If(l Is Nothing, "", l.Shapefile.Filename)
            End Get
        End Property
        Public Property LayerVisible(ByVal layerHandle As Integer) As Boolean
            Get
                Dim l = Find(layerHandle)
                Return l IsNot Nothing AndAlso l.Visible
            End Get
            Set(ByVal value As Boolean)
                Dim l = Find(layerHandle)
                If l IsNot Nothing Then l.Visible = value : Invalidate()
            End Set
        End Property
        Public ReadOnly Property Shapefile(ByVal layerHandle As Integer) As Shapefile
            Get
                Dim l = Find(layerHandle)
                Return If(l Is Nothing, Nothing, l.Shapefile)
            End Get
        End Property
        Public Function GetObject(ByVal layerHandle As Integer) As Object
            Return Shapefile(layerHandle)
        End Function
#End Region

#Region "Extents and scale"
        ''' <summary>A copy: changes reach the map only when set back.</summary>
        Public Property Extents As Extents
            Get
                Return New Extents With {.xMin = _extents.xMin, .yMin = _extents.yMin, .xMax = _extents.xMax, .yMax = _extents.yMax}
            End Get
            Set(ByVal value As Extents)
                If value Is Nothing OrElse value.xMax <= value.xMin OrElse value.yMax <= value.yMin Then Return
                _extents = New Extents With {.xMin = value.xMin, .yMin = value.yMin, .xMax = value.xMax, .yMax = value.yMax}
                Invalidate()
            End Set
        End Property

        Public Sub PixelToProj(ByVal pixelX As Double, ByVal pixelY As Double, ByRef projX As Double, ByRef projY As Double)
            projX = _extents.xMin + pixelX * (_extents.xMax - _extents.xMin) / Math.Max(1, Width)
            projY = _extents.yMax - pixelY * (_extents.yMax - _extents.yMin) / Math.Max(1, Height)
        End Sub
        Private Function ToPixel(ByVal x As Double, ByVal y As Double) As PointF
            Return New PointF(CSng((x - _extents.xMin) * Width / (_extents.xMax - _extents.xMin)), CSng((_extents.yMax - y) * Height / (_extents.yMax - _extents.yMin)))
        End Function
        ''' <summary>Map units are degrees, so the projection leaves them as they are.</summary>
        Public Sub DegreesToProj(ByVal degreesLngX As Double, ByVal degreesLatY As Double, ByRef projX As Double, ByRef projY As Double)
            projX = degreesLngX : projY = degreesLatY
        End Sub

        ''' <summary>Map width in metres (degrees at the centre latitude) over the screen width in metres at 96 dpi.</summary>
        Public Property CurrentScale As Double
            Get
                Dim lat = (_extents.yMin + _extents.yMax) / 2
                Return (_extents.xMax - _extents.xMin) * 111320 * Math.Cos(lat * Math.PI / 180) / (Math.Max(1, Width) / 96.0 * 0.0254)
            End Get
            Set(ByVal value As Double)
                Dim current = CurrentScale
                If current > 0 AndAlso value > 0 Then ZoomBy(value / current, (_extents.xMin + _extents.xMax) / 2, (_extents.yMin + _extents.yMax) / 2)
            End Set
        End Property

        Private Sub ZoomBy(ByVal factor As Double, ByVal cx As Double, ByVal cy As Double)
            Dim w = (_extents.xMax - _extents.xMin) * factor / 2, h = (_extents.yMax - _extents.yMin) * factor / 2
            Extents = New Extents With {.xMin = cx - w, .yMin = cy - h, .xMax = cx + w, .yMax = cy + h}
        End Sub
        Public Sub ZoomIn(ByVal percent As Double)
            ZoomBy(1 - percent, (_extents.xMin + _extents.xMax) / 2, (_extents.yMin + _extents.yMax) / 2)
        End Sub
        Public Sub ZoomOut(ByVal percent As Double)
            ZoomBy(1 + percent, (_extents.xMin + _extents.xMax) / 2, (_extents.yMin + _extents.yMax) / 2)
        End Sub
        Private Sub ZoomToLayers(ByVal visibleOnly As Boolean)
            Dim e = MapWinGIS.Extents.Around(Layers.Where(Function(l) l.Visible OrElse Not visibleOnly).SelectMany(Function(l) l.Shapefile.Shapes).SelectMany(Function(s) s.Points))
            If e Is Nothing Then Return
            Dim padX = Math.Max((e.xMax - e.xMin) * 0.05, 0.01), padY = Math.Max((e.yMax - e.yMin) * 0.05, 0.01)
            Extents = New Extents With {.xMin = e.xMin - padX, .yMin = e.yMin - padY, .xMax = e.xMax + padX, .yMax = e.yMax + padY}
        End Sub
        Public Sub ZoomToMaxExtents()
            ZoomToLayers(False)
        End Sub
        Public Sub ZoomToMaxVisibleExtents()
            ZoomToLayers(True)
        End Sub
#End Region

#Region "Drawings"
        Public Function NewDrawing(ByVal projection As tkDrawReferenceList) As Integer
            screenDrawing = projection = tkDrawReferenceList.dlScreenReferencedList
            Return Marks.Count
        End Function
        Public Sub ClearDrawings()
            Marks.Clear() : Invalidate()
        End Sub
        Public Sub DrawPoint(ByVal x As Double, ByVal y As Double, ByVal pixelSize As Integer, ByVal color As UInteger)
            Marks.Add(New Mark With {.Screen = screenDrawing, .x1 = x, .y1 = y, .Size = pixelSize, .Color = color}) : Invalidate()
        End Sub
        Public Sub DrawLine(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal pixelWidth As Integer, ByVal color As UInteger)
            Marks.Add(New Mark With {.Screen = screenDrawing, .x1 = x1, .y1 = y1, .x2 = x2, .y2 = y2, .Size = pixelWidth, .Color = color}) : Invalidate()
        End Sub
        Public Sub Redraw()
            Invalidate()
        End Sub
        Public Sub ShowToolTip(ByVal text As String, ByVal milliseconds As Integer)
            Tip.Show(text, Me, PointToClient(Cursor.Position), milliseconds)
        End Sub
#End Region

#Region "Mouse"
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If SendMouseDown Then RaiseEvent MouseDownEvent(Me, New _DMapEvents_MouseDownEvent(ButtonCode(e.Button), 0, e.X, e.Y))
            Dim x, y As Double
            PixelToProj(e.X, e.Y, x, y)
            Select Case CursorMode
                Case tkCursorMode.cmPan : dragFrom = e.Location
                Case tkCursorMode.cmZoomIn : ZoomBy(0.5, x, y)
                Case tkCursorMode.cmZoomOut : ZoomBy(2, x, y)
            End Select
        End Sub
        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If dragFrom.HasValue Then
                Dim dx = (dragFrom.Value.X - e.X) * (_extents.xMax - _extents.xMin) / Math.Max(1, Width)
                Dim dy = (e.Y - dragFrom.Value.Y) * (_extents.yMax - _extents.yMin) / Math.Max(1, Height)
                Extents = New Extents With {.xMin = _extents.xMin + dx, .yMin = _extents.yMin + dy, .xMax = _extents.xMax + dx, .yMax = _extents.yMax + dy}
                dragFrom = e.Location
            End If
            If SendMouseMove Then RaiseEvent MouseMoveEvent(Me, New _DMapEvents_MouseMoveEvent(ButtonCode(e.Button), 0, e.X, e.Y))
        End Sub
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            dragFrom = Nothing
        End Sub
        Private Shared Function ButtonCode(ByVal b As MouseButtons) As Short
            Return If(b = MouseButtons.Left, 1S, If(b = MouseButtons.Right, 2S, If(b = MouseButtons.Middle, 4S, 0S)))
        End Function
#End Region

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim scale = CurrentScale
            For Each l In Layers.Where(Function(x) x.Visible)
                Dim sf = l.Shapefile, opt = sf.DefaultDrawingOptions
                If opt.DynamicVisibility AndAlso (scale < opt.MinVisibleScale OrElse scale > opt.MaxVisibleScale) Then Continue For
                For Each s In sf.Shapes.Where(Function(x) x.Points.Count > 0)
                    Dim rings = s.Rings().Select(Function(r) r.Select(Function(p) ToPixel(p.x, p.y)).ToArray()).ToList()
                    Select Case s.Type
                        Case ShpfileType.SHP_POLYGON
                            Dim fill = If(s.Category >= 0 AndAlso s.Category < sf.Categories.Items.Count, sf.Categories.Items(s.Category).DrawingOptions.FillColor, opt.FillColor)
                            Using b As New SolidBrush(fill)
                                For Each r In rings.Where(Function(x) x.Length > 2) : g.FillPolygon(b, r) : g.DrawPolygon(Pens.DimGray, r) : Next
                            End Using
                        Case ShpfileType.SHP_POLYLINE
                            For Each r In rings.Where(Function(x) x.Length > 1)
                                If opt.UseLinePattern AndAlso opt.LinePattern IsNot Nothing Then
                                    For Each ln In opt.LinePattern.Lines
                                        Using p As New Pen(MapWinGIS.Utils.ToColor(ln.Item1), ln.Item2)
                                            If ln.Item3 = tkDashStyle.dsDot Then p.DashStyle = DashStyle.Dot
                                            g.DrawLines(p, r)
                                        End Using
                                    Next
                                Else
                                    g.DrawLines(Pens.DimGray, r)
                                End If
                            Next
                        Case Else
                            Dim c = rings(0)(0)
                            If opt.PointType = tkPointSymbolType.ptSymbolPicture AndAlso opt.Picture IsNot Nothing AndAlso opt.Picture.Picture IsNot Nothing Then
                                Dim pic = opt.Picture.Picture
                                g.DrawImage(pic, c.X - pic.Width \ 2, c.Y - pic.Height \ 2)
                            Else
                                g.FillEllipse(Brushes.SteelBlue, c.X - 4, c.Y - 4, 8, 8)
                            End If
                    End Select
                Next
                Using f As New Font(sf.Labels.FontName, 9)
                    For Each lb In sf.Labels.Items
                        Dim p = ToPixel(lb.Item2, lb.Item3)
                        Dim size = g.MeasureString(lb.Item1, f)
                        If sf.Labels.FrameVisible Then
                            Using b As New SolidBrush(Color.FromArgb(sf.Labels.FrameTransparency, MapWinGIS.Utils.ToColor(sf.Labels.FrameBackColor)))
                                g.FillRectangle(b, p.X + 6, p.Y - size.Height / 2, size.Width, size.Height)
                            End Using
                        End If
                        g.DrawString(lb.Item1, f, Brushes.Black, p.X + 6, p.Y - size.Height / 2)
                    Next
                End Using
            Next
            For Each m In Marks
                Dim a = If(m.Screen, New PointF(CSng(m.x1), CSng(m.y1)), ToPixel(m.x1, m.y1))
                Using p As New Pen(MapWinGIS.Utils.ToColor(m.Color), m.Size), b As New SolidBrush(MapWinGIS.Utils.ToColor(m.Color))
                    If m.x2.HasValue Then
                        g.DrawLine(p, a, If(m.Screen, New PointF(CSng(m.x2.Value), CSng(m.y2)), ToPixel(m.x2.Value, m.y2)))
                    Else
                        g.FillEllipse(b, a.X - m.Size / 2.0F, a.Y - m.Size / 2.0F, m.Size, m.Size)
                    End If
                End Using
            Next
        End Sub
    End Class
End Namespace
