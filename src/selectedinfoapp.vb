' Loads a county shapefile as the map's only layer and uses each shape the user finishes drawing
' as a spatial query against it to change the selection. The checked radio button decides whether
' the query result replaces the current selection, adds to it or removes from it. The status bar
' then shows how many features are selected, and the grid shows their records. While a shape is
' being drawn, the status bar shows its running area or length. Toolbar buttons switch the map's
' mode or pan and zoom it directly.
Imports MapSuite
Imports MapSuite.Geometry

Partial Public Class SelectedInfoApp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' This is the only layer added, so every later Layers(0) refers to the county layer built
    ''' here.
    ''' </summary>
    Private Sub SelectedInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set the unit that you derived your coordinates:
        Map1.MapUnit = MapLengthUnits.DecimalDegrees

        Dim layer1 As New MapSuite.Layer("..\sampledata\usa\texas\texascounties.shp")
        Dim threshold1 As New MapSuite.Threshold(100000, 0)
        Dim symbolRenderer1 As New MapSuite.SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightYellow)))
        threshold1.SymbolRenderers.Add(symbolRenderer1)
        ' Threshold extents for this layer are read in miles, not in the map's decimal-degree
        ' unit.
        layer1.ThresholdExtentsUnit = MapLengthUnits.Miles
        layer1.Thresholds.Add(threshold1)
        Map1.Layers.Add(layer1)

        ' An alpha of 0 makes the fill fully transparent, so drawn areas show only a red outline
        ' and the counties stay visible underneath.
        Dim s1 As New AreaSymbol(New Pen(Color.Red, 2), New SolidBrush(Color.FromArgb(0, 0, 0, 0)))
        Map1.TrackPolygon.AreaSymbol = s1
        Map1.TrackRectangle.AreaSymbol = s1
        Map1.TrackCircle.AreaSymbol = s1
        Map1.TrackEllipse.AreaSymbol = s1
        Map1.TrackLine.LineSymbol = New LineSymbol(New Pen(Color.Red, 2))

        ' Selected counties are drawn with this pink fill instead of the layer's light yellow.
        Map1.Layers(0).SelectSymbols.Add(New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightPink)))

        Map1.Refresh()

    End Sub

    Private Sub Map1_FinishedTrackShape(ByVal Shape As BaseShape) Handles Map1.FinishedTrackShape
        SpatialQuery(Shape)
    End Sub

    ''' <summary>
    ''' A point uses Contained, while lines and area shapes use Intersecting; any other shape type
    ''' leaves containment at the enum's default value.
    ''' </summary>
    Private Sub SpatialQuery(ByVal Shape As BaseShape)
        Dim containment As SpatialQueryContainment
        If TypeOf Shape Is PointShape Then
            containment = SpatialQueryContainment.Contained
        ElseIf TypeOf Shape Is LineShape Then
            containment = SpatialQueryContainment.Intersecting
        ElseIf TypeOf Shape Is BaseAreaShape Then
            containment = SpatialQueryContainment.Intersecting
        End If

        Dim result As Integer() = Map1.Layers(0).SpatialQuery(Shape, containment)
        ' If neither New nor Add is checked, the remaining option removes the matched indices from
        ' the selection.
        If RadioBtnNew.Checked Then
            Map1.Layers(0).Selects(result)
        ElseIf RadioBtnAdd.Checked Then
            Map1.Layers(0).AddSelects(result)
        Else
            Map1.Layers(0).Deselects(result)
        End If

        ' GetSelected is read after the change, so the count covers the whole selection and not
        ' just this query's matches.
        StatusBar1.Panels(3).Text = (Map1.Layers(0).GetSelected.GetLength(0) & " " & Map1.Layers(0).ShapeName) + "(s) selected."
        Map1.Refresh()

        ' The grid is rebound to the records of the full selection, so removing features also
        ' removes their rows.
        DataGrid1.DataSource = Map1.Layers(0).DataQuery(Map1.Layers(0).GetSelected, False)
    End Sub

    ''' <summary>
    ''' The shapes are checked in order, and the first one with a positive size sets the text. The
    ''' acre and foot tests only check for a size above zero, and the displayed values are converted
    ''' to square miles or miles. A rectangle used as the zoom tool is skipped, so a zoom box
    ''' reports no area.
    ''' </summary>
    Private Sub Map1_TrackShapesDraw(ByVal X As System.Int32, ByVal Y As System.Int32, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        If Map1.TrackPolygon.Area(MapAreaUnits.SquareMiles) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area(MapAreaUnits.Acres) > 0 And Map1.TrackRectangle.ZoomTool = False Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area(MapAreaUnits.Acres) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area(MapAreaUnits.Acres) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length(MapLengthUnits.Feet) > 0 Then
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(MapLengthUnits.Miles), 2) & " mi   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(MapLengthUnits.Miles), 2) & " mi"
        End If
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim worldPoint As PointR = Map1.ToWorldCoordinate(e.X, e.Y)

        ' Panel 0 shows degrees-minutes-seconds, panel 1 shows decimal world coordinates, and
        ' panel 2 shows raw pixel positions.
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(worldPoint)
        StatusBar1.Panels(1).Text = "X: " & worldPoint.X & "  Y: " & worldPoint.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub


    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim b As ToolBarButton
        ' Actions are matched on the button's caption, so changing a caption's text silently
        ' disables its action. The Multi buttons set the same modes as their single counterparts.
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
        ' After a mode button is pressed, every other button is released, so at most one mode
        ' button stays pushed. Buttons that act at once, such as zoom and pan, also release any
        ' pushed mode button.
        For Each b In ToolBar1.Buttons
            If Not b Is e.Button Then b.Pushed = False
        Next
    End Sub
End Class
