' Loads a Texas counties shapefile as the map's only layer, then lets the user draw a point, line
' or area and selects counties by passing that shape, a containment rule and the SQL text box
' contents to the layer's SpatialQuery. The combo box only fills the text box with a preset query.
' Finishing a drawn shape raises FinishedTrackShape, which redraws the shape and calls
' SpatialQuery. SpatialQuery selects the matching ids, reports the count, refreshes the map and
' binds the selected rows to the grid. Every handler reaches the data through Map1.Layers.Item(0),
' so the counties layer must stay first. Status bar panel 3 is shared by the selection count and
' the live area or length readout shown while drawing.
Imports MapSuite

Public Class ComboQuery

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ComboQuery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Changing SelectedIndex from its unset state raises SelectedIndexChanged, so txtSQL
        ' already holds the first preset query before any shape is drawn.
        Me.cmbQuery.SelectedIndex = 0
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees
        ' The path is relative, so it resolves against the process's current directory.
        Dim _FileName As String = "..\sampledata\usa\texas\texascounties.shp"
        Dim lay As New Layer(_FileName)
        Dim AreaStyle As New MapSuite.AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black, 1), _
                                                New System.Drawing.SolidBrush(System.Drawing.Color.LightYellow))
        Dim thr As New Threshold(100000, 0)
        thr.SymbolRenderers.Add(New SymbolRenderer(AreaStyle))
        ' Threshold extents for this layer are measured in miles, although the map itself works in
        ' decimal degrees.
        lay.ThresholdExtentsUnit = Geometry.MapLengthUnits.Miles

        lay.Thresholds.Add(thr)
        Map1.Layers.Add(lay)


        ' An alpha of zero makes the fill fully transparent, so drawn shapes show only a red
        ' outline and the counties beneath stay visible.
        Dim AreaStyle2 As New MapSuite.AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Red, 2), _
                                        New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(0, 0, 0, 0)))
        Map1.TrackPolygon.AreaSymbol = AreaStyle2
        Map1.TrackRectangle.AreaSymbol = AreaStyle2
        Map1.TrackCircle.AreaSymbol = AreaStyle2
        Map1.TrackEllipse.AreaSymbol = AreaStyle2
        Map1.TrackLine.LineSymbol = New MapSuite.LineSymbol(New System.Drawing.Pen(System.Drawing.Color.Red, 2))

        ' Item(0) is the layer added above, and its selected counties are drawn in light pink.
        Map1.Layers.Item(0).SelectSymbols.Add(New MapSuite.AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightPink)))
        Map1.Refresh()
    End Sub

    Private Sub cmbQuery_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQuery.SelectedIndexChanged
        ' Only indices 0 to 3 have a query; any text the user types into txtSQL afterwards is used
        ' unchanged by SpatialQuery.
        Select Case cmbQuery.SelectedIndex
            Case 0
                txtSQL.Text = "Select * from texascounties"
            Case 1
                txtSQL.Text = "Select * from texascounties where pop2001 > 100000 and pop2001 < 500000"
            Case 2
                txtSQL.Text = "Select * from texascounties where AVG_SALE97 > 1000"
            Case 3
                txtSQL.Text = "Select * from texascounties where name ='King'"
        End Select
    End Sub

    Private Sub Map1_FinishedTrackShape(ByVal Shape As Geometry.BaseShape) Handles Map1.FinishedTrackShape
        ' Clearing first keeps only the most recent drawn shape on the map.
        Map1.MapShapes.Clear()
        If TypeOf Shape Is Geometry.BaseAreaShape Then
            ' Every area tracker shares the AreaStyle2 object, so the rectangle's symbol gives
            ' circles, ellipses and polygons the same look.
            Map1.MapShapes.Add(New AreaMapShape(Shape, Map1.TrackRectangle.AreaSymbol))
        ElseIf TypeOf Shape Is Geometry.BaseLineShape Then
            Map1.MapShapes.Add(New LineMapShape(Shape, Map1.TrackLine.LineSymbol))
        ElseIf TypeOf Shape Is Geometry.PointShape Then
            Map1.MapShapes.Add(New PointMapShape(Shape, _
                                   New PointSymbol(PointStyleEnum.Circle, New Pen(Color.Black), New SolidBrush(Color.Red), 10)))
        End If
        SpatialQuery(Shape)
    End Sub


    Private Sub SpatialQuery(ByVal Shape As Geometry.BaseShape)
        Dim [type] As SpatialQueryContainment
        Dim SelectIds() As Integer
        ' Points and LineShapes use Intersecting and area shapes use Containing; any other shape
        ' leaves [type] at the enum's zero value.
        If TypeOf Shape Is Geometry.PointShape Then
            [type] = SpatialQueryContainment.Intersecting
        ElseIf TypeOf Shape Is Geometry.LineShape Then
            [type] = SpatialQueryContainment.Intersecting
        ElseIf TypeOf Shape Is Geometry.BaseAreaShape Then
            [type] = SpatialQueryContainment.Containing
        End If
        SelectIds = Map1.Layers.Item(0).SpatialQuery(Shape, [type], txtSQL.Text)
        Map1.Layers.Item(0).Selects(SelectIds)
        ' GetSelected is read after Selects, so the count reflects the new selection.
        StatusBar1.Panels.Item(3).Text = Map1.Layers.Item(0).GetSelected().Length & " " & Map1.Layers.Item(0).ShapeName & "(s) selected."
        Map1.Refresh()
        DataGrid1.DataSource = Map1.Layers.Item(0).DataQuery(Map1.Layers.Item(0).GetSelected(), False)
    End Sub

    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        ' The trackers are tested in a fixed order: polygon, rectangle, ellipse, circle, then
        ' line. The first one with a positive area or length sets the readout. The rectangle is
        ' skipped while it acts as the zoom tool.
        If Map1.TrackPolygon.Area(Geometry.MapAreaUnits.SquareMiles) > 0 Then
            StatusBar1.Panels.Item(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area(Geometry.MapAreaUnits.SquareFeet) > 0 And Map1.TrackRectangle.ZoomTool = False Then
            StatusBar1.Panels.Item(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area(Geometry.MapAreaUnits.SquareFeet) > 0 Then
            StatusBar1.Panels.Item(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area(Geometry.MapAreaUnits.SquareFeet) > 0 Then
            StatusBar1.Panels.Item(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length(Geometry.MapLengthUnits.Miles) > 0 Then
            StatusBar1.Panels.Item(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length, 2) & " mi   " & "Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength, 2) & " mi"
        End If
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' Panel 0 shows the world point in degrees-minutes-seconds, panel 1 shows it in decimal
        ' degrees, and panel 2 shows the raw pixel position.
        Dim p As Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels.Item(0).Text = Geometry.DecimalDegrees.DecimalDegreesToDMS(p)
        StatusBar1.Panels.Item(1).Text = "X: " & CStr(p.X) & "  Y: " & CStr(p.Y)
        StatusBar1.Panels.Item(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by their caption text, so renaming a button's Text leaves it with no
        ' action. MultiPoint and MultiLine set the same modes as Point and Line.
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
                Map1.Mode = Winforms.ModeType.Pan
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

        ' After any click, every other button is unpushed. A one-shot button such as ZI therefore
        ' also releases the pushed mode button, while Map1.Mode stays unchanged.
        For Each b As ToolBarButton In ToolBar1.Buttons
            If b IsNot e.Button Then b.Pushed = False
        Next
    End Sub

End Class
