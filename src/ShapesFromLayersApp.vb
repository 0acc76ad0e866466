' Loads three Texas layers into a map control, copies one stored shape from each into the map's
' overlay list (MapShapes), and then changes those overlays in response to shapes the user draws.
' A tracked point swaps the shape shown by one of the first three overlays for the nearest hit in
' the chosen layer. Any other tracked shape runs a spatial query and appends every hit as an
' orange overlay after those first three. The handlers rely on fixed positions: Layers(0..2) are
' counties, roads and cities in load order, and MapShapes(0..2) are the area, line and point
' overlays that PrepareShapes adds. Toolbar clicks set the map's tracking mode, and mouse and
' tracking events keep the status bar panels current.
Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms

Public Class ShapesFromLayersApp
    Inherits System.Windows.Forms.Form

    Private Sub ShapesFromLayers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The data's unit; the track shapes measure in it and report miles and square miles, as the
        ' status bar labels them.
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees

        'Prepare Layer
        PrepareLayer(New MapSuite.Layer("..\sampledata\usa\texas\texascounties.shp"))
        ' The order of these calls sets the layer indices 0, 1 and 2 that PrepareShapes and the
        ' track handler use for counties, roads and cities.
        PrepareLayer(New MapSuite.Layer("..\sampledata\usa\texas\texasroads.shp"))
        PrepareLayer(New MapSuite.Layer("..\sampledata\usa\texas\texasmaincities.shp"))

        'Prepare Shapes
        PrepareShapes()

        ' Runs only after every layer and overlay is in place, so the first draw shows them all.
        Map1.Refresh()
    End Sub

    Private Sub PrepareLayer(ByVal Layer As MapSuite.Layer)
        'Prepare Rendering
        Layer.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Kilometers

        Select Case Layer.ShapeName
            Case "texascounties"
                ' The threshold bounds are read in kilometres because of the unit set just above.
                Dim Threshold As New MapSuite.Threshold(4000, 0)
                Dim SymbolRenderer As New MapSuite.SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightYellow)))
                Threshold.SymbolRenderers.Add(SymbolRenderer)
                Layer.Thresholds.Add(Threshold)
            Case "texasroads"
                Dim Threshold As New MapSuite.Threshold(4000, 0)
                Dim SymbolRenderer As New MapSuite.SymbolRenderer(New LineSymbol(New Pen(Color.DarkMagenta, 3)))
                Threshold.SymbolRenderers.Add(SymbolRenderer)
                Layer.Thresholds.Add(Threshold)
            Case "texasmaincities"
                Dim Threshold As New MapSuite.Threshold(4000, 0)
                Dim SymbolRenderer As New MapSuite.SymbolRenderer(New PointSymbol(PointStyleEnum.Square, New Pen(Color.Black, 1), New SolidBrush(Color.DarkGreen), 9))
                Threshold.SymbolRenderers.Add(SymbolRenderer)
                Layer.Thresholds.Add(Threshold)
        End Select
        ' Adding here, after styling, keeps the layer's position in Map1.Layers equal to the order
        ' in which Load called this method.
        Map1.Layers.Add(Layer)
    End Sub

    ''' <summary>
    ''' Needs all three layers already loaded. It adds exactly three overlays in the order area,
    ''' line, point, and the track handler later casts MapShapes(0), (1) and (2) back to those
    ''' types.
    ''' </summary>
    Private Sub PrepareShapes()
        ' Example how to select a specific shape from Layers and add to MapShapes
        'Shape of Counties
        Dim Shape1 As Geometry.Polygon = Map1.Layers(0).GetShape(182)
        ' Alpha 100 of 255 makes the red fill semi-transparent, so the county borders drawn
        ' beneath stay visible.
        Map1.MapShapes.Add(New AreaMapShape(Shape1, New AreaSymbol(New Pen(Color.Red), New SolidBrush(Color.FromArgb(100, Color.Red)))))

        'Shape of roads
        Dim Shape2 As MapSuite.Geometry.BaseLineShape = Map1.Layers(1).GetShape(1051)
        Map1.MapShapes.Add(New LineMapShape(Shape2, New LineSymbol(New Pen(Color.FromArgb(150, Color.Red), 10))))

        'Shape of main cities
        Dim Shape3 As MapSuite.Geometry.PointShape = Map1.Layers(2).GetShape(163)
        Map1.MapShapes.Add(New PointMapShape(Shape3, New PointSymbol(PointStyleEnum.Square, New Pen(Color.Black), New SolidBrush(Color.FromArgb(150, Color.Red)), 15)))
    End Sub

    ''' <summary>
    ''' Called with the shape the user finished drawing; the branch taken depends on whether that
    ''' shape is a point and on which layer radio button is checked.
    ''' </summary>
    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        Dim Polygon As Geometry.Polygon
        Dim Line As Geometry.BaseLineShape
        Dim Point As Geometry.PointShape

        If TypeOf Shape Is Geometry.PointShape Then
            ' In order to avoid every user to take exactly click on point symbol, we create a tolerance rectangle to search for shapes that intersect with this rectangle.
            Dim Gap As Integer = 5
            Dim Pointtmp As Geometry.PointShape = CType(Shape, PointShape)
            Dim RectangleTMP As RectangleF
            Dim ShapesIndex() As Integer

            ' Built in canvas pixels, not world units, so the click tolerance stays the same at
            ' every zoom level.
            RectangleTMP = New RectangleF(Map1.ToCanvasCoordinate(Pointtmp.X, Pointtmp.Y), New SizeF(Gap * 2, Gap * 2))
            RectangleTMP.Location = New PointF(RectangleTMP.X - Gap, RectangleTMP.Y - Gap)

            If radioBtnPolygonLayer.Checked Then
                ShapesIndex = Map1.Layers(0).CanvasQuery(Map1.CurrentExtent, Map1.Width, Map1.Height, RectangleTMP)
                ' Only the first index returned is used. An empty result leaves the overlay as it
                ' was.
                If ShapesIndex.GetLength(0) > 0 Then
                    Polygon = CType(Map1.Layers(0).GetShape(ShapesIndex(0)), Geometry.Polygon)
                    ' Replaces the geometry of the existing overlay and adds none, so the overlay
                    ' count and the three fixed positions stay unchanged.
                    CType(Map1.MapShapes(0), AreaMapShape).Shape = Polygon
                End If
            ElseIf radioBtnLineLayer.Checked Then
                ShapesIndex = Map1.Layers(1).CanvasQuery(Map1.CurrentExtent, Map1.Width, Map1.Height, RectangleTMP)
                If ShapesIndex.GetLength(0) > 0 Then
                    Line = Map1.Layers(1).GetShape(ShapesIndex(0))
                    CType(Map1.MapShapes(1), LineMapShape).Shape = Line
                End If
            ElseIf radioBtnPointLayer.Checked Then
                ShapesIndex = Map1.Layers(2).CanvasQuery(Map1.CurrentExtent, Map1.Width, Map1.Height, RectangleTMP)
                If ShapesIndex.GetLength(0) > 0 Then
                    Point = Map1.Layers(2).GetShape(ShapesIndex(0))
                    CType(Map1.MapShapes(2), PointMapShape).Shape = Point
                End If
            End If
            ' IF select shape from other layers is not a point type
        Else
            Dim QueryType As MapSuite.SpatialQueryContainment

            ' An area shape matches only features it fully contains, while a line matches any
            ' feature it crosses.
            If TypeOf Shape Is Geometry.BaseAreaShape Then
                QueryType = SpatialQueryContainment.FullyContaining
            ElseIf TypeOf Shape Is Geometry.BaseLineShape Then
                QueryType = SpatialQueryContainment.Intersecting
            End If

            ' VB evaluates the loop bound once, so this loop runs Count minus 3 times and removes
            ' from the end. With 7 overlays it runs 4 times and leaves the first three; with 3 it
            ' does not run. This clears the previous query's orange hits.
            For I As Integer = 0 To Map1.MapShapes.Count - 4
                Map1.MapShapes.Remove(Map1.MapShapes.Count - 1)
            Next

            If radioBtnPolygonLayer.Checked Then
                ' Every hit becomes its own orange overlay, appended after the three fixed ones,
                ' so the next non-point track removes them all again.
                Dim ShapesIndex() As Integer = Map1.Layers(0).SpatialQuery(Shape, QueryType)
                If ShapesIndex.GetLength(0) > 0 Then
                    For I As Integer = 0 To ShapesIndex.GetLength(0) - 1
                        Polygon = CType(Map1.Layers(0).GetShape(ShapesIndex(I)), Geometry.Polygon)
                        Map1.MapShapes.Add(New AreaMapShape(Polygon, New AreaSymbol(New Pen(Color.Orange), New SolidBrush(Color.FromArgb(150, Color.Orange)))))
                    Next
                End If
            ElseIf radioBtnLineLayer.Checked Then
                Dim ShapesIndex() As Integer = Map1.Layers(1).SpatialQuery(Shape, QueryType)
                If ShapesIndex.GetLength(0) > 0 Then
                    For I As Integer = 0 To ShapesIndex.GetLength(0) - 1
                        Line = Map1.Layers(1).GetShape(ShapesIndex(I))
                        Map1.MapShapes.Add(New LineMapShape(Line, New LineSymbol(New Pen(Color.FromArgb(150, Color.Orange), 10))))
                    Next
                End If
            ElseIf radioBtnPointLayer.Checked Then
                Dim ShapesIndex() As Integer = Map1.Layers(2).SpatialQuery(Shape, QueryType)
                If ShapesIndex.GetLength(0) > 0 Then
                    For I As Integer = 0 To ShapesIndex.GetLength(0) - 1
                        Point = Map1.Layers(2).GetShape(ShapesIndex(I))
                        Map1.MapShapes.Add(New PointMapShape(Point, New PointSymbol(PointStyleEnum.Square, New Pen(Color.Black), New SolidBrush(Color.FromArgb(150, Color.Orange)), 15)))
                    Next
                End If
            End If
        End If

        ' Redraws the map after the overlay list has changed.
        Map1.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' Converts the cursor position to world coordinates and shows it as DMS text, as decimal X/Y,
    ''' and as raw pixel X/Y in the first three status panels.
    ''' </summary>
    Private Sub Map1_MouseMove(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles Map1.MouseMove
        Dim LatLng As PointR
        LatLng = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(LatLng)
        StatusBar1.Panels(1).Text = "X: " & LatLng.X & "  Y: " & LatLng.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        ' The first nonzero measure wins, checked in the order polygon, rectangle, ellipse,
        ' circle, line. A rectangle drawn as the zoom tool is skipped, and if every measure is
        ' zero panel 3 keeps its old text.
        If Map1.TrackPolygon.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area, 2) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area > 0 And Map1.TrackRectangle.ZoomTool = False Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area, 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area, 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area, 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length > 0 Then
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length, 2) & " mi   " & "Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength, 2) & " mi"
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Text, so renaming a button in the designer silently disables its
    ''' case.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim b As ToolBarButton
        Select Case e.Button.Text
            Case "ZIT"
                ' Buttons that set a lasting mode stay pushed, while one-shot actions such as
                ' zoom, pan and extent changes do not.
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackZoomIn
            Case "ZI"
                Map1.ZoomIn(40)
            Case "ZO"
                Map1.ZoomOut(40)
            Case "FE"
                Map1.CurrentExtent = Map1.FullExtent
            Case "TE"
                Map1.ToggleMapExtents()
            Case "PE"
                Map1.GetPreviousExtent()
            Case "PAN"
                e.Button.Pushed = True
                Map1.Mode = ModeType.Pan
            Case "P Left"
                Map1.Pan(PanDirection.Left, 20)
            Case "P Right"
                Map1.Pan(PanDirection.Right, 20)
            Case "P Up"
                Map1.Pan(PanDirection.Up, 20)
            Case "P Down"
                Map1.Pan(PanDirection.Down, 20)
            Case "Point"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackPoint
            ' MultiPoint uses the same track mode as Point, and MultiLine uses the same mode as
            ' Line.
            Case "MultiPoint"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackPoint
            Case "Line"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackLine
            Case "MultiLine"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackLine
            Case "Polygon"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackPolygon
            Case "Rectangle"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackRectangle
            Case "Circle"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackCircle
            Case "Ellipse"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackEllipse
            Case "Select"
                ' Select first clears any tracking mode. Its pushed state then toggles: an already
                ' pushed button is released and every overlay is selected, and an unpushed one is
                ' pushed and every overlay is deselected.
                Map1.Mode = ModeType.None
                If e.Button.Pushed Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select

        ' Releases every other button, so at most one button shows as pushed, and none after
        ' Select is toggled off.
        For Each b In ToolBar1.Buttons
            If b IsNot e.Button Then
                b.Pushed = False
            End If
        Next

    End Sub
End Class
