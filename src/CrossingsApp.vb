' The form shows a Texas counties shapefile as a base layer, loads saved shapes from XML files and
' adds them, with any shape the user draws, to Map1.MapShapes. After each map draw, CheckCrossings
' tests pairs of line and area shapes in that collection, draws the crossing points as red stars
' and shows their total in the status bar. LoadShapes and the track handler only add to MapShapes,
' and the draw handler reads it on each redraw. Toolbar buttons set the map mode, zoom and pan,
' and mouse moves update the other status panels.
Imports System.IO
Imports MapSuite.Geometry
Imports MapSuite
Public Class CrossingsApp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ShapesApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' World coordinates are in decimal degrees, which the mouse-move handler converts to
        ' degrees, minutes and seconds for display.
        Map1.MapUnit = MapLengthUnits.DecimalDegrees

        ' The relative path is resolved against the process working directory, so starting the
        ' program from another folder fails to find the data.
        Dim l As New Layer("..\sampledata\usa\texas\texascounties.shp")
        Dim t As New Threshold(4000.0, 0)
        t.SymbolRenderers.Add(New SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightYellow))))
        l.ThresholdExtentsUnit = MapLengthUnits.Miles
        l.Thresholds.Add(t)
        Map1.Layers.Add(l)

        ' LoadShapes ends with its own Refresh, so the map is refreshed twice on load.
        LoadShapes()
        Map1.Refresh()
    End Sub

    Private Sub LoadShapes()
        ' The file kind is chosen by name: a file is read as a given shape type only if its path
        ' contains that type's full name. Files that match no branch are skipped.
        Dim files() As String = Directory.GetFiles("..\sampledata\xml")
        Dim ms As AreaMapShape
        Dim ml As LineMapShape
        For Each filename As String In files
            If InStr(filename, GetType(Polygon).ToString) <> 0 Then
                Dim p As New Polygon
                p = p.FromXMLFile(filename)

                ms = New AreaMapShape(p.FromXMLFile(filename))
                ' The number is the collection's size plus one, shared across all shape kinds. For
                ' example, a rectangle loaded after two polygons is named "Rectangle 3".
                ms.Name = "Polygon " & CStr(Map1.MapShapes.Count + 1)
                ms.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(ms)
            ElseIf InStr(filename, GetType(StraightRectangle).ToString) <> 0 Then
                Dim r As New StraightRectangle
                ms = New AreaMapShape(r.FromXMLFile(filename))
                ms.Name = "Rectangle " & CStr(Map1.MapShapes.Count + 1)
                ms.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(ms)
            ElseIf InStr(filename, GetType(LineShape).ToString) <> 0 Then
                Dim l As New LineShape
                ml = New LineMapShape(l.FromXMLFile(filename))
                ml.Name = "Line " & CStr(Map1.MapShapes.Count + 1)
                ml.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(ml)
            ElseIf InStr(filename, GetType(Ellipse).ToString) <> 0 Then
                Dim el As New Ellipse
                ms = New AreaMapShape(el.FromXMLFile(filename))
                ms.Name = "Ellipse " & CStr(Map1.MapShapes.Count + 1)
                ms.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(ms)
            ElseIf InStr(filename, GetType(MultiLine).ToString) <> 0 Then
                Dim e As New MultiLine
                ml = New LineMapShape(e.FromXMLFile(filename))
                ml.Name = "MultiLine " & CStr(Map1.MapShapes.Count + 1)
                ml.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(ml)
            End If
        Next

        Map1.Refresh()

    End Sub

    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        ' Dispatches on the name of the shape's immediate base type. A shape whose direct parent
        ' is not one of the three base classes is ignored.
        Dim bcn As String = Shape.GetType.BaseType.Name
        If bcn = GetType(BasePointShape).Name Then
            Map1.MapShapes.Add(New PointMapShape(CType(Shape, BasePointShape)))
        ElseIf bcn = GetType(BaseLineShape).Name Then
            Map1.MapShapes.Add(New LineMapShape(CType(Shape, BaseLineShape)))
        ElseIf bcn = GetType(BaseAreaShape).Name Then
            Map1.MapShapes.Add(New AreaMapShape(CType(Shape, BaseAreaShape)))
        End If
    End Sub

    ''' <summary>
    ''' Uses the Graphics of the current draw, so the stars are painted over the finished map rather
    ''' than stored as shapes.
    ''' </summary>
    Private Sub CheckCrossings(ByVal g As Graphics)
        Dim a As BaseAreaShape
        Dim b As BaseAreaShape
        Dim c As BaseLineShape
        Dim d As BaseLineShape
        Dim crossings As MultiPoint
        Dim points As New Collection
        Dim crossingSymbol As New PointSymbol(PointStyleEnum.Star, New Pen(Color.Black), New SolidBrush(Color.Red), 8)
        Dim pt As MultiPoint
        Dim crossingCount As Integer
        ' Starting j at i + 1 tests each unordered pair once and never a shape against itself. For
        ' example, three shapes give pairs (0,1), (0,2) and (1,2).
        For i As Integer = 0 To Map1.MapShapes.Count - 1
            For j As Integer = i + 1 To Map1.MapShapes.Count - 1
                ' Cleared so that a pair which runs no test cannot reuse the previous pair's
                ' result.
                crossings = Nothing
                If TypeOf Map1.MapShapes(i) Is AreaMapShape Then
                    a = CType(Map1.MapShapes(i), AreaMapShape).Shape
                ElseIf TypeOf Map1.MapShapes(i) Is LineMapShape Then
                    c = CType(Map1.MapShapes(i), LineMapShape).Shape
                End If
                If TypeOf Map1.MapShapes(j) Is AreaMapShape Then
                    b = CType(Map1.MapShapes(j), AreaMapShape).Shape
                    ' Shape i is tested as an area if it is one, otherwise as a line. If it is
                    ' neither, for example a point, no test runs.
                    If Not a Is Nothing Then
                        crossings = a.GetCrossings(b)
                    ElseIf Not c Is Nothing Then
                        crossings = c.GetCrossings(b)
                    End If

                    If crossings IsNot Nothing Then points.Add(crossings)
                ElseIf TypeOf Map1.MapShapes(j) Is LineMapShape Then
                    d = CType(Map1.MapShapes(j), LineMapShape).Shape
                    If Not a Is Nothing Then
                        crossings = a.GetCrossings(d)
                    ElseIf Not c Is Nothing Then
                        crossings = c.GetCrossings(d)
                    End If
                    If crossings IsNot Nothing Then points.Add(crossings)
                End If
                ' These must be cleared for each pair. Otherwise, when shape i is neither area nor
                ' line, the previous pair's shape would be tested in its place.
                a = Nothing
                c = Nothing
                ' Sums the points over all pairs. For example, pairs with 2 and 3 crossings give
                ' "5 crossings".
                If crossings IsNot Nothing Then crossingCount = crossingCount + crossings.Points.Count
            Next
        Next

        For Each pt In points
            Map1.DrawShape(pt, crossingSymbol, g)
        Next

        ' Panel 3 is the fourth panel. Panels 0 to 2 belong to the mouse-move readouts.
        StatusBar1.Panels(3).Text = CStr(crossingCount) & " crossings"
    End Sub

    ''' <summary>
    ''' Runs on every draw, so all pairs are tested again each time the map is redrawn.
    ''' </summary>
    Private Sub Map1_AfterMapDraw(ByVal g As System.Drawing.Graphics) Handles Map1.AfterMapDraw
        CheckCrossings(g)
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' Converts the pixel position to map coordinates. Panel 0 shows them in DMS, panel 1 as
        ' numbers, and panel 2 the raw pixels.
        Dim p As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(p)
        StatusBar1.Panels(1).Text = "X: " & CStr(p.X) & "  Y: " & CStr(p.Y)
        StatusBar1.Panels(2).Text = "X: " & CStr(e.X) & "  Y: " & CStr(e.Y)
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim b As ToolBarButton
        ' Buttons are told apart by their Text, so changing a button's caption breaks its action.
        ' "MultiPoint" and "MultiLine" set the same modes as "Point" and "Line".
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
                Map1.Pan(PanDirection.Left, 20)
            Case "P Right"
                Map1.Pan(PanDirection.Right, 20)
            Case "P Up"
                Map1.Pan(PanDirection.Up, 20)
            Case "P Down"
                Map1.Pan(PanDirection.Down, 20)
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
            ' Select turns off any tracking mode. It then flips its own pushed state: a pushed
            ' button is released and selects all shapes, and an unpushed one is pushed and
            ' deselects all.
            Case "Select"
                Map1.Mode = MapSuite.Winforms.ModeType.None
                If e.Button.Pushed Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select
        ' Releases every other button so that at most one stays shown as pushed, whatever the
        ' clicked button did above.
        For Each b In ToolBar1.Buttons
            If b IsNot e.Button Then
                b.Pushed = False
            End If
        Next
    End Sub
End Class
