' A Windows Forms map viewer pairing a main map (Map1) with a small locator map that shows where
' the main view sits. On load, three India shapefiles get zoom-dependent styling and go into Map1,
' and a second copy of the states layer plus a translucent yellow extent box go into the locator.
' After each Map1 draw, the box, which is always kept at index 0 of the locator's MapShapes, is
' moved to Map1's current extent, or shrunk to a tiny circle when that extent is too narrow to
' see. Dragging or clicking in the locator sets Map1's extent from that box. Shapes tracked on
' Map1 are copied to the locator, and the toolbar switches modes and runs zoom and pan commands.
Imports MapSuite.Geometry
Imports MapSuite

Partial Public Class MapLocatorApp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MapLocatorApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees

        ' PrepareMapLocator reads Map1.FullExtent, so it is called only after the three Map1
        ' layers are added.
        PrepareLayer(New Layer("..\sampledata\india\indiadistricts.shp"))
        PrepareLayer(New Layer("..\sampledata\india\indiastates.shp"))
        PrepareLayer(New Layer("..\sampledata\india\indiacities.shp"))
        PrepareMapLocator(New Layer("..\sampledata\india\indiastates.shp"))

        ' Button 0 is pushed by hand to match the TrackZoomIn mode that the "ZIT" button sets.
        ToolBar1.Buttons(0).Pushed = True
        Map1.Mode = Winforms.ModeType.TrackZoomIn

        Map1.Refresh()
        MapLocator.Refresh()
    End Sub

    ''' <summary>
    ''' Styling is chosen by the layer's ShapeName, and threshold extents are read in kilometers. A
    ''' name matching no case is still added to Map1, but with no thresholds.
    ''' </summary>
    Private Sub PrepareLayer(ByVal Layer As Layer)

        Layer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Kilometers

        Select Case Layer.ShapeName
            Case "indiadistricts"
                ' Both district thresholds share one renderer, so fills show in the 5000-to-900
                ' and 900-to-0 bands, while district labels are added only in the 900-to-0 band.
                Dim threshold As New Threshold(5000.0, 900.0)
                Dim renderer As New SymbolRenderer(New AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black, 1), New System.Drawing.SolidBrush(System.Drawing.Color.LightSkyBlue)))
                threshold.SymbolRenderers.Add(renderer)

                Dim RegionsThreshold As New Threshold(900.0, 0.0)
                RegionsThreshold.SymbolRenderers.Add(renderer)

                Dim labelRender As New LabelRenderer("District", New TextSymbol(New Drawing.Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
                RegionsThreshold.LabelRenderers.Add(labelRender)

                Layer.Thresholds.Add(threshold)
                Layer.Thresholds.Add(RegionsThreshold)

                ' The legend control receives the same symbols as the renderer, so it matches the
                ' map's style.
                SymbolDisplayerDistrict.Symbols = renderer.Symbols

            Case "indiastates"

                Dim Threshold As New Threshold(5000, 0)
                ' The brush has alpha 0, so state areas get only a 2-pixel dark magenta outline
                ' and no visible fill.
                Dim Renderer As New SymbolRenderer(New AreaSymbol(New Drawing.Pen(Color.DarkMagenta, 2), New SolidBrush(System.Drawing.Color.FromArgb(0, 0, 0, 0))))
                Dim labelRenderer2 As New LabelRenderer("STATE", New TextSymbol(New Drawing.Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
                Threshold.SymbolRenderers.Add(Renderer)
                Threshold.LabelRenderers.Add(labelRenderer2)
                Layer.Thresholds.Add(Threshold)

                SymbolDisplayerState.Symbols = Renderer.Symbols

            Case "indiacities"
                Dim threshold As New Threshold(5000.0, 3000.0)
                ' Cities are drawn as size-9 circles with a dark red fill at alpha 100 out of 255.
                Dim renderer As New SymbolRenderer(New PointSymbol(PointStyleEnum.Circle, New System.Drawing.Pen(System.Drawing.Color.Black, 1), New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, System.Drawing.Color.DarkRed)), 9))
                threshold.SymbolRenderers.Add(renderer)

                ' As with districts, one renderer spans both bands, but city names appear only in
                ' the 3000-to-0 band.
                Dim capitalThreshold As New Threshold(3000.0, 0.0)
                capitalThreshold.SymbolRenderers.Add(renderer)

                Dim labelRenderer As New LabelRenderer("City_name", New TextSymbol(New Drawing.Font("Arial", 9, FontStyle.Italic), New SolidBrush(Color.Black), 0, -20))
                capitalThreshold.LabelRenderers.Add(labelRenderer)

                Layer.Thresholds.Add(threshold)
                Layer.Thresholds.Add(capitalThreshold)

                SymbolDisplayerCity.Symbols = renderer.Symbols
        End Select

        Map1.Layers.Add(Layer)

    End Sub

    ''' <summary>
    ''' The locator gets its own layer instance with separate styling, then the extent box. The box
    ''' must be the first MapShape added, because later handlers reach it as MapShapes(0).
    ''' </summary>
    Private Sub PrepareMapLocator(ByVal Layer As Layer)

        Layer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Kilometers

        Dim Threshold As New Threshold(5000, 0)
        Dim Renderer As New SymbolRenderer(New AreaSymbol(New Drawing.Pen(Color.DarkMagenta, 2), New SolidBrush(Color.LightSkyBlue)))
        Threshold.SymbolRenderers.Add(Renderer)
        Layer.Thresholds.Add(Threshold)
        MapLocator.Layers.Add(Layer)

        Dim areaSymbol As New AreaSymbol(New Drawing.Pen(Color.Black, 2), New SolidBrush(Color.FromArgb(50, Color.Yellow)))

        ' The box starts out covering Map1's full extent, inactive and unselected, until the first
        ' Map1 draw positions it.
        Dim areaMapShape As AreaMapShape = New AreaMapShape( _
                                 New StraightRectangle(New PointShape(Map1.FullExtent.UpperLeftPoint), _
                                 New PointShape(Map1.FullExtent.LowerRightPoint)))
        areaMapShape.Symbols.Clear()
        areaMapShape.Symbols.Add(areaSymbol)
        areaMapShape.Active = False
        areaMapShape.Selected = False

        ' The rubber band drawn while dragging in the locator uses the box's translucent yellow
        ' brush with a thinner pen.
        MapLocator.TrackRectangle.AreaSymbol.Brush = areaSymbol.Brush
        MapLocator.TrackRectangle.AreaSymbol.Pen = New Pen(Color.Black, 1)

        MapLocator.MapShapes.Add(areaMapShape)
        ' TrackRectangle mode makes a drag in the locator raise FinishedTrackShape with the drawn
        ' rectangle.
        MapLocator.Mode = Winforms.ModeType.TrackRectangle

    End Sub

    'Handles TrackShape drawn on the mapLocator
    Private Sub MapLocator_FinishedTrackShape(ByVal Shape As Geometry.BaseShape) Handles MapLocator.FinishedTrackShape
        ' The dragged shape replaces the box's shape, and Map1's extent is then taken from it. The
        ' cast assumes the tracked shape is a StraightRectangle.
        CType(MapLocator.MapShapes(0), AreaMapShape).Shape = CType(Shape, BaseAreaShape)
        Map1.CurrentExtent = CType(CType(MapLocator.MapShapes(0), AreaMapShape).Shape, StraightRectangle).ToRectangleR
    End Sub

    'Handles refresh of the box for current extent on ML, the framework for toggling 
    'between box and dot when control reaches maplocator threshold
    Private Sub Map1_AfterMapDraw(ByVal g As System.Drawing.Graphics) Handles Map1.AfterMapDraw
        ' The rectangle copies Map1's current extent so it can be measured in locator pixels and
        ' reused as the box shape.
        Dim upperLeftPoint As PointShape = New PointShape(Map1.CurrentExtent.UpperLeftPoint)
        Dim rect As StraightRectangle = New StraightRectangle(upperLeftPoint, New PointShape(Map1.CurrentExtent.LowerRightPoint))

        Dim pt As PointF = MapLocator.ToCanvasCoordinate(rect.LowerRightPoint.X, rect.LowerLeftPoint.Y)
        ' size is the extent's width in locator pixels, the X of its right edge minus the X of its
        ' left edge. Only X is used, so the Y values passed do not matter. For example, right edge
        ' 43 and left edge 40 give size 3.
        Dim size As Double = pt.X - MapLocator.ToCanvasCoordinate(rect.UpperLeftPoint.X, rect.UpperLeftPoint.Y).X

        ' When Map1 shows its full extent or wider, the box is made inactive and unselected.
        ' Otherwise it is active and selected.
        If Map1.CurrentExtent.Width >= Map1.FullExtent.Width Then
            MapLocator.MapShapes(0).Active = False
            MapLocator.MapShapes(0).Selected = False
        Else
            MapLocator.MapShapes(0).Active = True
            MapLocator.MapShapes(0).Selected = True
        End If

        'If the width of the current is greater that 5 pixels, then draw an extent
        If size > 5 Then
            CType(MapLocator.MapShapes(0), AreaMapShape).Shape = rect
        Else
            ' The center is converted to locator pixels, and the circle's center is converted back
            ' after rounding to whole pixels.
            Dim center As PointF = MapLocator.ToCanvasCoordinate(rect.Envelope.Center.X, rect.Envelope.Center.Y)
            Dim leftOfCenter As New PointF()

            Dim currentCenterPointForMap1 As New Ellipse()

            leftOfCenter.X = center.X - 1
            leftOfCenter.Y = center.Y

            currentCenterPointForMap1.Center = New PointShape(MapLocator.ToWorldCoordinate(CInt(center.X), CInt(center.Y)))
            ' distance is the world length of one locator pixel, so a width and height of distance
            ' * 2 keep the dot about 2 pixels across at any zoom. For example, 0.05 degrees per
            ' pixel gives 0.1.
            Dim distance As Double = MapLocator.DistanceToWorldCoordinate(center, leftOfCenter)
            currentCenterPointForMap1.Width = distance * 2
            currentCenterPointForMap1.Height = distance * 2

            CType(MapLocator.MapShapes(0), AreaMapShape).Shape = currentCenterPointForMap1
        End If
        ' The locator is refreshed so the moved box or dot appears right after Map1 finishes
        ' drawing.
        MapLocator.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' The three panels show the cursor's world position in degree-minute-second form, its world X
    ''' and Y, and its pixel position on Map1.
    ''' </summary>
    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim coordinate As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(coordinate)
        StatusBar1.Panels(1).Text = "X: " & coordinate.X & "  Y: " & coordinate.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    ''' <summary>
    ''' Each tracked point, line or area gets two separate MapShape wrappers, one for each map, so
    ''' both maps display it. A shape of any other type is not added.
    ''' </summary>
    Private Sub Map1_FinishedTrackShape(ByVal Shape As Geometry.BaseShape) Handles Map1.FinishedTrackShape
        If TypeOf Shape Is BasePointShape Then
            Map1.MapShapes.Add(New PointMapShape(CType(Shape, BasePointShape)))
            MapLocator.MapShapes.Add(New PointMapShape(CType(Shape, BasePointShape)))
        ElseIf TypeOf Shape Is BaseLineShape Then
            Map1.MapShapes.Add(New LineMapShape(CType(Shape, BaseLineShape)))
            MapLocator.MapShapes.Add(New LineMapShape(CType(Shape, BaseLineShape)))
        ElseIf TypeOf Shape Is BaseAreaShape Then
            Map1.MapShapes.Add(New AreaMapShape(CType(Shape, BaseAreaShape)))
            MapLocator.MapShapes.Add(New AreaMapShape(CType(Shape, BaseAreaShape)))
        End If
    End Sub

    ''' <summary>
    ''' The box is saved and re-added after clearing so that it stays at index 0, where the other
    ''' handlers expect it.
    ''' </summary>
    Private Sub Map1_MapShapesCleared(ByVal Count As Integer) Handles Map1.MapShapesCleared
        Dim primaryMapShape As BaseMapShape = MapLocator.MapShapes(0)
        MapLocator.MapShapes.Clear()
        'Track Overview extent rectangle should not be cleared.
        MapLocator.MapShapes.Add(primaryMapShape)
        MapLocator.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' The tools are checked in a fixed order, and the first one with a positive measure sets panel
    ''' 3. The rectangle is skipped while it is acting as the zoom tool, so a zoom drag shows no
    ''' area.
    ''' </summary>
    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        If Map1.TrackPolygon.Area(Geometry.MapAreaUnits.SquareKilometers) > 0.0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(Geometry.MapAreaUnits.SquareKilometers), 2) & " sqrkm"
        ElseIf Map1.TrackRectangle.Area(Geometry.MapAreaUnits.SquareKilometers) > 0.0 And Not Map1.TrackRectangle.ZoomTool Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(Geometry.MapAreaUnits.SquareKilometers), 2) & " sqrkm"
        ElseIf Map1.TrackEllipse.Area(Geometry.MapAreaUnits.SquareKilometers) > 0.0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(Geometry.MapAreaUnits.SquareKilometers), 2) & " sqrkm"
        ElseIf Map1.TrackCircle.Area(MapAreaUnits.SquareKilometers) > 0.0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(Geometry.MapAreaUnits.SquareKilometers), 2) & " sqrkm"
        ElseIf Map1.TrackLine.Length(Geometry.MapLengthUnits.Kilometers) > 0.0 Then
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(Geometry.MapLengthUnits.Kilometers), 2) & " km" & "   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(Geometry.MapLengthUnits.Kilometers), 2) & " km"
        End If
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by their Text. Mode buttons stay pushed, while one-shot commands
        ' such as zoom, pan steps and extent changes only act.
        Select Case e.Button.Text
            Case "ZIT"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackZoomIn
                ' The locator's TrackRectangle mode is restored here because "Select" sets it to
                ' None.
                MapLocator.Mode = Winforms.ModeType.TrackRectangle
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
                Map1.Mode = Winforms.ModeType.Pan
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
                Map1.Mode = Winforms.ModeType.TrackPoint
            ' MultiPoint and MultiLine set the same modes as Point and Line.
            Case "MultiPoint"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackPoint
            Case "Line"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackLine
            Case "MultiLine"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackLine
            Case "Polygon"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackPolygon
            Case "Rectangle"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackRectangle
            Case "Circle"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackCircle
            Case "Ellipse"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackEllipse
            Case "Select"
                Map1.Mode = Winforms.ModeType.None
                MapLocator.Mode = Winforms.ModeType.None
                ' If "Select" was pushed, it is released and all shapes are selected. Otherwise it
                ' is pushed and all shapes are deselected.
                If e.Button.Pushed = True Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select

        ' Every button other than the one clicked is released, so at most one button stays pushed.
        For Each tb As ToolBarButton In Me.ToolBar1.Buttons
            If tb IsNot e.Button Then
                tb.Pushed = False
            End If
        Next
    End Sub

    'Handles moveing the hot box to a particular extent. When you click on a particulat extent in Maplocator
    ' the current extent of Map1 is sync up to that extent
    Private Sub MapLocator_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MapLocator.MouseUp
        ' The extent is taken from the box's envelope, which works whether the box currently holds
        ' a rectangle or the small circle.
        Map1.CurrentExtent = CType(MapLocator.MapShapes(0), AreaMapShape).Shape.Envelope.ToRectangleR
        Map1.Refresh()
    End Sub

End Class
