' Runs a map form where the user picks a tracking mode from a toolbar, draws points, lines,
' polygons, rectangles, circles or ellipses, and sees live measurements. While a shape is being
' drawn, the map's TrackShapesDraw event paints area, perimeter, radius or length next to the
' cursor. When the shape is finished, FinishedTrackShape turns the geometry into a stored map
' shape labelled with its measurement. Three combo boxes hold the shared unit state: their
' SelectedIndex is passed straight in as the unit argument, and changing the length or area unit
' relabels every stored shape of that kind. Load sets the map unit, extent and first unit
' selections before any of this is used.
Partial Public Class TrackShapesApp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub TrackShapesApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Map coordinates are read as meters, and every later Length and Area call converts from
        ' this unit.
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Meters
        Me.ScaleBar1.Map = Map1
        Me.ScaleBar1.UnitFamily = MapSuite.Geometry.UnitSystem.MetricSystem
        Me.ScaleBar1.BarColor = Color.Black
        Me.ScaleBar1.BackColor = Color.White

        ' The starting view is a 1000 by 1000 square in map units with one corner at the origin,
        ' so with meters it spans one kilometre each way.
        Me.Map1.CurrentExtent = New MapSuite.Geometry.RectangleR(0, 1000, 1000, 0)

        ' Setting SelectedIndex here raises each combo box's SelectedIndexChanged handler. The
        ' length and area handlers find no shapes yet and only refresh the map. The unit-system
        ' handler replaces the UnitFamily set above with whatever index 1 converts to.
        ComboBoxLengthUnits.SelectedIndex = 5
        ComboBoxAreaUnits.SelectedIndex = 7
        ComboBoxUnitSystem.SelectedIndex = 1

        ' An alpha of 100 out of 255 keeps the polygon being tracked see-through.
        Map1.TrackPolygon.AreaSymbol = New MapSuite.AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.FromArgb(100, System.Drawing.Color.BlueViolet)), New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(100, System.Drawing.Color.BlueViolet)))

    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' Panel 1 shows the world position under the cursor and panel 2 shows the raw pixel
        ' position, so both can be compared while drawing.
        Dim pt As MapSuite.Geometry.PointR = Me.Map1.ToWorldCoordinate(e.X, e.Y)

        Me.StatusBar1.Panels(1).Text = "X: " & pt.X & "  Y: " & pt.Y
        Me.StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    ''' <summary>
    ''' Picks the map-shape wrapper by geometry type. A line's length or an area's size in the unit
    ''' selected at that moment becomes its Name, and the added TextSymbol draws that Name on the
    ''' map. Points get no label, and a shape matching none of the three types is not stored.
    ''' </summary>
    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        If TypeOf Shape Is MapSuite.Geometry.BasePointShape Then
            Map1.MapShapes.Add(New MapSuite.PointMapShape(Shape))
        ElseIf TypeOf Shape Is MapSuite.Geometry.BaseLineShape Then
            Dim lineShape As New MapSuite.LineMapShape(Shape)
            ' The label is the formatted number plus the combo box's display text, so the list
            ' text must match the unit that its index selects.
            lineShape.Name = FormatNumber(CType(Shape, MapSuite.Geometry.BaseLineShape).Length(Map1.MapUnit, ComboBoxLengthUnits.SelectedIndex)) & " " & ComboBoxLengthUnits.SelectedItem
            lineShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
            Map1.MapShapes.Add(lineShape)

        ElseIf TypeOf Shape Is MapSuite.Geometry.BaseAreaShape Then
            Dim areaShape As New MapSuite.AreaMapShape(Shape)
            areaShape.Name = FormatNumber(CType(Shape, MapSuite.Geometry.BaseAreaShape).Area(Map1.MapUnit, ComboBoxAreaUnits.SelectedIndex)) & " " & ComboBoxAreaUnits.SelectedItem
            areaShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
            Map1.MapShapes.Add(areaShape)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the label of every stored line from its geometry in the newly chosen length unit,
    ''' then refreshes so the new text is drawn. Area shapes keep their labels.
    ''' </summary>
    Private Sub ComboBoxLengthUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxLengthUnits.SelectedIndexChanged
        For Each MapShape As MapSuite.BaseMapShape In Map1.MapShapes
            If TypeOf MapShape Is MapSuite.LineMapShape Then
                Dim lineShape As MapSuite.LineMapShape = CType(MapShape, MapSuite.LineMapShape)
                MapShape.Name = FormatNumber(lineShape.Shape.Length(Map1.MapUnit, ComboBoxLengthUnits.SelectedIndex)) & " " & ComboBoxLengthUnits.SelectedItem
            End If
        Next
        Map1.Refresh()
    End Sub

    ''' <summary>
    ''' Same relabelling as for lengths, limited to stored area shapes and using the area unit list.
    ''' </summary>
    Private Sub ComboBoxAreaUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAreaUnits.SelectedIndexChanged
        For Each mapShape As MapSuite.BaseMapShape In Map1.MapShapes
            If TypeOf mapShape Is MapSuite.AreaMapShape Then
                Dim areaShape As MapSuite.AreaMapShape = CType(mapShape, MapSuite.AreaMapShape)
                mapShape.Name = FormatNumber(areaShape.Shape.Area(Map1.MapUnit, ComboBoxAreaUnits.SelectedIndex)) & " " & ComboBoxAreaUnits.SelectedItem()
            End If
        Next
        Map1.Refresh()
    End Sub

    ''' <summary>
    ''' Raised while the user is drawing; X and Y are the cursor's pixel position and G draws over
    ''' the map. Whichever tracker is in use is found by testing, in a fixed order, which one has a
    ''' size above zero in a fixed unit. The first match wins, so only one readout is drawn at a
    ''' time.
    ''' </summary>
    Private Sub Map_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        Dim currentAreaUnitAbbr As String = " " & ComboBoxAreaUnits.SelectedItem
        Dim currentLengthUnitAbbr As String = " " & ComboBoxLengthUnits.SelectedItem
        Dim area As Double
        Dim perimeter As Double

        ' Square kilometres are used only as a yes-or-no size test; the displayed figures are
        ' recomputed in the user's units below.
        If Me.Map1.TrackPolygon.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            area = Map1.TrackPolygon.Area(ComboBoxAreaUnits.SelectedIndex)
            perimeter = Map1.TrackPolygon.Perimeter(ComboBoxLengthUnits.SelectedIndex)
            ' Text is stacked above the cursor: with Y = 200 the two lines land at y 170 and 184,
            ' keeping them clear of the pointer.
            G.DrawString("Area: " & FormatNumber(area, 2) & currentAreaUnitAbbr, New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 30)
            G.DrawString("Perimeter: " & FormatNumber(perimeter, 2) & currentLengthUnitAbbr, New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 16)
        ElseIf Me.Map1.TrackRectangle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 And Me.Map1.TrackRectangle.ZoomTool = False Then
            area = Me.Map1.TrackRectangle.Area(ComboBoxAreaUnits.SelectedIndex)
            perimeter = Me.Map1.TrackRectangle.Perimeter(ComboBoxLengthUnits.SelectedIndex)
            G.DrawString("Area: " & FormatNumber(area, 2) & currentAreaUnitAbbr, New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 30)
            G.DrawString("Perimeter: " & FormatNumber(perimeter, 2) & currentLengthUnitAbbr, New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 16)
        ElseIf Me.Map1.TrackEllipse.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            area = Me.Map1.TrackEllipse.Area(ComboBoxAreaUnits.SelectedIndex)
            perimeter = Me.Map1.TrackEllipse.Perimeter(ComboBoxLengthUnits.SelectedIndex)
            Dim horizontalRadius As Double = Me.Map1.TrackEllipse.HorizontalRadius(ComboBoxLengthUnits.SelectedIndex)
            Dim verticalRadius As Double = Me.Map1.TrackEllipse.VericalRadius(ComboBoxLengthUnits.SelectedIndex)

            ' An ellipse needs four lines, so it starts higher, at Y - 45, and uses 8-point text
            ' below a larger red area line to keep the lines from overlapping.
            G.DrawString("Area: " & FormatNumber(area, 2) & currentAreaUnitAbbr, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.Red), X, Y - 45)
            G.DrawString("Perimeter: " & FormatNumber(perimeter, 2) & currentLengthUnitAbbr, New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 32)
            G.DrawString("H. Radius: " & FormatNumber(horizontalRadius, 2) & currentLengthUnitAbbr, New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 22)
            G.DrawString("V. Radius: " & FormatNumber(verticalRadius, 2) & currentLengthUnitAbbr, New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 12)
        ElseIf Me.Map1.TrackCircle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            area = Me.Map1.TrackCircle.Area(ComboBoxAreaUnits.SelectedIndex)
            Dim radius As Double = Me.Map1.TrackCircle.Radius(ComboBoxLengthUnits.SelectedIndex)
            perimeter = Me.Map1.TrackCircle.Perimeter(ComboBoxLengthUnits.SelectedIndex)
            G.DrawString("Area: " & FormatNumber(area, 2) & currentAreaUnitAbbr, New Font("Arial", 10, FontStyle.Bold), New SolidBrush(Color.Red), X, Y - 35)
            G.DrawString("Perimeter: " & FormatNumber(perimeter, 2) & currentLengthUnitAbbr, New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 22)
            G.DrawString("Radius: " & FormatNumber(radius, 2) & currentLengthUnitAbbr, New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 12)
        ElseIf Me.Map1.TrackLine.Length(MapSuite.Geometry.MapLengthUnits.Kilometers) > 0 Then
            Dim length As Double = Me.Map1.TrackLine.Length(ComboBoxLengthUnits.SelectedIndex)
            Dim lastSegmentLength As Double = Me.Map1.TrackLine.LastSegmentLength(ComboBoxLengthUnits.SelectedIndex)
            G.DrawString("Length: " & FormatNumber(length, 2) & currentLengthUnitAbbr, New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 30)
            G.DrawString("Segment Length: " & FormatNumber(lastSegmentLength, 2) & currentLengthUnitAbbr, New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black), X, Y - 16)
        End If
    End Sub

    ''' <summary>
    ''' Buttons are matched by their Text, so a caption change on the toolbar silently stops that
    ''' button from working. Mode buttons stay pushed to show the active mode. Point and MultiPoint
    ''' share one tracking mode, as do Line and MultiLine.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case e.Button.Text
            Case "ZIT"  'track zoom in
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn
            Case "ZI"   'zoom in
                Map1.ZoomIn(40)
            Case "ZO"   'zoom out
                Map1.ZoomOut(40)
            Case "FE"   'full extent
                Map1.CurrentExtent = Map1.FullExtent
            Case "TE"   'toggle extent
                Map1.ToggleMapExtents()
            Case "PE"   'previous extent
                Map1.GetPreviousExtent()
            Case "PAN"  'pan
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.Pan
            Case "P Left"  'pan left
                Map1.Pan(MapSuite.PanDirection.Left, 20)
            Case "P Right"  'pan right
                Map1.Pan(MapSuite.PanDirection.Right, 20)
            Case "P Up"  'pan up
                Map1.Pan(MapSuite.PanDirection.Up, 20)
            Case "P Down"  'pan down
                Map1.Pan(MapSuite.PanDirection.Down, 20)
            Case "Point"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackPoint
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
                ' Mode None stops tracking so clicks no longer draw shapes. The button's pushed
                ' state decides the action: a pushed button is released and selects all shapes, a
                ' released one is pushed and deselects all.
                Map1.Mode = MapSuite.Winforms.ModeType.None
                If e.Button.Pushed = True Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select

        ' Releases every other button so at most one looks pressed. One-shot buttons such as ZI or
        ' P Left also clear the pushed look of the mode button, while Map1.Mode keeps its value.
        For Each button As ToolBarButton In Me.ToolBar1.Buttons
            If button IsNot e.Button Then
                button.Pushed = False
            End If
        Next button

    End Sub

    Private Sub ComboBoxUnitSystem_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxUnitSystem.SelectedIndexChanged
        ' The index is cast straight to the UnitSystem enum, so the order of the list items must
        ' follow that enum's order.
        Me.ScaleBar1.UnitFamily = CType(Me.ComboBoxUnitSystem.SelectedIndex, MapSuite.Geometry.UnitSystem)
        ' Assigning the extent to itself keeps the view where it is while making the map set its
        ' extent again after the scale bar's unit family changes.
        Me.Map1.CurrentExtent = Me.Map1.CurrentExtent
    End Sub


End Class
