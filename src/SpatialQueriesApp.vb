' Loads three Texas shapefile layers into a map window, lets the user draw a shape, and selects
' the features of one chosen layer that meet the chosen spatial rule. Load styles each layer
' through PrepareLayer and adds them in the order counties, roads, cities, so their indexes 0 to 2
' match the radio buttons read by SpatialQuery. Finishing a drawn shape stores it in
' mQueryBaseShape and runs the query. Changing the radio buttons or the combo box reruns the query
' against that same stored shape. AfterMapDraw outlines the stored shape in red, and
' TrackShapesDraw reports live area or length while the user draws.
Imports MapSuite
Imports MapSuite.Geometry

Partial Public Class SpatialQueriesApp

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Private variables and Event handlers for the form "

    ''' <summary>
    ''' Holds the last shape the user finished drawing and is shared by SpatialQuery and
    ''' AfterMapDraw; it is Nothing until the first shape is finished, so any query run before then
    ''' passes Nothing as its shape.
    ''' </summary>
    Private mQueryBaseShape As MapSuite.Geometry.BaseShape

    Private Sub SpatialQueriesApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees
        ' The order of these calls matters: SpatialQuery picks a layer by its index, so counties
        ' must be 0, roads 1 and cities 2.
        PrepareLayer(New Layer("..\sampledata\usa\texas\texascounties.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\texas\texasroads.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\texas\texascities.shp"))
        Map1.Refresh()
        ' Setting SelectedIndex raises SelectedIndexChanged, which runs SpatialQuery, so the
        ' layers must already be added at this point.
        ComboBoxSpatialRules.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Each layer whose ShapeName matches a case gets one threshold with a single renderer, and
    ''' that renderer's symbols are copied to the matching legend control. A layer that matches no
    ''' case is still added to the map, but it gets no threshold.
    ''' </summary>
    Private Sub PrepareLayer(ByVal Layer As Layer)
        Layer.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Miles

        Select Case Layer.ShapeName
            Case "texascounties"
                Dim th As Threshold
                th = New Threshold(4000, 0)
                Dim renderer As SymbolRenderer
                renderer = New SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightSkyBlue)))
                th.SymbolRenderers.Add(renderer)
                Layer.Thresholds.Add(th)
                'Use a symbol displayer in order to display the current symbols used for counties.
                SymbolDisplayerCounty.Symbols = renderer.Symbols
            Case "texasroads"
                Dim th As Threshold
                th = New Threshold(4000, 0)
                Dim renderer As SymbolRenderer
                renderer = New SymbolRenderer(New LineSymbol(New Pen(Color.DarkMagenta, 3)))
                th.SymbolRenderers.Add(renderer)
                Layer.Thresholds.Add(th)
                'Use a symbol displayer in order to display the current symbols used for roads.
                SymbolDisplayerRoad.Symbols = renderer.Symbols
            Case "texascities"
                Dim th As Threshold
                th = New Threshold(4000, 0)
                Dim renderer As SymbolRenderer
                ' An alpha of 50 out of 255 makes the green fill mostly transparent, so circles
                ' that overlap stay visible.
                renderer = New SymbolRenderer(New PointSymbol(PointStyleEnum.Circle, New Pen(Color.Black, 1), New SolidBrush(Color.FromArgb(50, Color.DarkGreen)), 9))
                th.SymbolRenderers.Add(renderer)
                Layer.Thresholds.Add(th)
                'Use a symbol displayer in order to display the current symbols used for cities.
                SymbolDisplayerCity.Symbols = renderer.Symbols
        End Select

        Map1.Layers.Add(Layer)
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove

        ' Converts the mouse position from pixels to map coordinates, which are in decimal degrees
        ' because of the MapUnit set at load. Panel 0 shows the position in DMS, panel 1 shows the
        ' raw degrees, and panel 2 shows the pixel position.
        Dim worldPoint As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(worldPoint)
        StatusBar1.Panels(1).Text = "X: " & worldPoint.X & "  Y: " & worldPoint.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y

    End Sub

    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        mQueryBaseShape = Shape
        SpatialQuery()
    End Sub

    Private Sub SpatialQuery()
        'First, remove any selected shapes.
        For Each mapLayer As Layer In Map1.Layers
            mapLayer.Deselects()
        Next

        'Find out what layer has been selected
        Dim selectedLayerIndex As Integer
        ' If no radio button is checked, selectedLayerIndex keeps its Integer default of 0, so the
        ' counties layer is queried.
        If RadioButtonCounties.Checked = True Then selectedLayerIndex = 0
        If RadioButtonRoads.Checked = True Then selectedLayerIndex = 1
        If RadioButtonCities.Checked = True Then selectedLayerIndex = 2

        Dim selectedLayer As Layer
        selectedLayer = Map1.Layers(selectedLayerIndex)

        Dim selectedIds() As Integer
        ' The combo box index is cast straight to SpatialQueryContainment, so the order of the
        ' combo items must match the order of the enum values.
        selectedIds = selectedLayer.SpatialQuery(mQueryBaseShape, CType(ComboBoxSpatialRules.SelectedIndex, SpatialQueryContainment))

        ' Selects the results from your selection
        selectedLayer.Selects(selectedIds)

        'Display the number of shapes selected in the status bar.
        If selectedIds IsNot Nothing Then
            StatusBar1.Panels(3).Text = selectedIds.GetLength(0) & " " & selectedLayer.ShapeName & "(s) selected."
        End If

        Map1.Refresh()

    End Sub

    ''' <summary>
    ''' The checks are tried in order: PointShape, then LineShape, then BaseAreaShape. Any other
    ''' shape type, or Nothing, draws no overlay.
    ''' </summary>
    Private Sub Map1_AfterMapDraw(ByVal g As System.Drawing.Graphics) Handles Map1.AfterMapDraw
        If TypeOf mQueryBaseShape Is Geometry.PointShape Then
            Map1.DrawShape(CType(mQueryBaseShape, Geometry.BasePointShape), New PointSymbol(PointStyleEnum.Star, New Pen(Color.Black, 2), New SolidBrush(Color.Red), 12), g)
        ElseIf TypeOf mQueryBaseShape Is Geometry.LineShape Then
            Map1.DrawShape(CType(mQueryBaseShape, Geometry.BaseLineShape), New LineSymbol(New Pen(Color.Red, 3)), g)
        ElseIf TypeOf mQueryBaseShape Is Geometry.BaseAreaShape Then
            ' The fill colour has an alpha of 0, so only the red outline of the area is drawn and
            ' the features under it stay visible.
            Map1.DrawShape(CType(mQueryBaseShape, Geometry.BaseAreaShape), New AreaSymbol(New Pen(Color.Red, 3), New SolidBrush(Color.FromArgb(0, 0, 0, 0))), g)
        End If
    End Sub

    ''' <summary>
    ''' Checks the tracking tools in a fixed order and reports only the first one with a nonzero
    ''' area or length. The rectangle is skipped when it is acting as the zoom tool, so the zoom box
    ''' shows no area. The text labels the values in square miles and miles.
    ''' </summary>
    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw

        If Map1.TrackPolygon.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area, 2) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area > 0 And Not Map1.TrackRectangle.ZoomTool Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area, 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area, 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area, 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length > 0 Then
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length, 2) & " mi" & "   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength, 2) & " mi"
        End If

    End Sub

#End Region

#Region " Other Private variables "

    ''' <summary>
    ''' Buttons are matched by their Text. Mode buttons set Pushed and change Map1.Mode. Point and
    ''' MultiPoint both select TrackPoint, and Line and MultiLine both select TrackLine. One-shot
    ''' actions such as zooming, panning a step or changing extents leave Map1.Mode unchanged.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim button As System.Windows.Forms.ToolBarButton

        Select Case e.Button.Text
            Case "ZIT"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackZoomIn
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
        End Select

        ' Releases every button except the one clicked, so at most one mode button appears pushed.
        ' After a one-shot action, none of the other buttons shows as pushed, even though the map
        ' mode has not changed.
        For Each button In ToolBar1.Buttons
            If button IsNot e.Button Then
                button.Pushed = False
            End If
        Next button

    End Sub

    ''' <summary>
    ''' This one handler serves all three radio buttons. It reruns the query, using the last drawn
    ''' shape, against the layer that is now chosen.
    ''' </summary>
    Private Sub RadioButtonCities_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonCounties.Click, RadioButtonRoads.Click, RadioButtonCities.Click
        SpatialQuery()
    End Sub

    ''' <summary>
    ''' Although this handler is named for a click, it handles SelectedIndexChanged, so it also runs
    ''' when the index is set in code during load.
    ''' </summary>
    Private Sub ComboBoxSpatialRules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSpatialRules.SelectedIndexChanged
        SpatialQuery()
    End Sub

#End Region

End Class
