' Shows a modal map window that displays local shapefiles and caller-supplied map objects and,
' unless in view-only mode, lets the user pick one point to return. A caller uses SET_New, which
' resets the drawings and the picked point, schedules a one-shot timer and blocks in ShowDialog;
' the timer then loads the .shp files from the Map folder (Timer1_Tick, for a new use) and lays
' the GIS_MAP objects on top (Timer2_Tick). The add tool puts the map in cmNone mode so left
' clicks reach Wad_Location, which keeps the latest point in RD_Xn and RD_Yn. Save ends the dialog
' with Yes, and SET_New turns that point into the ByRef Location. Each layer also gets a checkable
' Layers menu item, named with a Theme prefix, that toggles its visibility.
Imports System.IO
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports RALVELIN.Public


Namespace RALVELIN.GIS
Public Class frm_Map
#Region "Object"
    ''' <summary>
    ''' Helper object passed in by the caller; this form uses its Mdl_Wait and Mdl_Wait_Remove
    ''' around loading, BinaryUTF8ToString for field text and Null_Load for field names.
    ''' </summary>
    Public E_Public As Poblic
#End Region
    Dim E_User_Zoom As Long = 200000
    ''' <summary>
    ''' Largest map scale at which point layers loaded from files are drawn; SHOW_Shape applies it
    ''' as MaxVisibleScale.
    ''' </summary>
    Dim E_Point_Zoom As Long = 60000
    Dim E_Shape_Zoom As Long = 40000
    ''' <summary>
    ''' Last point placed on the map, or the preset Add_Location; SET_New resets both to zero and
    ''' returns them to the caller when the dialog ends with Yes.
    ''' </summary>
    Dim RD_Xn As Double
    Dim RD_Yn As Double
    Dim Z_Map As GIS_MAP
    Dim RD_IS_All As Boolean
    ''' <summary>
    ''' Folder beside the executable; RENMENO_Shape loads every .shp file in it and Timer2_Tick
    ''' reads map.ico from it for the map-object point symbol.
    ''' </summary>
    Dim sMap_Path As String = My.Application.Info.DirectoryPath & ("\Map")

    ''' <summary>
    ''' Point supplied by the caller to show as already chosen; while it is set, the add tool does
    ''' not draw its center marker.
    ''' </summary>
    Dim Add_Location As GIS_Z_Point
    ''' <summary>
    ''' In-memory shapefiles built from Z_Map by Timer2_Tick; index i lines up with
    ''' Z_Map.Name_Layer(i).
    ''' </summary>
    Dim ShapeArray() As MapWinGIS.Shapefile
