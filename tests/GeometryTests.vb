' Jobs 11-17: the geometry windows, driven through their own controls. Expected values are worked out
' from sampledata/xml (polygon P (-101,33) (-98,34) (-96,31) (-99,29) (-102,30), rectangle R -100..-97 x
' 30..32.5, line L (-105,31) (-100,31.5) (-95,30), ellipse E 3 x 2 about (-96,33), multiline M, point
' (-99,31), multipoint) with a degree as 111,319.49 m north and that times cos(mean latitude) east.
Public Class GeometryTests
    Private Const Mile As Double = 1609.344, DegreeMeters As Double = 111319.49

    ' A click at a world point.
    Private Shared Sub Click(ByVal map As Map, ByVal x As Double, ByVal y As Double)
        Dim p As Point = Px(map, x, y)
        Mouse(map, "down", p.X, p.Y) : Mouse(map, "up", p.X, p.Y)
    End Sub

    ' Tracks a line or polygon through the points; the second press of a double click ends it.
    Private Shared Sub Track(ByVal map As Map, ByVal ParamArray xy() As Double)
        For i As Integer = 0 To xy.Length - 1 Step 2
            Click(map, xy(i), xy(i + 1))
        Next
        Dim p As Point = Px(map, xy(xy.Length - 2), xy(xy.Length - 1))
        Mouse(map, "double", p.X, p.Y)
    End Sub

    Private Shared Function Field(ByVal form As Form, ByVal name As String) As Object
        Return form.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    ' The name the window gave the loaded shape of this kind ("Polygon 4"); files load in no fixed order.
    Private Shared Function Named(ByVal map As Map, ByVal kind As String) As String
        Return map.MapShapes.Cast(Of BaseMapShape)().Select(Function(s) s.Name).Single(Function(n) n Like kind & " #")
    End Function

    <Fact>
    Public Sub CrossingsStarsEveryOutlineCrossingAndCountsDrawnShapes()
        Dim form As CrossingsApp = Open(Of CrossingsApp)()
        ' Points are not loaded; P-R 3, P-L 2, P-E 2, P-M 2, R-L 2, R-E 2, E-M 2 crossings.
        Assert.Equal({"Ellipse", "Line", "MultiLine", "Polygon", "Rectangle"}, form.Map1.MapShapes.Cast(Of BaseMapShape)().Select(Function(s) s.Name.Split(" "c)(0)).OrderBy(Function(n) n))
        Dim before As Bitmap = Shot(form.Map1)
        Assert.Equal("15 crossings", form.StatusBar1.Panels(3).Text)
        ' A line down x = -98.5 crosses P twice, R twice, L once and M twice, where stars must show.
        Dim ys As Double() = {33.8333, 29.3333, 32.5, 30, 31.05, 33.3611, 27.375}
        Dim starred As Func(Of Bitmap, Double, Boolean) = Function(image, y)
                                                              Dim p As Point = Px(form.Map1, -98.5, y)
                                                              Return (From dx In Enumerable.Range(-3, 7) From dy In Enumerable.Range(-3, 7) Select c = image.GetPixel(p.X + dx, p.Y + dy)).Any(Function(c) c.R > 200 AndAlso c.G < 80 AndAlso c.B < 80)
                                                          End Function
        Assert.DoesNotContain(ys, Function(y) starred(before, y))
        ClickButton(form, form.ToolBar1, "Line")
        Track(form.Map1, -98.5, 35, -98.5, 27)
        Dim after As Bitmap = Shot(form.Map1)
        Assert.All(ys, Sub(y) Assert.True(starred(after, y), y.ToString()))
        Assert.Equal("22 crossings", form.StatusBar1.Panels(3).Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub CrossingsIgnorePointsAndShapesThatOnlyContainOthers()
        Dim form As CrossingsApp = Open(Of CrossingsApp)()
        Dim paints As Integer
        AddHandler form.Map1.Paint, Sub() paints += 1
        ClickButton(form, form.ToolBar1, "Point")
        Application.DoEvents() : paints = 0
        Click(form.Map1, -99.5, 31)
        Application.DoEvents()
        Assert.True(paints > 0)
        ClickButton(form, form.ToolBar1, "Rectangle")
        DragWorld(form.Map1, -105.5, 36, -93.8, 26.5)
        Shot(form.Map1)
        Assert.Equal(7, form.Map1.MapShapes.Count)
        Assert.Equal("15 crossings", form.StatusBar1.Panels(3).Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub TransformationScalesRotatesMovesByMilesAndResets()
        Dim form As ShapesTransformationApp = Open(Of ShapesTransformationApp)()
        Dim name As String = Named(form.Map1, "Rectangle")
        form.ComboBoxShape1.SelectedItem = name
        Dim shape As Func(Of BaseAreaShape) = Function() CType(form.Map1.MapShapes(name), AreaMapShape).Shape
        Dim box As Func(Of Double()) = Function()
                                           Dim r As RectangleR = shape().Envelope.ToRectangleR()
                                           Return {Math.Round(r.UpperLeftX, 6), Math.Round(r.UpperLeftY, 6), Math.Round(r.LowerRightX, 6), Math.Round(r.LowerRightY, 6)}
                                       End Function
        form.txtScaleUp1.Text = "100" : form.btnScaleUp.PerformClick()
        Assert.Equal({-101.5, 33.75, -95.5, 28.75}, box())
        form.txtScaleDown1.Text = "50" : form.btnScaleDown1.PerformClick()
        Assert.Equal({-100, 32.5, -97, 30}, box())
        ' A quarter turn about the centre (-98.5, 31.25) swaps the sides, and the rectangle becomes a polygon.
        form.txtDegree1.Text = "90" : form.btnRotate1.PerformClick()
        Assert.IsType(Of Polygon)(shape())
        Assert.Equal({-99.75, 32.75, -97.25, 29.75}, box())
        ' 100 miles north is 1.4457 degrees; east, at the mean latitude 31.25, 100 miles / cos(31.25).
        form.txtHorizontalDistance.Text = "100" : form.txtVerticalDistance.Text = "100" : form.btnMove.PerformClick()
        Dim east As Double = 100 * Mile / (DegreeMeters * Math.Cos(31.25 * Math.PI / 180))
        Dim moved As Double() = box(), expected As Double() = {-99.75 + east, 32.75 + 1.445698, -97.25 + east, 29.75 + 1.445698}
        For i As Integer = 0 To 3
            Assert.Equal(expected(i), moved(i), 5)
        Next
        name = Named(form.Map1, "Ellipse")
        form.ComboBoxShape1.SelectedItem = name
        form.btnRotate1.PerformClick()
        Assert.IsType(Of Polygon)(shape())
        form.btnReset.PerformClick()
        Assert.Equal(7, form.Map1.MapShapes.Count)
        name = Named(form.Map1, "Rectangle")
        Assert.IsType(Of StraightRectangle)(shape())
        Assert.Equal({-100, 32.5, -97, 30}, box())
        Assert.IsType(Of Ellipse)(CType(form.Map1.MapShapes(Named(form.Map1, "Ellipse")), AreaMapShape).Shape)
        form.Close()
    End Sub

    <Fact>
    Public Sub RelationshipsListEveryIntersectingOrContainingPairAndDrawnShapes()
        Dim form As ShapesRelationshipApp = Open(Of ShapesRelationshipApp)()
        Dim n As Func(Of String, String) = Function(kind) Named(form.Map1, kind)
        Dim items As Func(Of String()) = Function()
                                             Shot(form.Map1)
                                             ' Two areas are named in load order: sort the pair.
                                             Return form.ListBoxRelations.Items.Cast(Of String)().Select(Function(s) If(s.Contains(" Intersects ") AndAlso Not s.StartsWith("Line") AndAlso Not s.StartsWith("Multi"), String.Join(" Intersects ", s.Split({" Intersects "}, StringSplitOptions.None).OrderBy(Function(x) x)), s)).OrderBy(Function(s) s).ToArray()
                                         End Function
        Dim expected As New List(Of String) From {
            n("Ellipse") & " Intersects " & n("Polygon"), n("Ellipse") & " Intersects " & n("Rectangle"), n("Polygon") & " Intersects " & n("Rectangle"),
            n("Line") & " Intersects " & n("Polygon"), n("Line") & " Intersects " & n("Rectangle"),
            n("MultiLine") & " Intersects " & n("Polygon"), n("MultiLine") & " Intersects " & n("Ellipse"),
            n("Polygon") & " Contains " & n("Point"), n("Rectangle") & " Contains " & n("Point")}
        Assert.Equal(expected.OrderBy(Function(s) s), items())
        ' A small box about the point, inside P and R and clear of L, is named "Shape 7" (the count before adding).
        ClickButton(form, form.ToolBar1, "Rectangle")
        DragWorld(form.Map1, -99.1, 31.1, -98.9, 30.9)
        expected.AddRange({n("Polygon") & " Intersects Shape 7", n("Polygon") & " Contains Shape 7", n("Rectangle") & " Intersects Shape 7",
                           n("Rectangle") & " Contains Shape 7", "Shape 7 Contains " & n("Point")})
        Assert.Equal(expected.OrderBy(Function(s) s), items())
        form.Close()
    End Sub

    <Fact>
    Public Sub RelationshipsOfADrawnLineInsideAnArea()
        Dim form As ShapesRelationshipApp = Open(Of ShapesRelationshipApp)()
        ' A line from (-99.5, 30.5) to (-98.5, 30.5) lies inside R and P and meets nothing else.
        ClickButton(form, form.ToolBar1, "Line")
        Track(form.Map1, -99.5, 30.5, -98.5, 30.5)
        Shot(form.Map1)
        Dim items As String() = form.ListBoxRelations.Items.Cast(Of String)().Where(Function(s) s.Contains("Shape 7")).OrderBy(Function(s) s).ToArray()
        Assert.Equal({Named(form.Map1, "Polygon") & " Contains Shape 7", Named(form.Map1, "Rectangle") & " Contains Shape 7",
                      "Shape 7 Intersects " & Named(form.Map1, "Polygon"), "Shape 7 Intersects " & Named(form.Map1, "Rectangle")}.OrderBy(Function(s) s), items)
        form.Close()
    End Sub

    <Fact>
    Public Sub InformationShowsMeasuresCentreAndExtentOfTheChosenShape()
        Dim form As ShapesInfoApp = Open(Of ShapesInfoApp)()
        form.ComboBoxLengthUnits.SelectedIndex = 4
        form.ComboBoxAreaUnits.SelectedIndex = 8
        form.ComboBoxShapes.SelectedItem = Named(form.Map1, "Polygon")
        ' P: 18.5 square degrees at 31.5 degrees; its perimeter laid flat there; centroid (-99.1081, 31.4054).
        Assert.Equal(75471.36, CDbl(form.lblArea1.Text), 2)
        Assert.Equal(1058.97, CDbl(form.lblPerimeter1.Text), 2)
        Assert.Equal("99°06'29.2""W  31°24'19.5""N", form.lblLocation1.Text)
        Assert.Equal({"-102°00'00.0""", "34°00'00.0""", "-96°00'00.0""", "29°00'00.0"""}, {form.lblMinX.Text, form.lblMaxY.Text, form.lblMaxX.Text, form.lblMinY.Text})
        ' L laid flat at 30.75 degrees; its centre is the middle of its extent (-100, 30.75).
        form.ComboBoxShapes.SelectedItem = Named(form.Map1, "Line")
        Assert.Equal(614.05, CDbl(form.lblLength1.Text), 2)
        Assert.Equal("0", form.lblArea1.Text)
        Assert.Equal("100°00'00.0""W  30°45'00.0""N", form.lblLocation1.Text)
        form.Close()
    End Sub

    ' Exact factors between linear units; the blank items (7, 12) give degrees and square degrees.
    <Theory>
    <InlineData(1, 6, 5591353.13, 48301668.68)>
    <InlineData(6, 9, 1704.25, 195469.9)>
    <InlineData(7, 12, 16.7, 18.5)>
    Public Sub InformationConvertsToTheChosenUnits(ByVal lengthUnit As Integer, ByVal areaUnit As Integer, ByVal perimeter As Double, ByVal area As Double)
        Dim form As ShapesInfoApp = Open(Of ShapesInfoApp)()
        form.ComboBoxShapes.SelectedItem = Named(form.Map1, "Polygon")
        form.ComboBoxLengthUnits.SelectedIndex = lengthUnit
        form.ComboBoxAreaUnits.SelectedIndex = areaUnit
        Assert.Equal(1, CDbl(form.lblPerimeter1.Text) / perimeter, 4)
        Assert.Equal(1, CDbl(form.lblArea1.Text) / area, 4)
        form.Close()
    End Sub

    <Fact>
    Public Sub DistanceListsShortestOrLongestInTheUnitAndSwitchesTheScaleBar()
        Dim form As ShapeDistancesApp = Open(Of ShapeDistancesApp)()
        form.ComboBoxShapes.SelectedItem = Named(form.Map1, "Point")
        Dim entry As Func(Of String, String) = Function(kind) form.ListBoxDistances.Items.Cast(Of String)().Single(Function(s) s.EndsWith(" to " & Named(form.Map1, kind)))
        Assert.Equal(7, form.ListBoxDistances.Items.Count)
        ' Laid flat at the middle latitude of both shapes' extent.
        Assert.Equal("0 miles to " & Named(form.Map1, "Rectangle"), entry("Rectangle"))
        Assert.Equal("13.06 miles to " & Named(form.Map1, "Line"), entry("Line"))
        Assert.Equal("92.03 miles to " & Named(form.Map1, "MultiPoint"), entry("MultiPoint"))
        form.RadioBtnLongest.Checked = True
        Assert.Equal("157.33 miles to " & Named(form.Map1, "Rectangle"), entry("Rectangle"))
        Assert.Equal("331.28 miles to " & Named(form.Map1, "MultiPoint"), entry("MultiPoint"))
        form.ComboBoxLengthUnits.SelectedIndex = 6
        Assert.Equal("253.2 kilometres to " & Named(form.Map1, "Rectangle"), entry("Rectangle"))
        ' The bar shows a round number (1, 2 or 5 x 10^n) of kilometres, then of miles.
        Dim r As RectangleR = form.Map1.CurrentExtent
        Dim km As Double = r.Width / form.Map1.ClientSize.Width * DegreeMeters * Math.Cos((r.UpperLeftY + r.LowerRightY) / 2 * Math.PI / 180) / 1000
        Dim bar As Func(Of Double) = Function()
                                         Dim image As Bitmap = Shot(form.ScaleBar1)
                                         Dim right As Integer = Enumerable.Range(0, image.Width).Last(Function(x) image.GetPixel(x, 4).ToArgb() = Color.Black.ToArgb())
                                         Return (right - 10) * km
                                     End Function
        Dim round As Func(Of Double, Boolean) = Function(v) {1.0, 2.0, 5.0, 10.0}.Any(Function(m) Math.Abs(v / 10 ^ Math.Floor(Math.Log10(v)) / m - 1) < 0.015)
        Dim metric As Double = bar()
        Assert.True(round(metric), metric & " km")
        form.ComboBoxUnitSystem.SelectedIndex = 0
        Dim imperial As Double = bar() / 1.609344
        Assert.True(round(imperial), imperial & " mi")
        form.Close()
    End Sub

    <Fact>
    Public Sub GeometricFunctionsShowResultsAndVerticesAndKeepDrawnOperands()
        Dim form As GeometricFunctionsApp = Open(Of GeometricFunctionsApp)()
        Dim vertices As Func(Of Integer) = Function() CType(Field(form, "mMultiPoint"), MultiPoint).Points.Count
        ' Blue at the middle of the triangle (2, 3) (2.33, 3.67) (3.11, 3.47) the two polygons share.
        Dim blue As Func(Of Integer) = Function()
                                           Dim p As Point = Px(form.Map1, 2.4795, 3.3801)
                                           Return Shot(form.Map1).GetPixel(p.X, p.Y).B
                                       End Function
        Assert.True(blue() > 180)
        ' The overlap is two triangles (6 vertices, area 0.4636), shown filled yellow.
        form.btnOverlap.PerformClick()
        Assert.Equal(6, vertices())
        Assert.Equal(0.4636, CType(Field(form, "mResultPolygon"), Polygon).Area(MapLengthUnits.Kilometers, MapAreaUnits.SquareKilometers), 4)
        Assert.True(blue() < 128)
        form.btnDifference.PerformClick()
        Assert.Equal(9, vertices())
        Assert.Equal(13.6 - 0.4636, CType(Field(form, "mResultPolygon"), Polygon).Area(MapLengthUnits.Kilometers, MapAreaUnits.SquareKilometers), 4)
        ' Union: 8 outer, 3 of the hole under the notch, 4 of the far part; XOr: 9 + 8 + 4 less 4 shared.
        form.btnUnion.PerformClick()
        Assert.Equal(15, vertices())
        form.btnXOr.PerformClick()
        Assert.Equal(17, vertices())
        Dim folder As String = IO.Path.Combine("..", "sampledata", "tempxml")
        Dim saved As Func(Of String()) = Function() IO.Directory.GetFiles(folder).Where(Function(f) Not f.EndsWith("placeholder.txt")).ToArray()
        Try
            form.btnClear.PerformClick()
            Dim p As Point = Px(form.Map1, 10, 3)
            Assert.Equal(Color.White.ToArgb(), Shot(form.Map1).GetPixel(p.X, p.Y).ToArgb())
            ' Two drawn triangles become the operands (they share a hexagon of 5.25); a rectangle is only saved.
            ClickButton(form, form.ToolBar1, "Polygon")
            Track(form.Map1, 1, 1, 5, 1, 3, 5)
            Track(form.Map1, 1, 4, 5, 4, 3, 0)
            ClickButton(form, form.ToolBar1, "Rectangle")
            DragWorld(form.Map1, 6, 8, 8, 6)
            Assert.Equal(3, saved().Length)
            Assert.Single(saved(), Function(f) IO.Path.GetFileName(f).StartsWith("MapSuite.Geometry.StraightRectangle "))
            form.btnOverlap.PerformClick()
            Dim overlap As Double = CType(Field(form, "mResultPolygon"), Polygon).Area(MapLengthUnits.Kilometers, MapAreaUnits.SquareKilometers)
            Assert.Equal(1, overlap / 5.25, 1)
            form.btnClear.PerformClick()
            Assert.Null(Field(form, "mPolygon1"))
            form.btnUnion.PerformClick()
            form.btnLoad.PerformClick()
            form.btnOverlap.PerformClick()
            Assert.Equal(overlap, CType(Field(form, "mResultPolygon"), Polygon).Area(MapLengthUnits.Kilometers, MapAreaUnits.SquareKilometers), 6)
            Assert.IsType(Of StraightRectangle)(CType(form.Map1.MapShapes(0), AreaMapShape).Shape)
            ' The upper Clear empties the map shapes and keeps the files; Delete removes the files too.
            form.btnClear1.PerformClick()
            Assert.Equal(0, form.Map1.MapShapes.Count)
            Assert.Equal(3, saved().Length)
            form.btnLoad.PerformClick()
            Assert.Equal(1, form.Map1.MapShapes.Count)
            form.btnDelete.PerformClick()
            Assert.Equal(0, form.Map1.MapShapes.Count)
            Assert.Empty(saved())
        Finally
            For Each f As String In saved()
                IO.File.Delete(f)
            Next
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub GreatCircleDrawsTheRouteAndMovesItsEndpoints()
        Dim form As GreatCircleApp = Open(Of GreatCircleApp)()
        Dim route As Func(Of MultiLine) = Function() CType(CType(form.Map1.MapShapes(2), LineMapShape).Shape, MultiLine)
        ' The route's middle is the normalised sum of the two endpoints' unit vectors: (18.16, 50.61), north of the straight line.
        Assert.Contains(route().Parts.SelectMany(Function(l) l.Points), Function(q) Math.Abs(q.X - 18.1602) < 0.001 AndAlso Math.Abs(q.Y - 50.6112) < 0.001)
        Dim mid As Point = Px(form.Map1, 18.1602, 50.6112), image As Bitmap = Shot(form.Map1)
        Assert.Contains((From dx In {-1, 0, 1} From dy In {-1, 0, 1} Select image.GetPixel(mid.X + dx, mid.Y + dy)), Function(c) c.B > 200 AndAlso c.R < 60)
        ' The distance from (3, 47) to (35, 52), laid flat at their mean latitude: about 2,360 km.
        Dim status As String = form.StatusBar1.Panels(3).Text
        Assert.StartsWith("Total Length: ", status)
        Assert.InRange(CDbl(status.Split(" "c)(2)), 2360 * 0.99, 2360 * 1.01)
        Dim paints As Integer
        AddHandler form.Map1.Paint, Sub() paints += 1
        form.Button1.PerformClick()
        Application.DoEvents()
        Assert.True(paints > 0)
        Assert.Equal(51.0, CType(CType(form.Map1.MapShapes(1), PointMapShape).Shape, PointShape).Y, 6)
        Assert.NotEqual(status, form.StatusBar1.Panels(3).Text)
        form.Button2.PerformClick() : form.Button2.PerformClick()
        Assert.Equal(53.0, CType(CType(form.Map1.MapShapes(1), PointMapShape).Shape, PointShape).Y, 6)
        ' With radio button 1 a tracked point replaces point 1; the route then starts there.
        form.RadioButton1.Checked = True
        ClickButton(form, form.ToolBar1, "Point")
        Application.DoEvents() : paints = 0
        Click(form.Map1, -97, -21)
        Application.DoEvents()
        Assert.True(paints > 0)
        Dim start As PointShape = route().Parts(0).Points(0)
        Assert.Equal({-97.0, -21.0}, {Math.Round(start.X), Math.Round(start.Y)})
        Assert.Equal(35.0, CType(CType(form.Map1.MapShapes(1), PointMapShape).Shape, PointShape).X, 6)
        form.Close()
    End Sub
End Class
