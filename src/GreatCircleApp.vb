''' <summary>
''' Loads a world country shapefile into a Windows Forms map, keeps two points and draws the
''' great-circle route between them, showing its length in kilometres in the status bar. The two
''' point fields and the route are shared state. Each change to a point goes through
''' FindGreatCircle, which rebuilds every map shape from them. Points change on load, when the two
''' buttons nudge point 2 by one degree, or when a tracked point is assigned through the radio
''' buttons. The toolbar switches zoom, pan and tracking modes, while the mouse-move and track-draw
''' handlers keep the status panels updated with coordinates and live measurements.
''' </summary>
Public Class GreatCircleApp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The route endpoints, in decimal degrees with X as longitude and Y as latitude;
    ''' FindGreatCircle reads both.
    ''' </summary>
    Private mPointShape1, mPointShape2 As MapSuite.Geometry.PointShape
    ''' <summary>
    ''' Holds only the latest route; each FindGreatCircle call replaces it.
    ''' </summary>
    Private mMultiLine As MapSuite.Geometry.MultiLine


    Private Sub GreatCircleApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim layer1 As MapSuite.Layer

        'Create an instance of a layer
        layer1 = New MapSuite.Layer("..\sampledata\world\cntry02.shp")

        ' This replaces the Centimeter unit set in the designer. It is the data's unit and the source
        ' unit for DistanceTo and Translate; the nudge buttons move point 2 by one of it.
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees
        ' Thresholds on this layer are read in miles, so the numbers given to the threshold below
        ' are miles, not degrees.
        layer1.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Miles

        Dim threshold As MapSuite.Threshold = New MapSuite.Threshold(30000, 0)
        Dim sr As MapSuite.SymbolRenderer = New MapSuite.SymbolRenderer(New MapSuite.AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightSkyBlue)))

        ' The area symbol takes effect only once the renderer is in the threshold and the
        ' threshold is in the layer, so both adds are needed.
        threshold.SymbolRenderers.Add(sr)
        layer1.Thresholds.Add(threshold)

        'Add the new layer
        Map1.Layers.Add(layer1)

        ' Starts the route at (3, 47) and ends it at (35, 52) in degrees.
        mPointShape1 = New MapSuite.Geometry.PointShape(3, 47)
        mPointShape2 = New MapSuite.Geometry.PointShape(35, 52)
        ' Builds the route before the first Refresh so the initial draw already shows the points
        ' and the line.
        FindGreatCircle()

        Map1.Refresh()
    End Sub

    Private Sub FindGreatCircle()
        ' The result depends on both current points, so it is recomputed after any change to
        ' either.
        mMultiLine = mPointShape1.GreatCircle(mPointShape2)
        ' Clearing first keeps old points and routes from piling up, but it also removes any line
        ' or area shapes the user tracked earlier.
        Map1.MapShapes.Clear()
        Map1.MapShapes.Add(New MapSuite.PointMapShape(mPointShape1))
        Map1.MapShapes.Add(New MapSuite.PointMapShape(mPointShape2))
        Map1.MapShapes.Add(New MapSuite.LineMapShape(mMultiLine))
        ' Panel 3 is shared with Map1_TrackShapesDraw, which overwrites it during tracking.
        ' DistanceTo converts from the map's degree unit to kilometres, and CStr leaves the value
        ' unrounded.
        StatusBar1.Panels(3).Text = "Total Length: " & CStr(mPointShape1.DistanceTo(mPointShape2, Map1.MapUnit, MapSuite.Geometry.MapLengthUnits.Kilometers)) & " km"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Lowers point 2's Y by one map unit, so it moves one degree south; Button2 moves it one
        ' degree north.
        mPointShape2.Translate(0, -1, Map1.MapUnit, Map1.MapUnit)
        FindGreatCircle()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        mPointShape2.Translate(0, 1, Map1.MapUnit, Map1.MapUnit)
        FindGreatCircle()
    End Sub

    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        ' Only point shapes feed the route. If neither radio button is checked, the route is still
        ' rebuilt from the unchanged points.
        If TypeOf Shape Is MapSuite.Geometry.BasePointShape Then
            If RadioButton1.Checked Then
                mPointShape1 = CType(Shape, MapSuite.Geometry.PointShape)
            ElseIf RadioButton2.Checked Then
                mPointShape2 = CType(Shape, MapSuite.Geometry.PointShape)
            End If
            FindGreatCircle()
        ElseIf TypeOf Shape Is MapSuite.Geometry.BaseLineShape Then
            ' Tracked lines and areas are only drawn; they do not affect the route and vanish at
            ' the next FindGreatCircle.
            Map1.MapShapes.Add(New MapSuite.LineMapShape(Shape))
        ElseIf TypeOf Shape Is MapSuite.Geometry.BaseAreaShape Then
            Map1.MapShapes.Add(New MapSuite.AreaMapShape(Shape))
        End If
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim pt As MapSuite.Geometry.PointR

        ' Convert current X,Y mouse location to World Coordinate in Decimal Degrees format
        pt = Map1.ToWorldCoordinate(e.X, e.Y)

        ' Panel 0 shows the position as degrees-minutes-seconds, panel 1 as decimal degrees, and
        ' panel 2 as screen pixels.
        StatusBar1.Panels(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(pt)
        StatusBar1.Panels(1).Text = "X: " & pt.X & "  Y: " & pt.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Dispatch matches the button caption, so renaming a caption stops its action. Mode
        ' buttons mark themselves pushed, while one-shot zoom and pan actions do not.
        Select Case e.Button.Text
            Case "ZIT"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn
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
                Map1.Mode = MapSuite.Winforms.ModeType.Pan
            Case "P Left"
                Map1.Pan(MapSuite.PanDirection.Left, 20)
            Case "P Right"
                Map1.Pan(MapSuite.PanDirection.Right, 20)
            Case "P Up"
                Map1.Pan(MapSuite.PanDirection.Up, 20)
            Case "P Down"
                Map1.Pan(MapSuite.PanDirection.Down, 20)
            Case "Point"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackPoint
            ' MultiPoint and MultiLine use the same tracking modes as Point and Line.
            Case "MultiPoint"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackPoint
            Case "Line"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackLine
            Case "MultiLine"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackLine
            Case "Polygon"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackPolygon
            Case "Rectangle"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackRectangle
            Case "Circle"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackCircle
            Case "Ellipse"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackEllipse
            Case "Select"
                Map1.Mode = MapSuite.Winforms.ModeType.None
                ' Whether it selects or deselects depends on Pushed as seen in this handler, and
                ' the branch then flips it.
                If e.Button.Pushed = True Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select

        ' Unpushes every other button so only one appears active; this also runs after one-shot
        ' actions, which clears the pressed look of the current mode even though Map1.Mode is
        ' unchanged.
        Dim b As ToolBarButton
        For Each b In ToolBar1.Buttons
            If (b Is e.Button) = False Then
                b.Pushed = False
            End If
        Next
    End Sub

    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        ' Checks polygon, rectangle, ellipse, circle, then line, and reports the first that
        ' measures above zero. The rectangle is skipped while it serves as the zoom tool, so a
        ' zoom box reports no area.
        If Map1.TrackPolygon.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers), 2) & " sqkm"
        ElseIf Map1.TrackRectangle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 And Not Map1.TrackRectangle.ZoomTool Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers), 2) & " sqkm"
        ElseIf Map1.TrackEllipse.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers), 2) & " sqkm"
        ElseIf Map1.TrackCircle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers), 2) & " sqkm"
        ElseIf Map1.TrackLine.Length(MapSuite.Geometry.MapLengthUnits.Kilometers) > 0 Then
            ' Total length is shown in kilometres but the last segment in miles.
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(MapSuite.Geometry.MapLengthUnits.Kilometers), 2) & " km   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(MapSuite.Geometry.MapLengthUnits.Miles), 2) & " mi"
        End If
    End Sub


End Class
