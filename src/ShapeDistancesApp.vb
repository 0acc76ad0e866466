' Loads a county shapefile layer and a set of XML-stored shapes onto a map, then lists the
' distance from the shape chosen in ComboBoxShapes to every shape in Map1.MapShapes. The Load
' handler sets up the layer, the shapes and the combo selections while mLoading is True, so
' selection handlers skip the calculation until everything exists. After that, ShapeDistances
' rebuilds the list after every map draw and on each change of unit, shape, or shortest/longest
' choice. Toolbar buttons switch the map's tracking modes, and shapes finished while tracking are
' added to MapShapes, so they show up in the next list.
Imports MapSuite
Imports MapSuite.Geometry

Public Class ShapeDistancesApp
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays True until Load finishes; setting SelectedIndex during Load raises the change
    ''' handlers, and without this guard they would call ShapeDistances before MapShapes holds any
    ''' shapes.
    ''' </summary>
    Private mLoading As Boolean = True
    Private Sub ShapeDistances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the map unit to decimal degrees.
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees

        'Create a new Layer from the Texas counties shapefile
        Dim oCountyLayer As New MapSuite.Layer("..\sampledata\usa\texas\texascounties.shp")
        Dim oCountySymbol As MapSuite.SymbolRenderer
        Dim oCountyThreshold As New MapSuite.Threshold(4000, 0)

        oCountySymbol = New MapSuite.SymbolRenderer(New MapSuite.AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightYellow)))
        oCountyThreshold.SymbolRenderers.Add(oCountySymbol)

        ' The county threshold's extents are given in miles, not in the map's decimal-degree unit.
        oCountyLayer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Miles
        oCountyLayer.Thresholds.Add(oCountyThreshold)

        'Add the counties layer to the map
        Map1.Layers.Add(oCountyLayer)

        ' Set while mLoading is True, so no distances are computed yet. ShapeDistances passes this
        ' index straight to DistanceTo as the length unit, so the combo's item order must match
        ' that unit enumeration's values.
        ComboBoxLengthUnits.SelectedIndex = 4

        LoadShapes()

        ComboBoxShapes.SelectedIndex = 4

        ScaleBar1.Map = Map1
        ScaleBar1.UnitFamily = UnitSystem.ImperialSystem
        ScaleBar1.BarColor = Color.Black
        ScaleBar1.BackColor = Color.White
        ' This raises ComboBoxUnitSystem_SelectedIndexChanged, which is not guarded by mLoading
        ' and overwrites the UnitFamily set above with the value for index 1.
        ComboBoxUnitSystem.SelectedIndex = 1


        'update map
        Map1.Refresh()

        ' Cleared only after shapes, units and selections are in place, so the first
        ' ShapeDistances call has valid indexes.
        mLoading = False

        ShapeDistances()
    End Sub

    ''' <summary>
    ''' Not guarded by mLoading: by the time Load's Refresh draws the map, the shapes and the
    ''' selected index already exist.
    ''' </summary>
    Private Sub Map1_AfterMapDraw(ByVal g As System.Drawing.Graphics) Handles Map1.AfterMapDraw
        ShapeDistances()
    End Sub

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxLengthUnits.SelectedIndexChanged, ComboBoxShapes.SelectedIndexChanged
        If mLoading = False Then
            ShapeDistances()
        End If
    End Sub

    Private Sub RadioBtnShortest_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBtnShortest.CheckedChanged, RadioBtnLongest.CheckedChanged
        If mLoading = False Then
            ShapeDistances()
        End If
    End Sub

    ''' <summary>
    ''' Lists the distance from the selected shape to every shape in MapShapes, including itself, so
    ''' the selected shape also appears in its own list.
    ''' </summary>
    Private Sub ShapeDistances()
        'Calculate distance of the selected shape to all other shapes
        Dim lMeasure As Double
        Dim lDistanceType As DistanceTypes

        ' Only one radio button is checked at a time; if neither were, lDistanceType would keep
        ' the enumeration's default value.
        If RadioBtnShortest.Checked = True Then lDistanceType = DistanceTypes.ShortestDistance
        If RadioBtnLongest.Checked = True Then lDistanceType = DistanceTypes.LongestDistance
        ListBoxDistances.Items.Clear()
        ' ComboBoxShapes indexes line up with MapShapes indexes only because LoadShapes adds each
        ' shape to both collections in the same order.
        Dim lLabel As String = Map1.MapShapes(ComboBoxShapes.SelectedIndex).Name
        For i As Integer = 0 To Map1.MapShapes.Count - 1
            'Store the labels for the shape in a variable
            Dim lLabel2 As String = Map1.MapShapes(i).Name

            ' Get the distance between the selected shape and the looped shape
            lMeasure = FormatNumber(Map1.MapShapes(ComboBoxShapes.SelectedIndex).BaseShape.DistanceTo(Map1.MapShapes(i).BaseShape, Map1.MapUnit, ComboBoxLengthUnits.SelectedIndex, lDistanceType), 2)

            ListBoxDistances.Items.Add(lMeasure & " " & ComboBoxLengthUnits.SelectedItem & " to " & lLabel2)
        Next
    End Sub

    ''' <summary>
    ''' Reads every file in the XML folder and builds a map shape from each file whose path contains
    ''' a geometry type's full name. The first matching branch wins and unmatched files are skipped.
    ''' Directory.GetFiles does not guarantee name order, so which shape gets each number, and which
    ''' one index 4 selects, follows the file listing.
    ''' </summary>
    Private Sub LoadShapes()
        Dim oMapShape As MapSuite.BaseMapShape
        Dim lImportFiles As String() = System.IO.Directory.GetFiles("..\sampledata\xml")
        For Each lFileName As String In lImportFiles
            If InStr(lFileName, GetType(Polygon).ToString) Then
                Dim lPolygon As New Polygon
                lPolygon = lPolygon.FromXMLFile(lFileName)
                oMapShape = New MapSuite.AreaMapShape(lPolygon.FromXMLFile(lFileName))
                oMapShape.Name = "Polygon " & CStr(Map1.MapShapes.Count + 1)
                oMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(oMapShape)
                ComboBoxShapes.Items.Add(oMapShape.Name)
            ElseIf InStr(lFileName, GetType(StraightRectangle).ToString) Then
                Dim lRectangle As New StraightRectangle
                oMapShape = New MapSuite.AreaMapShape(lRectangle.FromXMLFile(lFileName))
                oMapShape.Name = "Rectangle " & CStr(Map1.MapShapes.Count + 1)
                oMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(oMapShape)
                ComboBoxShapes.Items.Add(oMapShape.Name)
            ElseIf InStr(lFileName, GetType(LineShape).ToString) Then
                Dim lLine As New LineShape
                oMapShape = New MapSuite.LineMapShape(lLine.FromXMLFile(lFileName))
                oMapShape.Name = "Line " & CStr(Map1.MapShapes.Count + 1)
                oMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(oMapShape)
                ComboBoxShapes.Items.Add(oMapShape.Name)
            ElseIf InStr(lFileName, GetType(PointShape).ToString) Then
                Dim lPoint As New PointShape
                oMapShape = New MapSuite.PointMapShape(lPoint.FromXMLFile(lFileName))
                oMapShape.Name = "Point " & CStr(Map1.MapShapes.Count + 1)
                oMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(oMapShape)
                ComboBoxShapes.Items.Add(oMapShape.Name)
            ElseIf InStr(lFileName, GetType(Ellipse).ToString) Then
                Dim lEllipse As New Ellipse
                oMapShape = New MapSuite.AreaMapShape(lEllipse.FromXMLFile(lFileName))
                oMapShape.Name = "Ellipse " & CStr(Map1.MapShapes.Count + 1)
                oMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(oMapShape)
                ComboBoxShapes.Items.Add(oMapShape.Name)
            ElseIf InStr(lFileName, GetType(MultiPoint).ToString) Then
                Dim lMultiPoint As New MultiPoint
                ' Multi-point geometry is drawn through a point map shape, just as MultiLine below
                ' goes through a line map shape.
                oMapShape = New MapSuite.PointMapShape(lMultiPoint.FromXMLFile(lFileName))
                oMapShape.Name = "MultiPoint " & CStr(Map1.MapShapes.Count + 1)
                oMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(oMapShape)
                ComboBoxShapes.Items.Add(oMapShape.Name)
            ElseIf InStr(lFileName, GetType(MultiLine).ToString) Then
                Dim lMultiLine As New MultiLine
                Dim lMapShape As MapSuite.BaseMapShape
                lMapShape = New MapSuite.LineMapShape(lMultiLine.FromXMLFile(lFileName))
                lMapShape.Name = "MultiLine " & CStr(Map1.MapShapes.Count + 1)
                lMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(lMapShape)
                ComboBoxShapes.Items.Add(lMapShape.Name)
            End If

        Next
        Map1.Refresh()

    End Sub

    Private Sub ComboBoxUnitSystem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxUnitSystem.SelectedIndexChanged

        ScaleBar1.UnitFamily = ComboBoxUnitSystem.SelectedIndex
        Map1.CurrentExtent = Map1.CurrentExtent
    End Sub

    ''' <summary>
    ''' Wraps a shape finished while tracking in the map-shape class matching its base geometry
    ''' type; other types are dropped. The shape goes into MapShapes but not into ComboBoxShapes, so
    ''' it appears as a target in the distance list but cannot be chosen as the source.
    ''' </summary>
    Private Sub Map1_FinishedTrackShape(ByVal Shape As Geometry.BaseShape) Handles Map1.FinishedTrackShape
        If TypeOf Shape Is Geometry.BasePointShape Then
            Dim lMapShape As MapSuite.BaseMapShape
            lMapShape = New MapSuite.PointMapShape(Shape)
            ' Uses Count before adding, so the name equals the shape's zero-based index; with
            ' seven loaded shapes, the first tracked one is "Shape 7".
            lMapShape.Name = "Shape " & CStr(Map1.MapShapes.Count)
            lMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
            Map1.MapShapes.Add(lMapShape)
        ElseIf TypeOf Shape Is Geometry.BaseLineShape Then
            Dim lMapShape As MapSuite.BaseMapShape
            lMapShape = New MapSuite.LineMapShape(Shape)
            lMapShape.Name = "Shape " & CStr(Map1.MapShapes.Count)
            lMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
            Map1.MapShapes.Add(lMapShape)
        ElseIf TypeOf Shape Is Geometry.BaseAreaShape Then
            Dim lMapShape As MapSuite.BaseMapShape
            lMapShape = New MapSuite.AreaMapShape(Shape)
            lMapShape.Name = "Shape " & CStr(Map1.MapShapes.Count)
            lMapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
            Map1.MapShapes.Add(lMapShape)
        End If
    End Sub

    ''' <summary>
    ''' Converts the pointer's pixel position to world coordinates and shows it three ways:
    ''' degrees-minutes-seconds in panel 0, raw world X/Y in panel 1 and pixel X/Y in panel 2; the
    ''' status bar needs at least three panels.
    ''' </summary>
    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim lPoint As PointR
        lPoint = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(lPoint)
        StatusBar1.Panels(1).Text = "X: " & CStr(lPoint.X) & "  Y: " & CStr(lPoint.Y)
        StatusBar1.Panels(2).Text = "X: " & CStr(e.X) & "  Y: " & CStr(e.Y)
    End Sub

    ''' <summary>
    ''' The tracking shapes are tested in order, and only the first with a positive measure is shown
    ''' in panel 3. The ellipse and circle are tested in square kilometres but shown in square
    ''' miles; any positive area is positive in both units. The rectangle is skipped while it is
    ''' being used as the zoom box.
    ''' </summary>
    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        'Info Windows displays measurement of tracking polygon,circle etc when the user is digitizing the shape..    
        If Map1.TrackPolygon.Area(MapAreaUnits.SquareMiles) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf (Map1.TrackRectangle.Area(MapAreaUnits.SquareMiles) > 0) And (Map1.TrackRectangle.ZoomTool) = False Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area(MapAreaUnits.SquareKilometers) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area(MapAreaUnits.SquareKilometers) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length(MapLengthUnits.Feet) > 0 Then
            ' The line is tested in feet but reported in miles, both for the whole line and for
            ' its last segment.
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(MapLengthUnits.Miles), 2) & " mi   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(MapLengthUnits.Miles), 2) & " mi"
        End If


    End Sub

    ''' <summary>
    ''' Dispatches on the button's caption, so captions must match these strings exactly. Mode
    ''' buttons mark themselves pushed and set Map1.Mode; the zoom, extent and pan buttons act at
    ''' once with the fixed amounts shown.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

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
            ' MultiPoint and MultiLine use the same tracking modes as Point and Line.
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
            ' Clears the tracking mode and toggles: a button that is pushed when clicked becomes
            ' unpushed and selects all shapes; otherwise it becomes pushed and deselects them.
            Case "Select"
                Map1.Mode = Winforms.ModeType.None
                If e.Button.Pushed = True Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select
        ' Runs for every click, leaving at most the clicked button pushed, so only one mode button
        ' looks active at a time.
        For Each Button As ToolBarButton In ToolBar1.Buttons
            If Button IsNot e.Button Then Button.Pushed = False

        Next

    End Sub
End Class