#Region "tool"

    ''' <summary>
    ''' The error object goes into the module-wide MDL_Public.E_Error before the designer code runs,
    ''' so every E_Error.Error_Box call in this form reaches the caller's handler.
    ''' </summary>
    Public Sub New(ByVal E_Error As RALVELIN.Error.RALVELIN_Error, ByVal E_Public As Poblic)
        MDL_Public.E_Error = E_Error
        Me.E_Public = E_Public
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        TL_Combo_Priv.Items.Add("GOOGLE")
        ' Entry order matters: the change handler sets the provider to list index minus one, so
        ' GOOGLE (index 0) gives -1, GOOGLE_SATELLITE gives 0, and so on down the list.
        TL_Combo_Priv.Items.Add("GOOGLE_SATELLITE")
        TL_Combo_Priv.Items.Add("GOOGLE_HYBRID")

        TL_Combo_Priv.Items.Add("GOOGLE_TERRAIN")

        TL_Combo_Priv.Items.Add("BING")
        TL_Combo_Priv.Items.Add("BING_SATELLITE")
        TL_Combo_Priv.Items.Add("BING_HYBRID")

        TL_Combo_Priv.Items.Add("MAPQUEST")

        TL_Combo_Priv.Items.Add("HERE_NORMAL_DAY")
        TL_Combo_Priv.Items.Add("HERE_NORMAL_NIGHT")
        TL_Combo_Priv.Items.Add("HERE_SATELLITE_DAY")
        TL_Combo_Priv.Items.Add("HERE_HYBRID_DAY")
        TL_Combo_Priv.Items.Add("HERE_TERRAIN_MAP")
        TL_Combo_Priv.Items.Add("TILE_PROVIDER_14")
        TL_Combo_Priv.Items.Add("TILE_PROVIDER_15")

        ' Moving the index from none to 0 raises the change handler, so the map starts on the
        ' provider of the first entry.
        TL_Combo_Priv.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Closing a modal form without setting DialogResult leaves it at Cancel, so SET_New returns
    ''' False and Location is left untouched.
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click

        Z_Map = Nothing
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows or hides the X/Y coordinate labels and switches the map's MouseMove events with them;
    ''' AxMap1_MouseMove only runs while this is True.
    ''' </summary>
    Private Sub Active_data(ByVal e As Boolean)
        TSB_X.Visible = e
        TSB_Y.Visible = e
        AxMap1.SendMouseMove = e
    End Sub
    ''' <summary>
    ''' Shared handler for five toolbar buttons, chosen by comparing the late-bound sender.Name with
    ''' each button's Name. Coordinates are switched off first, and only the pan and add tools turn
    ''' them back on.
    ''' </summary>
    Private Sub Toolstrip_clicj(sender As Object, e As EventArgs) Handles tb_Zoom_In.Click, tb_ZoomAll.Click, TB_Zoom.Click, tb_ADD.Click, tb_Pan.Click

        Active_data(False)
        Select Case sender.Name
            Case TB_Zoom.Name
                Me.AxMap1.ZoomToMaxVisibleExtents()
            Case tb_Zoom_In.Name
                Me.AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmZoomIn
                Me.AxMap1.ZoomIn(0.5)
            Case tb_ZoomAll.Name
                Me.AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmZoomOut
                Me.AxMap1.ZoomOut(1)
            Case tb_Pan.Name

                Me.AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmPan
                Active_data(True)
            Case tb_ADD.Name
                Active_data(True)
                ' cmNone is the mode AxMap1_MouseDown requires before it passes a click to
                ' Wad_Location, so after this button left clicks place the point.
                Me.AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmNone
                ' With a preset Add_Location its marker is already on the map from Timer2_Tick, so
                ' no center marker is drawn.
                If Add_Location IsNot Nothing Then Exit Sub
                ' A screen-referenced drawing stays at its pixel position, so for an 800 by 600
                ' control this marker sits at 400, 300 whatever the map extent.
                Me.AxMap1.NewDrawing(MapWinGIS.tkDrawReferenceList.dlScreenReferencedList)
                Me.AxMap1.DrawPoint(Me.AxMap1.Width / 2, Me.AxMap1.Height / 2, 10, 255)

        End Select

    End Sub

    ''' <summary>
    ''' Main entry point for callers: stores the map objects and flags, clears drawings and the last
    ''' point, starts a one-shot 500 ms timer and shows the form modally. IS_New picks Timer1_Tick,
    ''' which loads the .shp files first, over Timer2_Tick, which only adds Z_Map's objects. Returns
    ''' True and fills Location only when the user saves.
    ''' </summary>
    Public Function SET_New(ByVal Z_Map As GIS_MAP, ByVal IS_New As Boolean, ByVal IS_All As Boolean, Optional ByRef Location As GIS_Z_Point = Nothing, Optional ByVal ADD_Location As GIS_Z_Point = Nothing) As Boolean
        RD_IS_All = IS_All
        Me.Z_Map = Z_Map
        Me.ADD_Location = ADD_Location

        For i = 0 To AxMap1.NumLayers - 1
            If AxMap1.LayerName(i) = "" Then AxMap1.RemoveLayer(i)
        Next

        AxMap1.ClearDrawings()
        ' No point is picked yet on this use; a point from an earlier use must not come back.
        RD_Xn = 0
        RD_Yn = 0

        ' The timer is created before ShowDialog blocks, so its tick runs on the dialog's message
        ' loop once the window is up and loading happens with the form already visible.
        If IS_New = True Then
            Dim E_Timer As New Timer
            E_Timer.Interval = 500
            E_Timer.Enabled = True
            AddHandler E_Timer.Tick, AddressOf Timer1_Tick
        Else
            Dim E_Timer As New Timer
            E_Timer.Interval = 500
            E_Timer.Enabled = True
            AddHandler E_Timer.Tick, AddressOf Timer2_Tick
        End If

        ' View-only mode: without Save and the add tool, AxMap1_MouseDown never calls Wad_Location
        ' and the dialog cannot end with Yes.
        If IS_All = True Then
            CmdSave.Visible = False
            tb_ADD.Visible = False
            TSL_Export.Visible = False
        Else
            CmdSave.Visible = True
            tb_ADD.Visible = True
            TSL_Export.Visible = False
        End If

        ' ShowDialog blocks until the form closes; only CmdSave_Click sets the Yes result.
        If Me.ShowDialog = Windows.Forms.DialogResult.Yes Then
            ' RD_Xn and RD_Yn hold the last picked point, or the preset Add_Location if nothing
            ' was picked, or zero, which the caller takes as no point.
            Location = New GIS_Z_Point(0, Nothing, Nothing, RD_Xn, RD_Yn)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Runs once: the timer is disabled and stopped before any work, so a slow load is not
    ''' re-entered by later ticks. If RENMENO_Shape returns False, because the form closed during
    ''' loading or loading failed, the map objects are not added.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        sender.enabled = False
        sender.Stop()
        Try
            If RENMENO_Shape() = False Then Exit Sub
            Timer2_Tick(sender, e)
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Also called directly by Timer1_Tick and cmd_Refresh_Click; the latter passes Nothing, hence
    ''' the guard. Each run removes the previous "ADD" menu items before adding one per shapefile,
    ''' so repeated runs do not duplicate menu entries.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender IsNot Nothing Then sender.Stop()

        Dim Z_P As GIS_Z_Point = Z_Map.Point_Default_Zoom
        If Z_P IsNot Nothing Then
            Zoom_Point(Z_P.X, Z_P.Y)
        End If
        ShapeArray = Z_Map.Convert_TO_Shape()

        ' Walks backwards so RemoveAt does not shift items that are still to be checked.
        For i As Integer = TS_Layers.DropDownItems.Count - 1 To 0 Step -1
            If TS_Layers.DropDownItems(i).Tag = "ADD" Then
                TS_Layers.DropDownItems.RemoveAt(i)
            End If
        Next

        For i As Integer = 0 To ShapeArray.Length - 1
            Dim sf As MapWinGIS.Shapefile = ShapeArray(i)
            ' The label expression uses Name_Layer(i) as a field name, so a layer named Title
            ' labels each shape with its [Title] value; the same text becomes the menu item's
            ' caption.
            sf.Labels.Generate("[" & Z_Map.Name_Layer(i) & "]", MapWinGIS.tkLabelPositioning.lpNone, True)
            Dim ICO As New MapWinGIS.Image
            ICO.Open(sMap_Path & "\map.ico")

            ' Map objects are drawn with the map.ico picture and hidden at scales above 100000.
            sf.DefaultDrawingOptions.PointType = MapWinGIS.tkPointSymbolType.ptSymbolPicture
            sf.DefaultDrawingOptions.Picture = ICO

            sf.DefaultDrawingOptions.DynamicVisibility = True
            sf.DefaultDrawingOptions.MinVisibleScale = 0
            sf.DefaultDrawingOptions.MaxVisibleScale = 100000

            sf.Labels.FrameVisible = True
            sf.Labels.FrameType = MapWinGIS.tkLabelFrameType.lfRectangle
            sf.Labels.FrameTransparency = 200
            sf.Labels.FrameBackColor = 255

            sf.Labels.FontName = "B Mitra"

            sf.Labels.TextRenderingHint = MapWinGIS.tkTextRenderingHint.HintAntiAlias
            sf.Labels.AvoidCollisions = True


            sf = Nothing

            Dim layerHandle As Integer
            ' The menu item gets Tag "ADD" so the next run of this method can find and remove it.
            layerHandle = AxMap1.AddLayer(ShapeArray(i), True)
            Add_Theme(ShapeArray(i), Z_Map.Name_Layer(i), "ADD")
        Next


        ' A preset point is drawn in map coordinates and copied into RD_Xn and RD_Yn, so pressing
        ' Save without clicking returns the preset point; the view then moves to it.
        If Add_Location IsNot Nothing Then

            Dim NewDrawings As Integer =
            AxMap1.NewDrawing(MapWinGIS.tkDrawReferenceList.dlSpatiallyReferencedList)
            AxMap1.DrawPoint(Add_Location.X, Add_Location.Y, 10, 255)

            RD_Xn = Add_Location.X
            RD_Yn = Add_Location.Y
            AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmPan

            Zoom_Point(Add_Location.X, Add_Location.Y)
        Else
            ' Without a preset point the marker list is cleared.
            AxMap1.ClearDrawings()
        End If
    End Sub
    ''' <summary>
    ''' Places the picked point for a click at pixel (sX, sY). The pixel is converted to map units
    ''' before anything moves; if that position lies outside the current view, the view is
    ''' recentered on it with the same width and height. Earlier markers are cleared first, so one
    ''' point is shown and RD_Xn and RD_Yn hold the latest.
    ''' </summary>
    Private Sub Wad_Location(ByVal sX As Double, ByVal sY As Double)

        Dim mapX, mapy As Double
        Me.AxMap1.PixelToProj(sX, sY, mapX, mapy)
        Try


            Me.AxMap1.ClearDrawings()


            Dim myExtents As MapWinGIS.Extents = Me.AxMap1.Extents

            If mapX < myExtents.xMin OrElse
                mapX > myExtents.xMax OrElse
                mapy < myExtents.yMin OrElse
                mapy > myExtents.yMax Then


                ' Half-extents: a view spanning 1000 by 600 units gives 500 and 300, so the new
                ' bounds are the point plus or minus 500 by 300.
                Dim width As Double = (myExtents.xMax - myExtents.xMin) / 2
                Dim height As Double = (myExtents.yMax - myExtents.yMin) / 2
                myExtents.SetBounds(mapX - width, mapy - height, 0, mapX + width, mapy + height, 0)
                Me.AxMap1.Extents = myExtents
                ' Lets the map process the extent change before the marker is drawn.
                Application.DoEvents()
            End If

            ' Create new drawing and save its handle number 
            Dim NewDrawings As Integer =
            AxMap1.NewDrawing(MapWinGIS.tkDrawReferenceList.dlSpatiallyReferencedList)
            RD_Xn = mapX
            RD_Yn = mapy
            AxMap1.DrawPoint(mapX, mapy, 10, 255)

        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
