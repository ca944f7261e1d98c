' Stand-in for MapWinGIS (not served): its enums, points, shapes, fields, drawing settings, labels and
' categories, and the shapefile held in memory that reads and writes ESRI .shp/.shx/.dbf files (text in
' UTF-8). Only the members RALVELIN.GIS calls.
Imports System.IO
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace MapWinGIS
    Public Enum ShpfileType
        SHP_NULLSHAPE = 0
        SHP_POINT = 1
        SHP_POLYLINE = 3
        SHP_POLYGON = 5
    End Enum
    Public Enum FieldType
        STRING_FIELD
        INTEGER_FIELD
        DOUBLE_FIELD
    End Enum
    Public Enum tkCursorMode
        cmZoomIn
        cmZoomOut
        cmPan
        cmNone
        cmMeasure
        cmMoveShapes
    End Enum
    Public Enum tkDrawReferenceList
        dlScreenReferencedList
        dlSpatiallyReferencedList
    End Enum
    ''' <summary>Countries' extents by number; the stand-in keeps the number only.</summary>
    Public Enum tkKnownExtents
        keNone = -1
    End Enum
    Public Enum tkLabelFrameType
        lfRectangle
    End Enum
    Public Enum tkLabelPositioning
        lpNone
        lpCentroid
        lpLongestSegement
    End Enum
    Public Enum tkMapColor
        Black
        DarkBlue
        Green
        LightBlue
        Red
        White
        WhiteSmoke
        Yellow
    End Enum
    Public Enum tkOgrEncoding
        oseUtf8
    End Enum
    Public Enum tkPointSymbolType
        ptSymbolStandard
        ptSymbolPicture
    End Enum
    Public Enum tkTextRenderingHint
        HintAntiAlias
    End Enum
    Public Enum tkDashStyle
        dsSolid
        dsDot
    End Enum
    Public Enum tkClassificationType
        ctNaturalBreaks
    End Enum
    Public Enum tkColorSchemeType
        ctSchemeRandom
        ctSchemeGraduated
    End Enum
    Public Enum SelectMode
        INTERSECTION
    End Enum

    Public Class Point
        Public Property x As Double
        Public Property y As Double
    End Class

    Public Class Extents
        Public Property xMin As Double
        Public Property yMin As Double
        Public Property xMax As Double
        Public Property yMax As Double
        Public Sub SetBounds(ByVal xMin As Double, ByVal yMin As Double, ByVal zMin As Double, ByVal xMax As Double, ByVal yMax As Double, ByVal zMax As Double)
            Me.xMin = xMin : Me.yMin = yMin : Me.xMax = xMax : Me.yMax = yMax
        End Sub
        Friend Function Intersects(ByVal e As Extents) As Boolean
            Return e.xMin <= xMax AndAlso e.xMax >= xMin AndAlso e.yMin <= yMax AndAlso e.yMax >= yMin
        End Function
        Friend Shared Function Around(ByVal pts As IEnumerable(Of MapWinGIS.Point)) As Extents
            If Not pts.Any() Then Return Nothing
            Return New Extents With {.xMin = pts.Min(Function(p) p.x), .yMin = pts.Min(Function(p) p.y), .xMax = pts.Max(Function(p) p.x), .yMax = pts.Max(Function(p) p.y)}
        End Function
    End Class

    Public Class Field
        Public Property Name As String
        Public Property Type As FieldType
        Public Property Width As Integer = 10
    End Class

    Public Class Shape
        Friend Points As New List(Of MapWinGIS.Point)
        Friend Parts As New List(Of Integer)
        Friend Type As ShpfileType
        Friend Category As Integer = -1
        Public Function Create(ByVal shpType As ShpfileType) As Boolean
            Type = shpType : Points.Clear() : Parts.Clear() : Parts.Add(0)
            Return True
        End Function
        Public Function InsertPoint(ByVal pt As MapWinGIS.Point, ByRef pointIndex As Integer) As Boolean
            pointIndex = Math.Max(0, Math.Min(pointIndex, Points.Count))
            Points.Insert(pointIndex, pt)
            Return True
        End Function
        Public Function Point(ByVal pointIndex As Integer) As MapWinGIS.Point
            If pointIndex < 0 OrElse pointIndex >= Points.Count Then Return Nothing
            Return Points(pointIndex)
        End Function
        ''' <summary>The points of each part.</summary>
        Friend Iterator Function Rings() As IEnumerable(Of List(Of MapWinGIS.Point))
            For k = 0 To Parts.Count - 1
                Dim last = If(k + 1 < Parts.Count, Parts(k + 1), Points.Count)
                Yield Points.GetRange(Parts(k), last - Parts(k))
            Next
        End Function
        Friend Function Centre() As MapWinGIS.Point
            Return New MapWinGIS.Point With {.x = Points.Average(Function(p) p.x), .y = Points.Average(Function(p) p.y)}
        End Function
    End Class

    Public Class Table
        Private ReadOnly Owner As Shapefile
        Friend Sub New(ByVal owner As Shapefile)
            Me.Owner = owner
        End Sub
        Public Function Field(ByVal fieldIndex As Integer) As Field
            Return Owner.Field(fieldIndex)
        End Function
    End Class

    Public Class Image
        Friend Picture As System.Drawing.Image
        Public Function Open(ByVal fileName As String) As Boolean
            If Not File.Exists(fileName) Then Return False
            Try
                Picture = If(fileName.EndsWith(".ico", StringComparison.OrdinalIgnoreCase), New Icon(fileName).ToBitmap(), System.Drawing.Image.FromFile(fileName))
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    Public Class LinePattern
        Friend Lines As New List(Of Tuple(Of UInteger, Single, tkDashStyle))
        Public Sub AddLine(ByVal color As UInteger, ByVal width As Single, ByVal style As tkDashStyle)
            Lines.Add(Tuple.Create(color, width, style))
        End Sub
    End Class

    Public Class Utils
        ''' <summary>The colour as an OLE colour (red in the low byte).</summary>
        Public Function ColorByName(ByVal name As tkMapColor) As UInteger
            Dim c = Color.FromName(name.ToString())
            Return CUInt(c.R) Or (CUInt(c.G) << 8) Or (CUInt(c.B) << 16)
        End Function
        Friend Shared Function ToColor(ByVal ole As UInteger) As Color
            Return Color.FromArgb(CInt(ole And &HFF), CInt((ole >> 8) And &HFF), CInt((ole >> 16) And &HFF))
        End Function
    End Class

    Public Class ColorScheme
        Friend Color1 As Color = Color.Green
        Friend Color2 As Color = Color.Yellow
        Public Sub SetColors2(ByVal color1 As tkMapColor, ByVal color2 As tkMapColor)
            Me.Color1 = Color.FromName(color1.ToString()) : Me.Color2 = Color.FromName(color2.ToString())
        End Sub
    End Class

    Public Class GlobalSettings
        Public Property OgrStringEncoding As tkOgrEncoding
    End Class

    Public Class ShapeDrawingSettings
        Public Property DynamicVisibility As Boolean
        Public Property MinVisibleScale As Double
        Public Property MaxVisibleScale As Double = 100000000.0
        Public Property PointType As tkPointSymbolType
        Public Property Picture As Image
        Public Property LinePattern As LinePattern
        Public Property UseLinePattern As Boolean
        Friend FillColor As Color = Color.Beige
    End Class

    Public Class Labels
        Private ReadOnly Owner As Shapefile
        Friend Items As New List(Of Tuple(Of String, Double, Double))
        Friend Sub New(ByVal owner As Shapefile)
            Me.Owner = owner
        End Sub
        Public Property FrameVisible As Boolean
        Public Property FrameType As tkLabelFrameType
        Public Property FrameTransparency As Integer = 255
        Public Property FrameBackColor As UInteger = &HFFFFFFUI
        Public Property FontName As String = "Tahoma"
        Public Property TextRenderingHint As tkTextRenderingHint
        Public Property AvoidCollisions As Boolean

        ''' <summary>One label per shape at its centre, for an expression "[field]"; others give none.</summary>
        Public Function Generate(ByVal expression As String, ByVal method As tkLabelPositioning, ByVal labelsOneByOne As Boolean) As Integer
            Items.Clear()
            Dim m = Regex.Match(expression, "^\[(.+)\]$")
            Dim f = If(m.Success, Owner.FieldIndexByName(m.Groups(1).Value), -1)
            If f < 0 Then Return 0
            For i = 0 To Owner.NumShapes - 1
                If Owner.Shape(i).Points.Count = 0 Then Continue For
                Dim c = Owner.Shape(i).Centre()
                Items.Add(Tuple.Create(Convert.ToString(Owner.CellValue(f, i)), c.x, c.y))
            Next
            Return Items.Count
        End Function

        Public Sub AddLabel(ByVal text As String, ByVal x As Double, ByVal y As Double, ByVal rotation As Double, ByVal category As Integer)
            Items.Add(Tuple.Create(text, x, y))
        End Sub
    End Class

    Public Class ShapefileCategory
        Public Property Name As String
        Public Property Expression As String
        Public ReadOnly Property DrawingOptions As New ShapeDrawingSettings
    End Class

    Public Class ShapefileCategories
        Private ReadOnly Owner As Shapefile
        Friend Items As New List(Of ShapefileCategory)
        Friend Sub New(ByVal owner As Shapefile)
            Me.Owner = owner
        End Sub

        Public Function Add(ByVal name As String) As ShapefileCategory
            Dim c As New ShapefileCategory With {.Name = name}
            Items.Add(c)
            Return c
        End Function

        ''' <summary>One category per distinct value of the field, the first numClasses in sorted order.</summary>
        Public Function Generate(ByVal fieldIndex As Integer, ByVal classification As tkClassificationType, ByVal numClasses As Integer) As Boolean
            If fieldIndex < 0 OrElse fieldIndex >= Owner.NumFields Then Return False
            Items.Clear()
            Dim values = Enumerable.Range(0, Owner.NumShapes).Select(Function(i) Convert.ToString(Owner.CellValue(fieldIndex, i))).Distinct().OrderBy(Function(v) v).Take(numClasses)
            For Each v In values
                Add(v).Expression = "[" & Owner.Field(fieldIndex).Name & "]=""" & v & """"
            Next
            Return True
        End Function

        Public Sub ApplyColorScheme(ByVal type As tkColorSchemeType, ByVal scheme As ColorScheme)
            Dim rnd As New Random()
            For i = 0 To Items.Count - 1
                Dim t = If(type = tkColorSchemeType.ctSchemeRandom, rnd.NextDouble(), If(Items.Count > 1, i / (Items.Count - 1), 0.0))
                Dim c1 = scheme.Color1, c2 = scheme.Color2
                Items(i).DrawingOptions.FillColor = Color.FromArgb(CInt(c1.R + (CInt(c2.R) - c1.R) * t), CInt(c1.G + (CInt(c2.G) - c1.G) * t), CInt(c1.B + (CInt(c2.B) - c1.B) * t))
            Next
        End Sub

        ''' <summary>Each shape takes the first category whose expression [field]="value" it meets.</summary>
        Public Sub ApplyExpressions()
            For i = 0 To Owner.NumShapes - 1
                Owner.Shape(i).Category = -1
                For k = 0 To Items.Count - 1
                    Dim m = Regex.Match(If(Items(k).Expression, ""), "^\s*\[(.+?)\]\s*=\s*""(.*)""\s*$")
                    Dim f = If(m.Success, Owner.FieldIndexByName(m.Groups(1).Value), -1)
                    If f >= 0 AndAlso Convert.ToString(Owner.CellValue(f, i)) = m.Groups(2).Value Then Owner.Shape(i).Category = k : Exit For
                Next
            Next
        End Sub
    End Class

    Public Class Shapefile
        Friend ReadOnly Shapes As New List(Of Shape)
        Friend ReadOnly Fields As New List(Of Field)
        Friend ReadOnly Rows As New List(Of List(Of Object))
        Private _filename As String = ""
        Private _type As ShpfileType

        Public Sub New()
            Labels = New Labels(Me) : Categories = New ShapefileCategories(Me) : Table = New Table(Me)
        End Sub

        Public ReadOnly Property Labels As Labels
        Public ReadOnly Property Categories As ShapefileCategories
        Public ReadOnly Property Table As Table
        Public ReadOnly Property DefaultDrawingOptions As New ShapeDrawingSettings
        Public ReadOnly Property Filename As String
            Get
                Return _filename
            End Get
        End Property
        Public ReadOnly Property ShapefileType As ShpfileType
            Get
                Return _type
            End Get
        End Property
        Public ReadOnly Property NumShapes As Integer
            Get
                Return Shapes.Count
            End Get
        End Property
        Public ReadOnly Property NumFields As Integer
            Get
                Return Fields.Count
            End Get
        End Property

        Public Function Shape(ByVal shapeIndex As Integer) As Shape
            Return If(shapeIndex >= 0 AndAlso shapeIndex < Shapes.Count, Shapes(shapeIndex), Nothing)
        End Function
        Public Function Field(ByVal fieldIndex As Integer) As Field
            Return If(fieldIndex >= 0 AndAlso fieldIndex < Fields.Count, Fields(fieldIndex), Nothing)
        End Function
        Public Function CellValue(ByVal fieldIndex As Integer, ByVal shapeIndex As Integer) As Object
            If shapeIndex < 0 OrElse shapeIndex >= Rows.Count OrElse fieldIndex < 0 OrElse fieldIndex >= Fields.Count Then Return Nothing
            Return Rows(shapeIndex)(fieldIndex)
        End Function
        Public Function FieldIndexByName(ByVal fieldName As String) As Integer
            Return Fields.FindIndex(Function(f) String.Equals(f.Name, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>An empty file name keeps the shapefile in memory only.</summary>
        Public Function CreateNew(ByVal shapefileName As String, ByVal shapefileType As ShpfileType) As Boolean
            Shapes.Clear() : Fields.Clear() : Rows.Clear() : Labels.Items.Clear() : Categories.Items.Clear()
            _filename = If(shapefileName, "") : _type = shapefileType
            Return True
        End Function

        ''' <summary>Drops what is held in memory; the files are not held open.</summary>
        Public Function Close() As Boolean
            Return CreateNew("", ShpfileType.SHP_NULLSHAPE)
        End Function

        ' Editing mode is not tracked: edits are taken at any time.
        Public Function StartEditingShapes(ByVal startEditTable As Boolean) As Boolean
            Return True
        End Function
        Public Function StopEditingShapes(ByVal applyChanges As Boolean, Optional ByVal stopEditTable As Boolean = True) As Boolean
            If applyChanges AndAlso _filename <> "" Then Return Save()
            Return True
        End Function
        ''' <summary>Writes .shp, .shx and .dbf; an in-memory shapefile has nowhere to go.</summary>
        Public Function Save() As Boolean
            If _filename = "" Then Return False
            WriteFiles()
            Return True
        End Function

        Public Function EditInsertField(ByVal newField As Field, ByRef fieldIndex As Integer) As Boolean
            fieldIndex = Math.Max(0, Math.Min(fieldIndex, Fields.Count))
            Fields.Insert(fieldIndex, New Field With {.Name = newField.Name, .Type = newField.Type, .Width = newField.Width})
            For Each r In Rows
                r.Insert(fieldIndex, Nothing)
            Next
            Return True
        End Function
        Public Function EditInsertShape(ByVal newShape As Shape, ByRef shapeIndex As Integer) As Boolean
            shapeIndex = Math.Max(0, Math.Min(shapeIndex, Shapes.Count))
            Shapes.Insert(shapeIndex, newShape)
            Rows.Insert(shapeIndex, Enumerable.Repeat(Of Object)(Nothing, Fields.Count).ToList())
            Return True
        End Function
        ''' <summary>False for a missing field or shape, or a value the field's type can't hold; text is cut to the field width.</summary>
        Public Function EditCellValue(ByVal fieldIndex As Integer, ByVal shapeIndex As Integer, ByVal newVal As Object) As Boolean
            If fieldIndex < 0 OrElse fieldIndex >= Fields.Count OrElse shapeIndex < 0 OrElse shapeIndex >= Rows.Count Then Return False
            Dim f = Fields(fieldIndex)
            If f.Type <> FieldType.STRING_FIELD AndAlso Not IsNumeric(newVal) Then Return False
            Select Case f.Type
                Case FieldType.DOUBLE_FIELD : newVal = CDbl(newVal)
                Case FieldType.INTEGER_FIELD : newVal = CInt(newVal)
                Case Else : newVal = Left(Convert.ToString(newVal), f.Width)
            End Select
            Rows(shapeIndex)(fieldIndex) = newVal
            Return True
        End Function

        Public Function SelectShapes(ByVal boundBox As Extents, ByVal tolerance As Double, ByVal selectMode As SelectMode, ByRef result As Integer()) As Boolean
            result = Enumerable.Range(0, Shapes.Count).Where(Function(i) Shapes(i).Points.Count > 0 AndAlso boundBox.Intersects(Extents.Around(Shapes(i).Points))).ToArray()
            Return result.Length > 0
        End Function

        ''' <summary>Whether the point lies inside the polygon shape (even-odd rule over its parts).</summary>
        Public Function PointInShape(ByVal shapeIndex As Integer, ByVal x As Double, ByVal y As Double) As Boolean
            Dim s = Shape(shapeIndex)
            If s Is Nothing OrElse s.Type <> ShpfileType.SHP_POLYGON Then Return False
            Dim inside = False
            For Each ring In s.Rings()
                For i = 0 To ring.Count - 1
                    Dim a = ring(i), b = ring((i + 1) Mod ring.Count)
                    If (a.y > y) <> (b.y > y) AndAlso x < (b.x - a.x) * (y - a.y) / (b.y - a.y) + a.x Then inside = Not inside
                Next
            Next
            Return inside
        End Function

        Public Function Open(ByVal shpFilename As String) As Boolean
            If Not File.Exists(shpFilename) Then Return False
            CreateNew(shpFilename, ShpfileType.SHP_NULLSHAPE)
            Using r As New BinaryReader(File.OpenRead(shpFilename))
                r.BaseStream.Position = 32
                _type = CType(r.ReadInt32(), ShpfileType)
                r.BaseStream.Position = 100
                While r.BaseStream.Position + 12 <= r.BaseStream.Length
                    ReadBE(r)
                    Dim nextRecord = r.BaseStream.Position + 4 + 2L * ReadBE(r)
                    Dim s As New Shape
                    s.Create(CType(r.ReadInt32(), ShpfileType))
                    If s.Type = ShpfileType.SHP_POINT Then
                        s.Points.Add(New MapWinGIS.Point With {.x = r.ReadDouble(), .y = r.ReadDouble()})
                    ElseIf s.Type <> ShpfileType.SHP_NULLSHAPE Then
                        r.BaseStream.Position += 32
                        Dim nParts = r.ReadInt32(), nPoints = r.ReadInt32()
                        s.Parts.Clear()
                        For k = 1 To nParts : s.Parts.Add(r.ReadInt32()) : Next
                        For k = 1 To nPoints : s.Points.Add(New MapWinGIS.Point With {.x = r.ReadDouble(), .y = r.ReadDouble()}) : Next
                    End If
                    Shapes.Add(s) : Rows.Add(New List(Of Object))
                    r.BaseStream.Position = nextRecord
                End While
            End Using
            Dim dbf = Path.ChangeExtension(shpFilename, ".dbf")
            If File.Exists(dbf) Then ReadDbf(dbf)
            For Each row In Rows
                While row.Count < Fields.Count : row.Add(Nothing) : End While
            Next
            Return True
        End Function

        Private Sub ReadDbf(ByVal dbfPath As String)
            Dim data = File.ReadAllBytes(dbfPath)
            Dim count = BitConverter.ToInt32(data, 4), headLen = BitConverter.ToInt16(data, 8), recLen = BitConverter.ToInt16(data, 10)
            Dim offsets As New List(Of Integer), pos = 32, offset = 1
            While data(pos) <> &HD
                Dim kind = ChrW(data(pos + 11))
                Fields.Add(New Field With {.Name = Encoding.ASCII.GetString(data, pos, 11).TrimEnd(ChrW(0)), .Width = data(pos + 16),
                           .Type = If(kind = "N"c OrElse kind = "F"c, If(data(pos + 17) > 0, FieldType.DOUBLE_FIELD, FieldType.INTEGER_FIELD), FieldType.STRING_FIELD)})
                offsets.Add(offset) : offset += data(pos + 16) : pos += 32
            End While
            For i = 0 To Math.Min(count, Rows.Count) - 1
                For k = 0 To Fields.Count - 1
                    Dim text = Encoding.UTF8.GetString(data, headLen + i * recLen + offsets(k), Fields(k).Width).Trim()
                    Dim value As Object = text
                    If Fields(k).Type <> FieldType.STRING_FIELD Then value = If(text = "", Nothing, CObj(Double.Parse(text, CultureInfo.InvariantCulture)))
                    If Fields(k).Type = FieldType.INTEGER_FIELD AndAlso value IsNot Nothing Then value = CInt(value)
                    Rows(i).Add(value)
                Next
            Next
        End Sub

        Private Sub WriteFiles()
            Dim shpPath = If(Path.HasExtension(_filename), _filename, _filename & ".shp")
            Dim records = Shapes.Select(Function(s) ShapeBytes(s)).ToList()
            Dim box = If(Extents.Around(Shapes.SelectMany(Function(s) s.Points)), New Extents)
            Using shp As New BinaryWriter(File.Create(shpPath)), shx As New BinaryWriter(File.Create(Path.ChangeExtension(shpPath, ".shx")))
                WriteHeader(shp, 50 + records.Sum(Function(b) 4 + b.Length \ 2), box)
                WriteHeader(shx, 50 + 4 * records.Count, box)
                Dim offset = 50
                For i = 0 To records.Count - 1
                    WriteBE(shx, offset) : WriteBE(shx, records(i).Length \ 2)
                    WriteBE(shp, i + 1) : WriteBE(shp, records(i).Length \ 2) : shp.Write(records(i))
                    offset += 4 + records(i).Length \ 2
                Next
            End Using
            WriteDbf(Path.ChangeExtension(shpPath, ".dbf"))
        End Sub

        Private Sub WriteHeader(ByVal w As BinaryWriter, ByVal words As Integer, ByVal box As Extents)
            WriteBE(w, 9994)
            For k = 1 To 5 : WriteBE(w, 0) : Next
            WriteBE(w, words) : w.Write(1000) : w.Write(CInt(_type))
            For Each v In {box.xMin, box.yMin, box.xMax, box.yMax, 0.0, 0.0, 0.0, 0.0} : w.Write(v) : Next
        End Sub

        Private Shared Function ShapeBytes(ByVal s As Shape) As Byte()
            Using ms As New MemoryStream(), w As New BinaryWriter(ms)
                w.Write(CInt(If(s.Points.Count = 0, ShpfileType.SHP_NULLSHAPE, s.Type)))
                If s.Points.Count > 0 AndAlso s.Type = ShpfileType.SHP_POINT Then
                    w.Write(s.Points(0).x) : w.Write(s.Points(0).y)
                ElseIf s.Points.Count > 0 Then
                    Dim b = Extents.Around(s.Points)
                    w.Write(b.xMin) : w.Write(b.yMin) : w.Write(b.xMax) : w.Write(b.yMax)
                    w.Write(s.Parts.Count) : w.Write(s.Points.Count)
                    For Each p In s.Parts : w.Write(p) : Next
                    For Each p In s.Points : w.Write(p.x) : w.Write(p.y) : Next
                End If
                w.Flush()
                Return ms.ToArray()
            End Using
        End Function

        Private Sub WriteDbf(ByVal dbfPath As String)
            Using w As New BinaryWriter(File.Create(dbfPath))
                w.Write(New Byte() {3, CByte(Now.Year - 1900), CByte(Now.Month), CByte(Now.Day)})
                w.Write(Rows.Count) : w.Write(CShort(33 + 32 * Fields.Count)) : w.Write(CShort(1 + Fields.Sum(Function(f) f.Width))) : w.Write(New Byte(19) {})
                For Each f In Fields
                    Dim name(10) As Byte
                    Encoding.ASCII.GetBytes(Left(f.Name, 10)).CopyTo(name, 0)
                    w.Write(name) : w.Write(CByte(AscW(If(f.Type = FieldType.STRING_FIELD, "C"c, "N"c)))) : w.Write(0)
                    w.Write(CByte(f.Width)) : w.Write(CByte(Decimals(f))) : w.Write(New Byte(13) {})
                Next
                w.Write(CByte(&HD))
                For Each row In Rows
                    w.Write(CByte(&H20))
                    For k = 0 To Fields.Count - 1
                        Dim text = If(row(k) Is Nothing, "", If(Fields(k).Type = FieldType.STRING_FIELD, CStr(row(k)), CDbl(row(k)).ToString("F" & Decimals(Fields(k)), CultureInfo.InvariantCulture).PadLeft(Fields(k).Width)))
                        Dim cell = Enumerable.Repeat(CByte(&H20), Fields(k).Width).ToArray(), bytes = Encoding.UTF8.GetBytes(text)
                        Array.Copy(bytes, cell, Math.Min(bytes.Length, cell.Length))
                        w.Write(cell)
                    Next
                Next
                w.Write(CByte(&H1A))
            End Using
        End Sub

        Private Shared Function Decimals(ByVal f As Field) As Integer
            Return If(f.Type = FieldType.DOUBLE_FIELD, Math.Max(0, Math.Min(8, f.Width - 8)), 0)
        End Function
        Private Shared Function ReadBE(ByVal r As BinaryReader) As Integer
            Dim b = r.ReadBytes(4) : Array.Reverse(b) : Return BitConverter.ToInt32(b, 0)
        End Function
        Private Shared Sub WriteBE(ByVal w As BinaryWriter, ByVal v As Integer)
            Dim b = BitConverter.GetBytes(v) : Array.Reverse(b) : w.Write(b)
        End Sub
    End Class
End Namespace
