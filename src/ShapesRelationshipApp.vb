' A Windows Forms map viewer that shows a Texas counties shapefile, loads sample shapes from XML
' files onto Map1, and lists how those shapes relate to each other in ListBoxRelations. The Load
' handler sets up the layer and calls LoadShapes; from then on every AfterMapDraw rebuilds the
' relation list from Map1.MapShapes. Toolbar buttons switch Map1 between zoom, pan and
' shape-tracking modes, and FinishedTrackShape wraps each tracked geometry as a map shape in that
' same collection, so later draws include it in the pairwise checks. Mouse and tracking events
' only write coordinates and measurements to the status bar.
Imports MapSuite.Geometry
Imports MapSuite
Imports MapSuite.Winforms

Public Class ShapesRelationshipApp

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region


    ''' <summary>
    ''' Stays True through the Load handler's layer setup, shape loading and first refresh, and is
    ''' set False only after they finish.
    ''' </summary>
    Private mLoading As Boolean = True


    ''' <summary>
    ''' The map unit is set to decimal degrees before any layer or shape is added. The layer path is
    ''' relative, so it depends on the process's working directory.
    ''' </summary>
    Private Sub ShapesRelationshipApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Map1.MapUnit = MapLengthUnits.DecimalDegrees

        Dim l As Layer = New Layer("..\sampledata\usa\texas\texascounties.shp")
        Dim th As MapSuite.Threshold = New MapSuite.Threshold(4000, 0)
        ' The single renderer on the one threshold draws every county with a 1-pixel black outline
        ' and a light-yellow fill.
        Dim sr As SymbolRenderer = New SymbolRenderer(New MapSuite.AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black, 1.0!), New System.Drawing.SolidBrush(System.Drawing.Color.LightYellow)))
        th.SymbolRenderers.Add(sr)
        l.ThresholdExtentsUnit = MapLengthUnits.Miles
        l.Thresholds.Add(th)
        Map1.Layers.Add(l)


        ' LoadShapes ends with its own Map1.Refresh, so the map is refreshed twice here.
        LoadShapes()
        Map1.Refresh()
        mLoading = False
    End Sub

    ''' <summary>
    ''' Runs after each completed map draw, so the relation list always matches the shapes present
    ''' at that draw. The Graphics argument is not used.
    ''' </summary>
    Private Sub Map1_AfterMapDraw(ByVal g As System.Drawing.Graphics) Handles Map1.AfterMapDraw

        ShapesRelationship()

    End Sub


    ''' <summary>
    ''' Visits each unordered pair once (j starts at i + 1), so n shapes give n(n-1)/2 pairs; for 4
    ''' shapes that is 6 pairs. Messages depend on the type combination: area-area reports
    ''' intersects and containment both ways; line-area and area-line report intersects and
    ''' area-contains-line; point-area and area-point report area-contains-point; line-line reports
    ''' intersects. Point-point, point-line and line-point pairs add nothing.
    ''' </summary>
    Private Sub ShapesRelationship()

        Dim startpolygon As MapSuite.Geometry.BaseAreaShape
        Dim nextpolygon As MapSuite.Geometry.BaseAreaShape
        Dim startline As MapSuite.Geometry.BaseLineShape
        Dim nextline As MapSuite.Geometry.BaseLineShape
        Dim startpoint As MapSuite.Geometry.BasePointShape
        Dim nextpoint As MapSuite.Geometry.BasePointShape

        ' Cleared first so entries from earlier draws or removed shapes never linger.
        ListBoxRelations.Items.Clear()

        For i As Integer = 0 To Map1.MapShapes.Count - 1
            For j As Integer = i + 1 To Map1.MapShapes.Count - 1
                ' Exactly one of the three start locals is set for each pair; the ElseIf chains
                ' below pick their branch by which one is not Nothing, which works only because of
                ' the resets at the bottom of the loop.
                If TypeOf Map1.MapShapes(i) Is AreaMapShape Then
                    startpolygon = CType(Map1.MapShapes(i), AreaMapShape).Shape
                ElseIf TypeOf Map1.MapShapes(i) Is LineMapShape Then
                    startline = CType(Map1.MapShapes(i), LineMapShape).Shape
                ElseIf TypeOf Map1.MapShapes(i) Is PointMapShape Then
                    startpoint = CType(Map1.MapShapes(i), PointMapShape).Shape
                End If
                Dim startName As String = Map1.MapShapes(i).Name

                If TypeOf Map1.MapShapes(j) Is AreaMapShape Then
                    nextpolygon = CType(Map1.MapShapes(j), AreaMapShape).Shape
                    Dim nextName As String = Map1.MapShapes(j).Name

                    ' Here the next shape is an area; the branch follows the start shape's type.
                    If Not startpolygon Is Nothing Then
                        If startpolygon.Intersects(nextpolygon) Then
                            ListBoxRelations.Items.Add(startName & " Intersects " & nextName)
                        End If
                        ' Containment is tested in both directions because the pair order comes
                        ' from list position, not from size.
                        If startpolygon.Contains(nextpolygon) Then
                            ListBoxRelations.Items.Add(startName & " Contains " & nextName)
                        End If
                        If nextpolygon.Contains(startpolygon) Then
                            ListBoxRelations.Items.Add(nextName & " Contains " & startName)
                        End If
                    ElseIf Not startline Is Nothing Then
                        If startline.Intersects(nextpolygon) Then
                            ListBoxRelations.Items.Add(startName & " Intersects " & nextName)
                        End If
                        If nextpolygon.Contains(startline) Then
                            ListBoxRelations.Items.Add(nextName & " Contains " & startName)
                        End If
                    ElseIf Not startpoint Is Nothing Then
                        If nextpolygon.Contains(startpoint) Then
                            ListBoxRelations.Items.Add(nextName & " Contains " & startName)
                        End If
                    End If
                ElseIf TypeOf Map1.MapShapes(j) Is LineMapShape Then
                    nextline = CType(Map1.MapShapes(j), LineMapShape).Shape
                    Dim nextName As String = Map1.MapShapes(j).Name

                    If Not startpolygon Is Nothing Then
                        ' The line's name comes first in the message whether the line is the start
                        ' or the next shape.
                        If nextline.Intersects(startpolygon) Then
                            ListBoxRelations.Items.Add(nextName & " Intersects " & startName)
                        End If
                        If startpolygon.Contains(nextline) Then
                            ListBoxRelations.Items.Add(startName & " Contains " & nextName)
                        End If
                    ElseIf Not startline Is Nothing Then
                        If startline.Intersects(nextline) Then
                            ListBoxRelations.Items.Add(startName & " Intersects " & nextName)
                        End If
                    End If
                ElseIf TypeOf Map1.MapShapes(j) Is PointMapShape Then
                    nextpoint = CType(Map1.MapShapes(j), PointMapShape).Shape
                    Dim nextName As String = Map1.MapShapes(j).Name
                    ' Only an area start is tested against a point; a line or point start paired
                    ' with a point adds nothing.
                    If Not startpolygon Is Nothing Then
                        If startpolygon.Contains(nextpoint) Then
                            ListBoxRelations.Items.Add(startName & " Contains " & nextName)
                        End If
                    End If
                End If

                ' Without these resets a stale start would win. For example, if shape 0 is an area
                ' and shape 1 a line, startpolygon would still hold shape 0 when i = 1, and the
                ' polygon branch would run instead of the line branch.
                startpolygon = Nothing
                startline = Nothing
                startpoint = Nothing
            Next
        Next
    End Sub


    ''' <summary>
    ''' Sorts each file in the sample folder by whether its full path contains a geometry type's
    ''' full name. The first match in the ElseIf order wins, and files that match none are skipped.
    ''' Directory.GetFiles throws if the folder is missing.
    ''' </summary>
    Private Sub LoadShapes()

        Dim xmlFiles As String()
        Dim shape As MapSuite.AreaMapShape
        Dim nextpolygon As MapSuite.Geometry.Polygon
        Dim nextrectangle As StraightRectangle
        Dim line As MapSuite.LineMapShape
        Dim mappoint As MapSuite.PointMapShape
        Dim nextline As MapSuite.Geometry.LineShape
        Dim nextpoint As MapSuite.Geometry.PointShape
        Dim nextellipse As Ellipse
        Dim nextmultipoint As MapSuite.Geometry.MultiPoint
        Dim nextmultiline As MapSuite.Geometry.MultiLine

        xmlFiles = IO.Directory.GetFiles("..\sampledata\xml")

        Dim str As String

        For Each str In xmlFiles

            ' InStr returns the 1-based position of the match or 0; any nonzero position counts as
            ' True.
            If InStr(str, GetType(MapSuite.Geometry.Polygon).ToString) Then
                nextpolygon = New MapSuite.Geometry.Polygon
                nextpolygon = nextpolygon.FromXMLFile(str)

                shape = New MapSuite.AreaMapShape(nextpolygon.FromXMLFile(str))
                ' Arithmetic binds tighter than &, so Count + 1 is computed first. The number is
                ' the shape's 1-based position across all types: a rectangle loaded third is named
                ' "Rectangle 3", not "Rectangle 1".
                shape.Name = "Polygon " & Map1.MapShapes.Count + 1
                shape.TextSymbols.Add(New TextSymbol(New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
                Map1.MapShapes.Add(shape)


            ElseIf InStr(str, GetType(StraightRectangle).ToString) Then
                nextrectangle = New StraightRectangle

                shape = New MapSuite.AreaMapShape(nextrectangle.FromXMLFile(str))
                shape.Name = "Rectangle " & Map1.MapShapes.Count + 1
                shape.TextSymbols.Add(New TextSymbol(New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
                Map1.MapShapes.Add(shape)

            ElseIf InStr(str, GetType(LineShape).ToString) Then
                nextline = New LineShape

                line = New MapSuite.LineMapShape(nextline.FromXMLFile(str))
                line.Name = "Line " & Map1.MapShapes.Count + 1
                line.TextSymbols.Add(New TextSymbol(New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
                Map1.MapShapes.Add(line)


            ElseIf InStr(str, GetType(PointShape).ToString) Then
                nextpoint = New PointShape

                mappoint = New MapSuite.PointMapShape(nextpoint.FromXMLFile(str))
                mappoint.Name = "Point " & Map1.MapShapes.Count + 1
                mappoint.TextSymbols.Add(New TextSymbol(New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
                Map1.MapShapes.Add(mappoint)

            ElseIf InStr(str, GetType(Ellipse).ToString) Then
                nextellipse = New Ellipse

                shape = New MapSuite.AreaMapShape(nextellipse.FromXMLFile(str))
                shape.Name = "Ellipse " & Map1.MapShapes.Count + 1
                shape.TextSymbols.Add(New TextSymbol(New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
                Map1.MapShapes.Add(shape)

            ElseIf InStr(str, GetType(MultiPoint).ToString) Then
                nextmultipoint = New MultiPoint

                ' A MultiPoint is wrapped as a PointMapShape, so ShapesRelationship treats it as a
                ' point. A MultiLine below is likewise treated as a line.
                mappoint = New MapSuite.PointMapShape(nextmultipoint.FromXMLFile(str))
                mappoint.Name = "MultiPoint " & Map1.MapShapes.Count + 1
                mappoint.TextSymbols.Add(New TextSymbol(New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
                Map1.MapShapes.Add(mappoint)
            ElseIf InStr(str, GetType(MultiLine).ToString) Then
                nextmultiline = New MultiLine

                line = New MapSuite.LineMapShape(nextmultiline.FromXMLFile(str))
                line.Name = "MultiLine " & Map1.MapShapes.Count + 1
                line.TextSymbols.Add(New TextSymbol(New System.Drawing.Font("Arial", 9, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
                Map1.MapShapes.Add(line)
            End If


        Next
        Map1.Refresh()

    End Sub

    ''' <summary>
    ''' Tracked shapes are named with Count before the add, not Count + 1. After 5 loaded shapes,
    ''' the sixth shape becomes "Shape 5". The tests check the base geometry type so that any point,
    ''' line or area subtype is wrapped in the matching map shape.
    ''' </summary>
    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        If TypeOf Shape Is MapSuite.Geometry.BasePointShape Then
            Dim pm As New MapSuite.PointMapShape(Shape)
            pm.Name = "Shape " & Map1.MapShapes.Count
            pm.TextSymbols.Add(New MapSuite.TextSymbol(New System.Drawing.Font("Arial", 8, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
            Map1.MapShapes.Add(pm)
        ElseIf TypeOf Shape Is MapSuite.Geometry.BaseLineShape Then
            Dim lm As New MapSuite.LineMapShape(Shape)
            lm.Name = "Shape " & Map1.MapShapes.Count
            lm.TextSymbols.Add(New MapSuite.TextSymbol(New System.Drawing.Font("Arial", 8, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
            Map1.MapShapes.Add(lm)
        ElseIf TypeOf Shape Is MapSuite.Geometry.BaseAreaShape Then
            Dim lm As New MapSuite.AreaMapShape(Shape)
            lm.Name = "Shape " & Map1.MapShapes.Count
            lm.TextSymbols.Add(New MapSuite.TextSymbol(New System.Drawing.Font("Arial", 8, Drawing.FontStyle.Bold), New System.Drawing.SolidBrush(System.Drawing.Color.Black)))
            Map1.MapShapes.Add(lm)
        End If
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim pnt As MapSuite.Geometry.PointR

        ' Pixel coordinates become world coordinates in the map unit. The panels show
        ' degrees-minutes-seconds, raw world X/Y and raw pixel X/Y, in that order.
        pnt = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(pnt)
        StatusBar1.Panels(1).Text = "X: " & pnt.X & "  " & "Y: " & pnt.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  " & "Y: " & e.Y
    End Sub

    ''' <summary>
    ''' Panel 3 shows the first tracking shape in this order with a positive measure: polygon,
    ''' rectangle (skipped while it serves as the zoom tool), ellipse, circle, then line. The
    ''' positive test uses one unit and the display another, which does not change which case is
    ''' chosen, since a measure is positive in any unit.
    ''' </summary>
    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        If Map1.TrackPolygon.Area(MapAreaUnits.SquareMiles) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area(MapAreaUnits.SquareMeters) > 0 And Not Map1.TrackRectangle.ZoomTool Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area(MapAreaUnits.SquareMeters) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area(MapAreaUnits.SquareMeters) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length(MapLengthUnits.DecimalDegrees) > 0 Then
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(MapLengthUnits.Miles), 2) & " mi   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(MapLengthUnits.Miles), 2) & " mi"
        End If
    End Sub

    ''' <summary>
    ''' Chooses the action by the clicked button's caption. After the action, the loop at the end
    ''' clears Pushed on every other button, so at most the clicked one stays pushed.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Dim tb As ToolBarButton


        Select Case e.Button.Text

            Case "ZIT"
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
            ' MultiPoint and MultiLine use the same tracking modes as Point and Line, so the
            ' shapes they track reach FinishedTrackShape as whatever those modes produce.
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
            ' Setting mode None stops any tracking. Select toggles on the button's pushed state at
            ' click time: if pushed, it unpushes and selects every shape; otherwise it pushes and
            ' deselects all shapes.
            Case "Select"
                Map1.Mode = ModeType.None
                If e.Button.Pushed = True Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select

        ' Runs after every click, including non-modal ones such as ZI or FE, so those also clear a
        ' mode button's pushed look.
        For Each tb In ToolBar1.Buttons
            If tb IsNot e.Button Then
                tb.Pushed = False
            End If
        Next
    End Sub

End Class
