' Jobs 29-33: thresholds, map events, map locator, track shapes and the street map.
Public Class MiscTests
    ' Miles and kilometres in one degree of latitude (111,319.49 m).
    Private Const Mi As Double = 111319.49 / 1609.344, Km As Double = 111.31949

    ' ZIT, then a drag over a box the given length across (per degree: Mi or Km) and a third of it high, about lon/lat.
    Private Shared Sub ZoomTo(ByVal form As Form, ByVal bar As ToolBar, ByVal map As Map, ByVal lon As Double, ByVal lat As Double, ByVal length As Double, ByVal perDegree As Double)
        ClickButton(form, bar, "ZIT")
        Dim dx As Double = length / perDegree / Math.Cos(lat * Math.PI / 180) / 2
        Dim a As PointF = map.ToCanvasCoordinate(lon - dx, lat + dx / 3), b As PointF = map.ToCanvasCoordinate(lon + dx, lat - dx / 3)
        Drag(map, CInt(a.X), CInt(a.Y), CInt(b.X), CInt(b.Y))
    End Sub

    ' The width of the map's view in miles, at its middle latitude.
    Private Shared Function ViewMiles(ByVal map As Map) As Double
        Dim e As RectangleR = map.CurrentExtent
        Return e.Width * Mi * Math.Cos((e.UpperLeftY + e.LowerRightY) / 2 * Math.PI / 180)
    End Function

    ' A double click: the second press comes with Clicks = 2, as Windows Forms raises it.
    Private Shared Sub DoubleClick(ByVal map As Map, ByVal x As Integer, ByVal y As Integer)
        Mouse(map, "down", x, y) : Mouse(map, "up", x, y) : Mouse(map, "double", x, y)
    End Sub

    Private Shared Sub Click(ByVal map As Map, ByVal x As Integer, ByVal y As Integer)
        Mouse(map, "down", x, y) : Mouse(map, "up", x, y)
    End Sub

    Private Shared Function IsDark(ByVal image As Bitmap, ByVal x As Integer, ByVal y As Integer) As Boolean
        If x < 0 OrElse y < 0 OrElse x >= image.Width OrElse y >= image.Height Then Return False
        Dim c As Color = image.GetPixel(x, y)
        Return CInt(c.R) + c.G + c.B < 250
    End Function

    ' How many pixels of the text, drawn alone in black from (or centred on) x, y, are not dark in the shot,
    ' at the best shift of up to 2 pixels.
    Private Shared Function Missing(ByVal image As Bitmap, ByVal text As String, ByVal font As Font, ByVal x As Single, ByVal y As Single, Optional ByVal centred As Boolean = False) As Integer
        Dim pts As New List(Of Point)
        Using t As New Bitmap(image.Width, image.Height), g As Graphics = Graphics.FromImage(t), sf As New StringFormat()
            If centred Then sf.Alignment = StringAlignment.Center : sf.LineAlignment = StringAlignment.Center
            g.Clear(Color.White) : g.DrawString(text, font, Brushes.Black, x, y, sf)
            For i As Integer = 0 To t.Width - 1
                For j As Integer = Math.Max(CInt(y) - 30, 0) To Math.Min(CInt(y) + 30, t.Height - 1)
                    If t.GetPixel(i, j).R < 64 Then pts.Add(New Point(i, j))
                Next
            Next
        End Using
        If pts.Count < 20 Then Return Integer.MaxValue
        Dim best As Integer = Integer.MaxValue
        For dx As Integer = -2 To 2
            For dy As Integer = -2 To 2
                best = Math.Min(best, pts.Where(Function(p) Not IsDark(image, p.X + dx, p.Y + dy)).Count())
            Next
        Next
        Return best
    End Function

    Private Shared Function Count(ByVal image As Bitmap, ByVal r As Rectangle, ByVal test As Func(Of Color, Boolean)) As Integer
        Dim n As Integer
        For x As Integer = r.Left To r.Right - 1
            For y As Integer = r.Top To r.Bottom - 1
                If test(image.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    ' The box around the pixels of one colour.
    Private Shared Function Bounds(ByVal image As Bitmap, ByVal c As Color) As Rectangle
        Dim x0 As Integer = Integer.MaxValue, y0 As Integer = Integer.MaxValue, x1 As Integer = -1, y1 As Integer = -1
        For x As Integer = 0 To image.Width - 1
            For y As Integer = 0 To image.Height - 1
                If image.GetPixel(x, y).ToArgb() = c.ToArgb() Then x0 = Math.Min(x0, x) : y0 = Math.Min(y0, y) : x1 = Math.Max(x1, x) : y1 = Math.Max(y1, y)
            Next
        Next
        Return Rectangle.FromLTRB(x0, y0, x1, y1)
    End Function

    ' Each layer shows only inside its zoom range in miles, measured across the view at its latitude.
    <Fact>
    Public Sub ThresholdsBringEachLayerInAsTheMapZoomsIn()
        Dim f As BaseSampleApp = Open(Of BaseSampleApp)()
        Dim m As Map = f.Map1, s As Bitmap = Shot(m)
        Assert.True(CountColor(s, Color.LightSkyBlue) > 1000 AndAlso CountColor(s, Color.LightPink) > 100)
        Assert.True(CountColor(s, Color.Red) < 20) ' only the Austin dot, no highways
        ' (-98.6, 30.265) lies on a county border inside Texas, away from highways; (-97.8, 30.33) inside Austin's urban area.
        Dim county As Func(Of Boolean) = Function()
                                             Dim p As PointF = m.ToCanvasCoordinate(-98.6, 30.265)
                                             Return IsDark(s, CInt(p.X), CInt(p.Y)) OrElse IsDark(s, CInt(p.X) + 1, CInt(p.Y))
                                         End Function
        Dim urban As Func(Of Boolean) = Function()
                                            Dim p As PointF = m.ToCanvasCoordinate(-97.8, 30.33), c As Color = s.GetPixel(CInt(p.X), CInt(p.Y))
                                            Return CInt(c.B) - c.G > 30
                                        End Function
        ' Per width in miles: highways (< 2500), counties (< 1800), urban areas (< 1000), streets (< 50).
        For Each v As Double() In {New Double() {2300, 1, 0, 0, 0}, New Double() {1900, 1, 0, 0, 0}, New Double() {1700, 1, 1, 0, 0}, New Double() {1100, 1, 1, 0, 0}, New Double() {900, 1, 1, 1, 0}, New Double() {55, 1, -1, -1, 0}, New Double() {45, 1, -1, -1, 1}}
            ZoomTo(f, f.ToolBar1, m, -97.734, 30.284, v(0), Mi)
            s = Shot(m)
            Assert.InRange(ViewMiles(m), v(0) * 0.99, v(0) * 1.01)
            Dim shown As Boolean() = {CountColor(s, Color.Red) > 40, v(2) < 0 OrElse county(), v(3) < 0 OrElse urban(), CountColor(s, Color.DarkGreen) > 40}
            For i As Integer = 0 To 3
                Assert.True(shown(i) = (v(i + 1) <> 0), "layer " & i & " at " & v(0) & " miles")
            Next
            If v(0) = 900 Then
                Dim p As PointF = m.ToCanvasCoordinate(-97.734, 30.284)
                Assert.True(Missing(s, "Austin", New Font("Arial", 12, FontStyle.Bold), p.X, p.Y - 20, True) < 5)
            End If
        Next
        f.Close()
    End Sub

    ' A tracked polygon is drawn after the states, a rectangle after the roads, an ellipse after all labels.
    <Fact>
    Public Sub MapEventsLayTrackedShapesBetweenTheLayers()
        Dim f As MapEvents = Open(Of MapEvents)()
        Dim m As Map = f.Map1, w As Integer = m.ClientSize.Width - 2, h As Integer = m.ClientSize.Height - 2
        ClickButton(f, f.ToolBar1, "ZO") ' leaves a margin round Mexico, so shapes from corner to corner cover it all
        Dim s As Bitmap = Shot(m), roads As Integer = CountColor(s, Color.Red), cities As Integer = CountColor(s, Color.LightGreen)
        Assert.True(CountColor(s, Color.LightPink) > 1000 AndAlso roads > 100 AndAlso cities > 20)
        ClickButton(f, f.ToolBar1, "Polygon")
        Click(m, 1, 1) : Click(m, w, 1) : Click(m, w, h) : DoubleClick(m, 1, h)
        s = Shot(m)
        Assert.Equal(0, CountColor(s, Color.LightPink))
        Assert.InRange(CountColor(s, Color.Red), roads * 0.9, roads * 1.1)
        ClickButton(f, f.ToolBar1, "Rectangle")
        Drag(m, 1, 1, w, h)
        s = Shot(m)
        Dim middle As New Rectangle(w \ 4, h \ 4, w \ 2, h \ 2)
        Assert.Equal(0, CountColor(s, Color.Red))
        Assert.InRange(CountColor(s, Color.LightGreen), cities * 0.9, cities * 1.1)
        Assert.True(Count(s, middle, Function(c) CInt(c.R) + c.G + c.B < 100) > 50) ' city names
        ClickButton(f, f.ToolBar1, "Ellipse")
        Drag(m, 1, 1, w, h)
        Assert.Equal(0, Count(Shot(m), middle, Function(c) c.ToArgb() <> Color.White.ToArgb()))
        f.Close()
    End Sub

    ' The locator shows the main view as a box (a dot when tiny) and sets it; shapes go on both maps.
    <Fact>
    Public Sub MapLocatorShowsAndMovesTheMainView()
        Dim f As MapLocatorApp = Open(Of MapLocatorApp)()
        Dim m As Map = f.Map1, l As Map = f.MapLocator
        Dim a As PointF = l.ToCanvasCoordinate(76, 25), b As PointF = l.ToCanvasCoordinate(82, 21)
        Drag(l, CInt(a.X), CInt(a.Y), CInt(b.X), CInt(b.Y))
        Dim e As RectangleR = m.CurrentExtent, r As Double = l.CurrentExtent.Width / l.ClientSize.Width
        Assert.InRange((e.UpperLeftX + e.LowerRightX) / 2, 79 - r, 79 + r)
        Assert.InRange((e.UpperLeftY + e.LowerRightY) / 2, 23 - r, 23 + r)
        Assert.InRange(e.Width, 6 - 2 * r, 8)
        Shot(m) ' the main map's paint (AfterMapDraw) sets the locator's box
        Dim box As Rectangle = Bounds(Shot(l), Color.Cyan), ul As PointF = l.ToCanvasCoordinate(e.UpperLeftX, e.UpperLeftY), lr As PointF = l.ToCanvasCoordinate(e.LowerRightX, e.LowerRightY)
        For Each d As Single In {box.Left - ul.X, box.Top - ul.Y, box.Right - lr.X, box.Bottom - lr.Y}
            Assert.InRange(d, -3, 3)
        Next
        ' A view a few locator pixels wide shows as a dot.
        ZoomTo(f, f.ToolBar1, m, 79, 23, 40, Km)
        Shot(m)
        box = Bounds(Shot(l), Color.Cyan)
        a = l.ToCanvasCoordinate(79, 23)
        Assert.True(box.Width < 8 AndAlso box.Height < 8 AndAlso box.Contains(CInt(a.X), CInt(a.Y)), box.ToString())
        ClickButton(f, f.ToolBar1, "PE")
        ClickButton(f, f.ToolBar1, "Line")
        Dim p As PointF = m.ToCanvasCoordinate(78, 22)
        Click(m, 10, 10) : DoubleClick(m, CInt(p.X), CInt(p.Y))
        Assert.True(CountColor(Shot(m), Color.Blue) > 20 AndAlso CountColor(Shot(l), Color.Blue) > 2)
        ' After Select, dragging the locator's box moves the main view with it.
        ClickButton(f, f.ToolBar1, "Select")
        e = m.CurrentExtent
        a = l.ToCanvasCoordinate(79, 23)
        Drag(l, CInt(a.X), CInt(a.Y), CInt(a.X) + 20, CInt(a.Y) + 10)
        Dim moved As RectangleR = m.CurrentExtent
        Assert.Equal(e.UpperLeftX + 20 * r, moved.UpperLeftX, 4)
        Assert.Equal(e.UpperLeftY - 10 * r, moved.UpperLeftY, 4)
        Assert.Equal(e.Width, moved.Width, 4)
        f.Close()
    End Sub

    ' The length in units of the scale bar's bar, if it is a round 1, 2 or 5 x 10^n of them.
    Private Shared Function IsRound(ByVal bar As Bitmap, ByVal metresPerPixel As Double, ByVal unitMetres As Double) As Boolean
        Dim xs As IEnumerable(Of Integer) = Enumerable.Range(0, bar.Width).Where(Function(x) IsDark(bar, x, 7))
        Dim v As Double = (xs.Max() - xs.Min()) * metresPerPixel / unitMetres, n As Double = v / 10 ^ Math.Floor(Math.Log10(v))
        Return {1, 2, 5, 10}.Any(Function(c) Math.Abs(n - c) < 0.015 * c)
    End Function

    ' Measures beside the pointer while tracking, on the finished shapes, relabelled with the unit; the scale bar's units.
    <Fact>
    Public Sub TrackShapesShowTheirMeasuresInTheChosenUnits()
        Dim f As TrackShapesApp = Open(Of TrackShapesApp)()
        Dim m As Map = f.Map1, res As Double = 1000 / Math.Min(m.ClientSize.Width, m.ClientSize.Height) ' the 1000 m square spans the short side
        Dim side As Double = 200 * res, area As Double = side * side / 2, bold As New Font("Arial", 9, FontStyle.Bold)
        ClickButton(f, f.ToolBar1, "Polygon")
        Click(m, 100, 300) : Click(m, 300, 300) : Mouse(m, "move", 300, 100)
        Dim s As Bitmap = Shot(m)
        Assert.True(Missing(s, "Area: " & FormatNumber(area / 10000, 2) & " hectares", bold, 300, 70) < 3)
        Assert.True(Missing(s, "Perimeter: " & FormatNumber(side * (2 + Math.Sqrt(2)), 2) & " metres", bold, 300, 84) < 3)
        DoubleClick(m, 300, 100)
        Assert.Equal(FormatNumber(area / 10000) & " hectares", m.MapShapes(0).Name)
        f.ComboBoxAreaUnits.SelectedIndex = 6
        Assert.Equal(FormatNumber(area / 4046.8564224) & " acres", m.MapShapes(0).Name)
        Assert.True(IsRound(Shot(f.ScaleBar1), res, 1) AndAlso Not IsRound(Shot(f.ScaleBar1), res, 0.3048))
        f.ComboBoxUnitSystem.SelectedIndex = 0
        Assert.True(IsRound(Shot(f.ScaleBar1), res, 0.3048) AndAlso Not IsRound(Shot(f.ScaleBar1), res, 1))
        f.Close()
    End Sub

    ' Austin's layers; names, labels and more legend rows below 3.5 miles across; FE; Print's preview.
    <Fact>
    Public Sub StreetMapShowsNamesBelowThreeAndAHalfMilesAndPrints()
        Dim f As StreetMapApp = Open(Of StreetMapApp)()
        Dim m As Map = f.Map1, start As RectangleR = m.CurrentExtent, s As Bitmap = Shot(m)
        ' water, military hatch, gold bar texture, county roads' pink core, the apartments' bitmap
        For Each c As Color In {Color.LightBlue, Color.CadetBlue, Color.FromArgb(&HD4, &HAF, &H37), Color.LightPink, Color.FromArgb(&H30, &H50, &HA0)}
            Assert.True(CountColor(s, c) > 5, c.ToString())
        Next
        ' (-97.7425, 30.2895) is the middle of a piece of 12th St (A41); the State Capitol is at (-97.7404, 30.2747).
        For Each miles As Double In {3.6, 3.4}
            ZoomTo(f, f.ToolBar1, m, -97.742, 30.282, miles, Mi)
            s = Shot(m)
            Dim below As Boolean = miles < 3.5, p As PointF = m.ToCanvasCoordinate(-97.7425, 30.2895), q As PointF = m.ToCanvasCoordinate(-97.7404, 30.2747)
            Assert.True(below = (f.lblStreet.Visible AndAlso f.SymbolDisplayerServiceDrive.Visible), "legend at " & miles)
            Assert.True(below = (CountColor(s, Color.WhiteSmoke) > 20), "streets at " & miles)
            Assert.True(below = (Missing(s, "12th St", New Font("Arial", 9, FontStyle.Bold), p.X + 14, p.Y, True) < 5), "name at " & miles)
            Assert.True(miles > 3.5 OrElse Missing(s, "State Capitol", New Font("Arial", 8, FontStyle.Bold), q.X, q.Y - 16, True) < 5)
        Next
        ClickButton(f, f.ToolBar1, "FE")
        Dim e As RectangleR = m.CurrentExtent
        Assert.Equal({start.UpperLeftX, start.UpperLeftY, start.LowerRightX, start.LowerRightY}, {e.UpperLeftX, e.UpperLeftY, e.LowerRightX, e.LowerRightY})
        Dim preview As PrintPreviewDialog = Nothing, t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               preview = Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault()
                               If preview IsNot Nothing Then t.Stop() : preview.Close()
                           End Sub
        t.Start()
        ClickButton(f, f.ToolBar1, "Print")
        Assert.Same(m.PrintDocument, preview.Document)
        f.Close()
    End Sub

    ' Thresholds in kilometres with a lower bound: India's cities are labelled only below 3000 km, their dots drawn once
    ' either side; a layer without thresholds draws only its selection.
    <Fact>
    Public Sub ThresholdsApplyFromTheirMinimumUpToTheirMaximum()
        Dim f As MapLocatorApp = Open(Of MapLocatorApp)()
        Dim m As Map = f.Map1, dot As New List(Of Color)
        For Each across As Double In {3100, 2900}
            ZoomTo(f, f.ToolBar1, m, 77.41, 23.26, across, Km) ' Bhopal
            Dim s As Bitmap = Shot(m), p As PointF = m.ToCanvasCoordinate(77.41, 23.26)
            Assert.InRange(m.CurrentExtent.Width * Km * Math.Cos(23.26 * Math.PI / 180), across * 0.99, across * 1.01)
            Assert.True((across < 3000) = (Missing(s, "Bhopal", New Font("Arial", 9, FontStyle.Italic), p.X, p.Y - 20, True) < 5), "label at " & across)
            dot.Add(s.GetPixel(CInt(p.X) + 2, CInt(p.Y) + 2)) ' inside the translucent dot
        Next
        Assert.InRange(CInt(dot(1).G) - dot(0).G, -8, 8)
        f.Close()
        Dim d As LayerDescriptionApp = Open(Of LayerDescriptionApp)()
        Dim all As New Rectangle(0, 0, d.Map1.ClientSize.Width, d.Map1.ClientSize.Height)
        Assert.Equal(0, Count(Shot(d.Map1), all, Function(c) c.ToArgb() <> d.Map1.CanvasColor.ToArgb()))
        d.DataGrid1.CurrentCell = New DataGridCell(3, 0)
        Assert.True(CountColor(Shot(d.Map1), Color.Red) > 5)
        d.Close()
    End Sub

    ' Track-shape measures in the chosen units: a line's length and last segment, a circle's radius, an ellipse's radii,
    ' a rectangle's area (and with the blank area unit, square map units).
    <Fact>
    Public Sub TrackedShapesAreMeasuredInTheChosenUnits()
        Dim f As TrackShapesApp = Open(Of TrackShapesApp)()
        Dim m As Map = f.Map1, res As Double = 1000 / Math.Min(m.ClientSize.Width, m.ClientSize.Height), bold As New Font("Arial", 9, FontStyle.Bold), small As New Font("Arial", 8, FontStyle.Bold)
        f.ComboBoxLengthUnits.SelectedIndex = 1
        ClickButton(f, f.ToolBar1, "Line")
        Click(m, 100, 400) : Click(m, 400, 400) : Mouse(m, "move", 400, 200)
        Dim s As Bitmap = Shot(m)
        Assert.True(Missing(s, "Length: " & FormatNumber(500 * res / 0.3048, 2) & " feet", bold, 400, 170) < 3)
        Assert.True(Missing(s, "Segment Length: " & FormatNumber(200 * res / 0.3048, 2) & " feet", bold, 400, 184) < 3)
        DoubleClick(m, 400, 200)
        Assert.Equal(FormatNumber(500 * res / 0.3048) & " feet", m.MapShapes(0).Name)
        f.ComboBoxLengthUnits.SelectedIndex = 2
        ClickButton(f, f.ToolBar1, "Circle")
        Mouse(m, "down", 600, 300) : Mouse(m, "move", 660, 380)
        Assert.True(Missing(Shot(m), "Radius: " & FormatNumber(100 * res / 0.9144, 2) & " yards", small, 660, 368) < 3)
        Mouse(m, "up", 660, 380)
        f.ComboBoxLengthUnits.SelectedIndex = 3
        ClickButton(f, f.ToolBar1, "Ellipse")
        Mouse(m, "down", 100, 100) : Mouse(m, "move", 300, 150)
        s = Shot(m)
        Assert.True(Missing(s, "H. Radius: " & FormatNumber(100 * res * 100, 2) & " centimetres", small, 300, 128) < 3)
        Assert.True(Missing(s, "V. Radius: " & FormatNumber(25 * res * 100, 2) & " centimetres", small, 300, 138) < 3)
        Mouse(m, "up", 300, 150)
        f.ComboBoxAreaUnits.SelectedIndex = 2
        ClickButton(f, f.ToolBar1, "Rectangle")
        Drag(m, 500, 100, 700, 200)
        Assert.Equal(FormatNumber(20000 * res * res / 0.09290304) & " squarefeet", m.MapShapes(3).Name)
        f.ComboBoxAreaUnits.SelectedIndex = 12
        Assert.Equal(FormatNumber(20000 * res * res) & " ", m.MapShapes(3).Name)
        f.Close()
    End Sub
End Class