#End Region
#Region "key"

    ''' <summary>
    ''' The * key shows the full extent of all layers.
    ''' </summary>
    Private Sub Map_KEY(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Select Case e.KeyChar
            Case ("*"c)
                Me.AxMap1.ZoomToMaxExtents()
        End Select
    End Sub
#End Region
    Private Sub Map_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
#Region "Map"

    ''' <summary>
    ''' Provider number is list position minus one; the constructor's Add order is what this
    ''' numbering relies on.
    ''' </summary>
    Private Sub TL_Combo_Priv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TL_Combo_Priv.SelectedIndexChanged
        AxMap1.TileProvider = TL_Combo_Priv.SelectedIndex - 1
    End Sub
    ''' <summary>
    ''' Called by RENMENO_Shape before files are read; sets the known extents from a fixed enum
    ''' value, keeps the wait cursor enabled and asks for UTF-8 when strings are read through OGR.
    ''' </summary>
    Private Sub SETTING_SET()

        Me.AxMap1.KnownExtents = CType(96, MapWinGIS.tkKnownExtents)
        Me.AxMap1.DisableWaitCursor = False
        Dim globSet As New MapWinGIS.GlobalSettings

        globSet.OgrStringEncoding = MapWinGIS.tkOgrEncoding.oseUtf8
    End Sub

    ''' <summary>
    ''' Loads every .shp file from sMap_Path as a map layer, each with its own Layers menu item and
    ''' styling from SHOW_Shape, between Mdl_Wait and Mdl_Wait_Remove. Returns False when the form
    ''' is no longer visible or an exception occurs, and True otherwise, including when the folder
    ''' is missing or holds no .shp files.
    ''' </summary>
    Public Function RENMENO_Shape() As Boolean
        E_Public.Mdl_Wait(Me, "لطفا تا پایان عملیات صبور باشید ....")

        SETTING_SET()
        Try


            If Directory.Exists(sMap_Path) Then
                Dim sDirs As String() = Directory.GetFiles(sMap_Path, "*.shp")
                If sDirs IsNot Nothing Then


                    For Each strDir As String In sDirs

                        Dim axShp As New MapWinGIS.Shapefile

                        ' Files that fail to open are skipped without a message.
                        If axShp.Open(strDir) Then
                            Add_Theme(axShp)
                            SHOW_Shape(axShp)
                            ' The Visible check after styling stops loading as soon as the user
                            ' has closed the form.
                            If Not Visible Then
                                Return False
                            End If
                            Dim layerHandle As Integer
                            layerHandle = AxMap1.AddLayer(axShp, True)

                        End If
                    Next
                    If Not Visible Then
                        Return False
                    End If

                    ' Turns on mouse-down events, which AxMap1_MouseDown needs for picking, and
                    ' starts in pan mode.
                    AxMap1.SendMouseDown = True
                    AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmPan
                End If
            End If
        Catch ex As Exception
            E_Public.Mdl_Wait_Remove(Me)
            MsgBox(ex.Message)
            Return False
        End Try
        E_Public.Mdl_Wait_Remove(Me)
        Return True

    End Function

    ''' <summary>
    ''' Adds a checked, check-on-click Layers menu item for one layer. Its Name is "Theme" plus the
    ''' layer name, which newItem_Click matches against layer file names and cmd_Refresh_Click
    ''' removes by prefix. Name defaults to the file name without extension, so C:\x\roads.shp gives
    ''' Themeroads; Tag is Nothing for files and "ADD" for map objects.
    ''' </summary>
    Private Sub Add_Theme(ByVal axShp_O As MapWinGIS.Shapefile, Optional ByVal Name As String = Nothing, Optional ByVal TAG As String = Nothing)
        If Name = Nothing Then Name = IO.Path.GetFileNameWithoutExtension(axShp_O.Filename)
        'menu
        Dim newItem As New ToolStripMenuItem
        newItem.Checked = True
        newItem.CheckOnClick = True
        newItem.ImageScaling = ToolStripItemImageScaling.None
        newItem.DisplayStyle = ToolStripItemDisplayStyle.Text
        newItem.Name = "Theme" & Name
        newItem.Text = Name
        newItem.Tag = TAG
        TS_Layers.DropDownItems.Add(newItem)
        AddHandler newItem.Click, AddressOf newItem_Click
    End Sub
    ''' <summary>
    ''' Applies the item's new check state to every layer whose file name matches it. Both sides are
    ''' upper-cased and compared with Like, so THEMEROADS matches layer file roads.shp; characters
    ''' such as *, ? or # in a file name act as Like wildcards.
    ''' </summary>
    Private Sub newItem_Click(sender As Object, e As EventArgs)

        For i As Integer = 0 To AxMap1.NumLayers - 1
            Dim Theme As String = Path.GetFileNameWithoutExtension(UCase(AxMap1.LayerFilename(i)))
            If UCase(sender.Name) Like "THEME" & Theme Then AxMap1.LayerVisible(i) = sender.Checked

            If Theme = Nothing Then AxMap1.LayerVisible(AxMap1.NumLayers - 1) = sender.Checked
        Next

    End Sub
    ''' <summary>
    ''' Styles one shapefile by geometry type before it is added to the map; every branch generates
    ''' labels from the code field.
    ''' </summary>
    Private Sub SHOW_Shape(ByVal axShp As MapWinGIS.Shapefile)

        Select Case axShp.ShapefileType

            Case MapWinGIS.ShpfileType.SHP_POLYGON

                ' Seven natural-breaks classes on field index 1, colored as a graduated ramp; one
                ' named file gets green at both ends, so all its classes share one color.
                axShp.Categories.Generate(1, MapWinGIS.tkClassificationType.ctNaturalBreaks, 7)

                Dim myColorScheme As New MapWinGIS.ColorScheme
                If (Path.GetFileNameWithoutExtension(axShp.Filename) Like "MA-In_new") Then
                    myColorScheme.SetColors2(MapWinGIS.tkMapColor.Green, MapWinGIS.tkMapColor.Green)
                Else
                    myColorScheme.SetColors2(MapWinGIS.tkMapColor.Green, MapWinGIS.tkMapColor.Yellow)
                End If

                axShp.Categories.ApplyColorScheme(MapWinGIS.tkColorSchemeType.ctSchemeGraduated, myColorScheme)
                axShp.Categories.ApplyExpressions()


                axShp.DefaultDrawingOptions.DynamicVisibility = True
                axShp.DefaultDrawingOptions.MinVisibleScale = 0D
                ' Polygons are hidden at scales above 40000.
                axShp.DefaultDrawingOptions.MaxVisibleScale = 40000D


                axShp.Labels.Generate("[" & "code" & "]", MapWinGIS.tkLabelPositioning.lpCentroid, True)

            Case MapWinGIS.ShpfileType.SHP_POLYLINE

                ' Lines get dynamic visibility but no scale limits here; three specific file names
                ' get their own line patterns.
                axShp.DefaultDrawingOptions.DynamicVisibility = True

                If (Path.GetFileNameWithoutExtension(axShp.Filename) Like "خانه_های_بهداشت") Then
                    Dim defoption As Boolean = False
                    Linepattern_1(axShp)
                End If
                If (Path.GetFileNameWithoutExtension(axShp.Filename) Like "شبکه_کاشت_برق") Then

                    Linepattern_2(axShp)
                End If
                If (Path.GetFileNameWithoutExtension(axShp.Filename) Like "راه_ارتباطی") Then
                    Linepattern_3(axShp)

                End If

                axShp.Labels.Generate("[" & "code" & "]", MapWinGIS.tkLabelPositioning.lpLongestSegement, True)
            Case MapWinGIS.ShpfileType.SHP_POINT

                axShp.DefaultDrawingOptions.DynamicVisibility = True
                axShp.DefaultDrawingOptions.MinVisibleScale = 0D
                ' Point layers use E_Point_Zoom (60000) as their largest visible scale.
                axShp.DefaultDrawingOptions.MaxVisibleScale = E_Point_Zoom

                axShp.Labels.Generate("[" & "code" & "]", MapWinGIS.tkLabelPositioning.lpLongestSegement, True)

            Case Else
                axShp.Labels.Generate("[" & "code" & "]", MapWinGIS.tkLabelPositioning.lpCentroid, True)
        End Select
    End Sub

    Private Sub Add_pic(ByRef _Shape As MapWinGIS.Shapefile, ByVal Name_Shape As String, ByVal Zoom_Min As Double, ByVal Zoom_Max As Double, ByVal Width As Single, ByVal Color_Frame As MapWinGIS.tkMapColor, Optional ByVal DashStyle As MapWinGIS.tkDashStyle = MapWinGIS.tkDashStyle.dsSolid)


        Dim sfc As MapWinGIS.ShapefileCategory = _Shape.Categories.Add(Name_Shape)
        sfc.Expression =
                "[code]=""" + Name_Shape + """"

        sfc.DrawingOptions.MinVisibleScale = Zoom_Min
        sfc.DrawingOptions.MaxVisibleScale = Zoom_Max


        Dim myUtils As New MapWinGIS.Utils()
        Dim lp As New MapWinGIS.LinePattern()
        If DashStyle = MapWinGIS.tkDashStyle.dsSolid Then lp.AddLine(myUtils.ColorByName(MapWinGIS.tkMapColor.Black), Width, DashStyle)
        lp.AddLine(myUtils.ColorByName(Color_Frame), Width - 1, DashStyle)


        sfc.DrawingOptions.LinePattern = lp

        Dim PointerScheme As New MapWinGIS.ColorScheme
        PointerScheme.SetColors2(MapWinGIS.tkMapColor.Red, MapWinGIS.tkMapColor.Yellow)

        _Shape.Categories.ApplyColorScheme(MapWinGIS.tkColorSchemeType.ctSchemeRandom, PointerScheme)

    End Sub
    ''' <summary>
    ''' Two stacked solid lines: the 4-pixel black one first and the 3-pixel light one over it, so
    ''' lines show as light strokes with a thin dark edge.
    ''' </summary>
    Private Sub Linepattern_1(ByRef _Shape As MapWinGIS.Shapefile)

        Dim myUtils As New MapWinGIS.Utils()
        Dim lp As New MapWinGIS.LinePattern()
        lp.AddLine(myUtils.ColorByName(MapWinGIS.tkMapColor.Black), 4, MapWinGIS.tkDashStyle.dsSolid)
        lp.AddLine(myUtils.ColorByName(MapWinGIS.tkMapColor.WhiteSmoke), 3, MapWinGIS.tkDashStyle.dsSolid)

        _Shape.DefaultDrawingOptions.LinePattern = lp
        _Shape.DefaultDrawingOptions.UseLinePattern = True
    End Sub
    ''' <summary>
    ''' Same stacking as Linepattern_1, but the inner white line is dotted, so the black shows
    ''' between the dots.
    ''' </summary>
    Private Sub Linepattern_2(ByRef _Shape As MapWinGIS.Shapefile)

        Dim myUtils As New MapWinGIS.Utils()
        Dim lp As New MapWinGIS.LinePattern()
        lp.AddLine(myUtils.ColorByName(MapWinGIS.tkMapColor.Black), 4, MapWinGIS.tkDashStyle.dsSolid)
        lp.AddLine(myUtils.ColorByName(MapWinGIS.tkMapColor.White), 3, MapWinGIS.tkDashStyle.dsDot)

        _Shape.DefaultDrawingOptions.LinePattern = lp
        _Shape.DefaultDrawingOptions.UseLinePattern = True
    End Sub
    ''' <summary>
    ''' Same stacking as Linepattern_1 in two blue shades.
    ''' </summary>
    Private Sub Linepattern_3(ByRef _Shape As MapWinGIS.Shapefile)

        Dim myUtils As New MapWinGIS.Utils()
        Dim lp As New MapWinGIS.LinePattern()
        lp.AddLine(myUtils.ColorByName(MapWinGIS.tkMapColor.DarkBlue), 4, MapWinGIS.tkDashStyle.dsSolid)
        lp.AddLine(myUtils.ColorByName(MapWinGIS.tkMapColor.LightBlue), 3, MapWinGIS.tkDashStyle.dsSolid)

        _Shape.DefaultDrawingOptions.LinePattern = lp
        _Shape.DefaultDrawingOptions.UseLinePattern = True
    End Sub
    ''' <summary>
    ''' Centers the view on a point given in degrees, converted with DegreesToProj, keeping the
    ''' current half-width and half-height rounded to whole units by CInt; for a view 1001 units
    ''' wide the half-width 500.5 becomes 500, since CInt rounds halves to even. The scale is then
    ''' forced to 1500, whatever the earlier view size.
    ''' </summary>
    Private Sub Zoom_Point(ByVal X As Double, ByVal Y As Double)

        Dim E As MapWinGIS.Extents = Me.AxMap1.Extents

        Dim sWidth As Integer =
               (CInt((E.xMax - E.xMin) / 2))

        Dim sHeight As Integer =
             CInt((E.yMax - E.yMin) / 2)

        Dim mapX, mapY As Double
        mapX = 0
        mapY = 0
        AxMap1.DegreesToProj(X, Y, mapX, mapY)

        E.SetBounds(mapX - sWidth, mapY - sHeight, 0, mapX + sWidth, mapY + sHeight, 0)

        Me.AxMap1.Extents = E

        AxMap1.CurrentScale = 1500

    End Sub
#End Region
    Private Sub ADD_Lable(_Shape As MapWinGIS.Shapefile, column As Integer, val As Boolean)
        Try
            TL_Progress.Visible = True
            TSL_Progress.Visible = True
            Dim Lat, Log As Double
            Dim str As String


            Dim NAME As String = Path.GetFileNameWithoutExtension(_Shape.Filename)
            TL_Progress.Maximum = _Shape.NumShapes
            TSL_Progress.Text = NAME & " from " & _Shape.NumShapes
            For i As Integer = 0 To _Shape.NumShapes - 1
                If Visible = False Then
                    Exit Sub
                End If
                str = E_Public.BinaryUTF8ToString(Convert.ToString(_Shape.CellValue(1, i)))
                Lat = _Shape.Shape(i).Point(0).x
                Log = _Shape.Shape(i).Point(0).y
                _Shape.Labels.AddLabel(str, Lat, Log, 0, column)

                TL_Progress.Value = i
                If TaskbarManager.IsPlatformSupported Then TaskbarManager.Instance.SetProgressValue(i, TL_Progress.Maximum)
                Application.DoEvents()
            Next

            If TaskbarManager.IsPlatformSupported Then TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.NoProgress)
            TSL_Progress.Visible = False
            TL_Progress.Visible = False
            AxMap1.Redraw()

        Catch ex As Exception
            E_Error.Error_Box(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Runs only while Active_data has switched SendMouseMove on; shows the cursor position in map
    ''' units in the two status labels.
    ''' </summary>
    Private Sub AxMap1_MouseMove(ByVal sender As Object, ByVal e As AxMapWinGIS._DMapEvents_MouseMoveEvent) Handles AxMap1.MouseMoveEvent

        Dim mapX As Double
        Dim mapY As Double

        ' Handle of the shapefile is needed for PointInShape function
        Dim layerHandle As Integer
        ' Layer 0, when present, is taken to be a shapefile.
        layerHandle = AxMap1.LayerHandle(0)

        ' getting current shapefile
        Dim sf As MapWinGIS.Shapefile
        sf = AxMap1.GetObject(layerHandle)
        ' Determine mouse position in map units
        AxMap1.PixelToProj(e.x, e.y, mapX, mapY)
        If sf IsNot Nothing Then
            For k As Integer = 0 To sf.NumShapes - 1
                If sf.PointInShape(k, mapX, mapY) Then
                    AxMap1.ShowToolTip("aaa", 2000)
                    Exit For
                End If
            Next
        End If

        ' Show coordinates of mouse pointer
        Me.TSB_X.Text = "X " &
            mapX
        Me.TSB_Y.Text = "Y " &
            mapY
    End Sub
    ''' <summary>
    ''' A click places a point only when the button value is 1, the cursor mode is cmNone (set by
    ''' the add tool) and the add tool is shown, which is never the case in view-only mode.
    ''' </summary>
    Private Sub AxMap1_MouseDown(ByVal sender As Object, ByVal e As AxMapWinGIS._DMapEvents_MouseDownEvent) Handles AxMap1.MouseDownEvent

        Try
            If e.button = 1 AndAlso
                AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmNone AndAlso
                tb_ADD.Visible = True Then


                Wad_Location(e.x, e.y)
            End If

        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "")
        End Try
    End Sub
#Region "Save"
    ''' <summary>
    ''' The visibility guard keeps a hidden Save from ending the dialog with Yes; setting
    ''' DialogResult on the modal form closes it and makes SET_New return True.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not CmdSave.Visible Then Exit Sub
        DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
#End Region

    ''' <summary>
    ''' Copies the shapes of _Shape that intersect myExtents into a new shapefile with the same type
    ''' and the same fields in the same order. A shapefile with no file name is skipped and counts
    ''' as success; otherwise the result of StopEditingShapes is returned.
    ''' </summary>
    Public Function Export(ByVal _Shape As MapWinGIS.Shapefile, ByVal myExtents As MapWinGIS.Extents) As Boolean

        If _Shape.Filename = Nothing Then Return True

        Dim selectedIndices As Integer() = Nothing
        _Shape.SelectShapes(
               myExtents,
               0, MapWinGIS.SelectMode.INTERSECTION,
               selectedIndices)
        ' No hits leave a zero-length array, so the copy gets fields but no shapes.
        If selectedIndices Is Nothing Then selectedIndices = New Integer() {}

        Dim NewSF As New MapWinGIS.Shapefile()

        Dim NewFile As New FileInfo(_Shape.Filename)

        NewSF.CreateNew("Export " & NewFile.Name, _Shape.ShapefileType)


        Dim startedEdit As Boolean _
          = NewSF.StartEditingShapes(True)
        Dim numFields As Integer = _Shape.NumFields - 1
        For i As Integer = 0 To numFields
            Dim clsField As New MapWinGIS.Field

            clsField = _Shape.Field(i)
            NewSF.EditInsertField(clsField, i)
        Next


        For j As Integer = 0 To selectedIndices.Length - 1
            Dim newShape As New MapWinGIS.Shape()
            newShape = _Shape.Shape(selectedIndices(j))
            ' Shape j of the copy matches selectedIndices(j) of the source, so hits {4, 9} become
            ' shapes 0 and 1.
            NewSF.EditInsertShape(newShape, j)


            For q As Integer = 0 To numFields
                ' A field named APP_UTF8_ in any case has its value passed through
                ' BinaryUTF8ToString; all others are copied as they are.
                If UCase(E_Public.Null_Load(_Shape.Field(q).Name)) = "APP_UTF8_" Then
                    NewSF.EditCellValue(q, j, E_Public.BinaryUTF8ToString(_Shape.CellValue(q, selectedIndices(j))))
                Else
                    NewSF.EditCellValue(q, j, _Shape.CellValue(q, selectedIndices(j)))
                End If
            Next


        Next
        startedEdit = NewSF.StopEditingShapes(True, True)
        NewSF.Close()
        Return startedEdit
    End Function

    Private Sub TSL_Export_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSL_Export.Click

        Dim myExtents As MapWinGIS.Extents = Me.AxMap1.Extents

        For i As Integer = 0 To AxMap1.NumLayers - 1


            Dim _Shape As MapWinGIS.Shapefile = AxMap1.Shapefile(i)


            Export(_Shape, myExtents)


        Next


    End Sub
#Region "Refresh"

    ''' <summary>
    ''' Rebuilds the map from scratch: all layers and every "Theme" menu item, file and map-object
    ''' alike, are removed, then files are reloaded and map objects re-added. Timer2_Tick gets
    ''' Nothing because no timer is involved.
    ''' </summary>
    Private Sub cmd_Refresh_Click(sender As Object, e As EventArgs) Handles cmd_Refresh.Click
        AxMap1.RemoveAllLayers()
        For i As Integer = TS_Layers.DropDownItems.Count - 1 To 0 Step -1
            If TS_Layers.DropDownItems(i).Name.StartsWith("Theme") Then TS_Layers.DropDownItems.RemoveAt(i)
        Next
        RENMENO_Shape()
        Timer2_Tick(Nothing, e)

    End Sub
#End Region

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim DR_S As MapWinGIS.Shape = Nothing

        Dim DR_P1 As New MapWinGIS.Point
        Dim DR_P2 As New MapWinGIS.Point


        Dim new_dis As Double = GetDistance(DR_P2, DR_P1, True)

        AxMap1.ClearDrawings()
        AxMap1.NewDrawing(MapWinGIS.tkDrawReferenceList.dlSpatiallyReferencedList)

        AxMap1.DrawLine(DR_P2.x, DR_P2.y, DR_P1.x, DR_P1.y, 5, 192)
    End Sub

    ''' <summary>
    ''' Straight-line distance for projected coordinates; for degrees, each coordinate is scaled by
    ''' 22/7 and 180, v = cos(dx)·cos(y1)·cos(y2) + sin(y1)·sin(y2) is built, and the Atan
    ''' expression plus 2·Atan(1) equals the arccosine of v, multiplied by 3963.19. Example: (0,0)
    ''' to (90,0) gives v about -0.0006, arccosine about 1.5714, result about 6228.
    ''' </summary>
    Private Function GetDistance(ByVal StartPoint As MapWinGIS.Point, ByVal EndPoint As MapWinGIS.Point, ByVal IsDegree As Boolean) As Double
        If IsDegree = False Then
            Return Math.Sqrt(Math.Pow(EndPoint.x - StartPoint.x, 2) + Math.Pow(EndPoint.y - StartPoint.y, 2))
        Else
            ' Identical points return 0 early; there v would be 1 or very near it and the Atan
            ' term would divide by the square root of about zero.
            If (EndPoint.x = StartPoint.x And EndPoint.y = StartPoint.y) Then
                Return 0
            Else
                Dim Xcal1, Xcal2, Ycal1, Ycal2 As Double
                Xcal1 = ((StartPoint.x * 22 / 7) / 180)
                Xcal2 = ((EndPoint.x * 22 / 7) / 180)
                Ycal1 = ((StartPoint.y * 22 / 7) / 180)
                Ycal2 = ((EndPoint.y * 22 / 7) / 180)

                Dim PI As Double = (Math.Cos(Xcal1 - Xcal2)) * Math.Cos(Ycal1) * Math.Cos(Ycal2) + (Math.Sin(Ycal1) * Math.Sin(Ycal2))

                Return (3963.19 * ((Math.Atan(-PI / Math.Sqrt(-PI * PI + 1))) + 2 * (Math.Atan(1))))
            End If
        End If
    End Function

    Private Sub TB_Mesuer_Click(sender As Object, e As EventArgs) Handles TB_Mesuer.Click
        ' Hands measuring over to the map control's own measure mode.
        Me.AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmMeasure
    End Sub

    Private Sub TB_Select_Click(sender As Object, e As EventArgs) Handles TB_Select.Click
        ' Hands shape moving over to the map control's own mode.
        Me.AxMap1.CursorMode = MapWinGIS.tkCursorMode.cmMoveShapes
    End Sub

    Private Sub AxMap1_MeasuringChangedEvent(ByVal sender As System.Object, ByVal e As AxMapWinGIS._DMapEvents_MeasuringChangedEvent)
    End Sub

    Private Sub AxMap1_ShapeHighlighted(ByVal sender As Object, ByVal e As AxMapWinGIS._DMapEvents_ShapeHighlightedEvent)
        Dim sf As MapWinGIS.Shapefile = AxMap1.Shapefile(e.layerHandle)
        If Not sf Is Nothing Then
            Dim rs As String = ""
            For i As Integer = 0 To sf.NumFields - 1
                Dim NP As String = sf.CellValue(i, e.shapeIndex).ToString
                If NP = "" Then NP = "بدون داده"
                rs += sf.Table.Field(i).Name + " : " + NP + ", "
            Next
            LBL_Shape.Text = rs
        End If
    End Sub

End Class
End Namespace
