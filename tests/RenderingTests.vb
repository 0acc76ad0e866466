' Jobs 5 to 10: the rendering windows draw their layers as their legends show.
Public Class RenderingTests
    ' Pixels within a small colour distance of c (smoothed lines and text never hit it exactly).
    Private Shared Function Near(ByVal image As Bitmap, ByVal c As Color, Optional ByVal tolerance As Integer = 30) As Integer
        Dim n As Integer
        For x As Integer = 0 To image.Width - 1
            For y As Integer = 0 To image.Height - 1
                Dim p As Color = image.GetPixel(x, y)
                If Math.Abs(CInt(p.R) - c.R) + Math.Abs(CInt(p.G) - c.G) + Math.Abs(CInt(p.B) - c.B) <= tolerance Then n += 1
            Next
        Next
        Return n
    End Function

    ' A translucent colour over an opaque one.
    Private Shared Function Blend(ByVal under As Color, ByVal over As Color) As Color
        Dim a As Double = over.A / 255
        Return Color.FromArgb(CInt(under.R + (CInt(over.R) - under.R) * a), CInt(under.G + (CInt(over.G) - under.G) * a), CInt(under.B + (CInt(over.B) - under.B) * a))
    End Function

    Private Shared Function Features(ByVal layer As Layer, Optional ByVal where As String = "") As DataRow()
        Return layer.DataQuery("SELECT * FROM " & layer.ShapeName & where, True).Rows.Cast(Of DataRow)().ToArray()
    End Function

    ' Where a feature (its centroid) is on the map.
    Private Shared Function At(ByVal m As Map, ByVal feature As DataRow) As Point
        Dim c As PointShape = CType(feature("Shape"), BaseShape).Centroid()
        Dim p As PointF = m.ToCanvasCoordinate(c.X, c.Y)
        Return New Point(CInt(p.X), CInt(p.Y))
    End Function

    ' The class a value falls in: the colour of the first break above it, the last colour at or above the last break (the cap).
    Private Shared Function ClassOf(ByVal value As Double, ByVal breaks As Double(), ByVal colours As Color()) As Color
        For i As Integer = 0 To breaks.Length - 1
            If value < breaks(i) Then Return colours(i)
        Next
        Return colours(breaks.Length)
    End Function

    ' The tracts inside the map, each with the colour at its centroid and the colour its field's class gives.
    Private Shared Function TractColours(ByVal m As Map, ByVal field As String, ByVal breaks As Double(), ByVal colours As Color()) As Integer()()
        Dim image As Bitmap = Shot(m)
        Return Features(m.Layers(0)).Select(Function(r) New With {.P = At(m, r), .V = CDbl(r(field))}).Where(Function(t) t.P.X > 2 AndAlso t.P.Y > 2 AndAlso t.P.X < image.Width - 3 AndAlso t.P.Y < image.Height - 3).
            Select(Function(t) New Integer() {image.GetPixel(t.P.X, t.P.Y).ToArgb(), ClassOf(t.V, breaks, colours).ToArgb()}).ToArray()
    End Function

    Private Shared ReadOnly Greens As Color() = {Color.LightGoldenrodYellow, Color.LightGreen, Color.LimeGreen, Color.Green, Color.DarkGreen}
    Private Shared ReadOnly Rust As Color = Color.FromArgb(&HB7, &H52, &H1E)

    <Fact>
    Public Sub ValueRendererDrawsUtahWaterAndTownsAsItsLegendWithAMetricScaleBar()
        Dim f As ValueRenderersApp = Open(Of ValueRenderersApp)()
        Dim map As Bitmap = Shot(f.Map1), red As Color = Color.FromArgb(100, Color.Red)
        Assert.True(CountColor(map, Color.Beige) > 10000)
        Dim legends As SymbolDisplayer() = {f.SymbolDisplayerLake, f.SymbolDisplayerLakeDry, f.SymbolDisplayerLakeIntermittent, f.SymbolDisplayerLakeIntermittent, f.SymbolDisplayerReservoir,
            f.SymbolDisplayerReservoirIntermittent, f.SymbolDisplayerReservoirIntermittent, f.SymbolDisplayerCanal, f.SymbolDisplayerDam, f.SymbolDisplayerStream, f.SymbolDisplayerStreamIntermittent}
        Dim colours As Color() = {Color.LightSkyBlue, Rust, Color.LightSkyBlue, Color.Black, Color.SeaGreen, Color.SeaGreen, Color.Black, Color.DarkGreen, Color.Orange, Color.DarkBlue, Color.DarkBlue}
        For i As Integer = 0 To legends.Length - 1
            Assert.True(Near(Shot(legends(i)), colours(i)) > 0 AndAlso Near(map, colours(i)) > 0, legends(i).Name & " " & colours(i).Name)
        Next
        ' Towns: translucent red over Utah, and over the legend's white.
        Assert.True(Near(map, Blend(Color.Beige, red), 6) > 50 AndAlso Near(Shot(f.SymbolDisplayerUrban), Blend(Color.White, red), 6) > 50)
        ' The bar is a round number (1, 2 or 5 x 10^n) of tens or hundreds of kilometres: the map's width in degrees, a
        ' degree 111.32 km times cos(mean latitude).
        Dim bar As Bitmap = Shot(f.ScaleBar1), right As Integer = Enumerable.Range(0, bar.Width).Last(Function(x) bar.GetPixel(x, 7).ToArgb() = Color.Black.ToArgb())
        Dim e As RectangleR = f.Map1.CurrentExtent, cos As Double = Math.Cos((e.UpperLeftY + e.LowerRightY) / 2 * Math.PI / 180)
        Dim km As Double = (right - 10) * e.Width / f.Map1.ClientSize.Width * 111.31949 * cos, lead As Double = km / 10 ^ Math.Floor(Math.Log10(km))
        Assert.True(km >= 10 AndAlso km < 1000 AndAlso {1, 2, 5, 10}.Any(Function(d) Math.Abs(lead - d) < 0.03 * d), km & " km")
        f.Close()
    End Sub

    ' Rule: a value renderer matches the Feature text exactly ("Lake" is not "Lake Dry" or "Lake Intermittent").
    <Fact>
    Public Sub ValueRendererGivesEachWaterAreaTheSymbolOfItsExactFeatureText()
        Dim f As ValueRenderersApp = Open(Of ValueRenderersApp)()
        Dim map As Bitmap = Shot(f.Map1), fills As New Dictionary(Of String, Color()) From {
            {"Lake", {Color.LightSkyBlue}}, {"Lake Dry", {Rust}}, {"Lake Intermittent", {Color.Black, Color.LightSkyBlue}}, {"Reservoir", {Color.SeaGreen}}, {"Reservoir Intermittent", {Color.Black, Color.SeaGreen}}}
        Dim checkedFeatures As New HashSet(Of String)
        For Each r As DataRow In Features(f.Map1.Layers(1))
            Dim e As RectangleR = CType(r("Shape"), BaseShape).Envelope.ToRectangleR(), p As Point = At(f.Map1, r)
            If e.Width / f.Map1.CurrentExtent.Width * map.Width < 9 OrElse e.Height / f.Map1.CurrentExtent.Height * map.Height < 9 Then Continue For
            Dim seen As New HashSet(Of Integer)
            For i As Integer = 0 To 15
                seen.Add(map.GetPixel(p.X - 2 + i Mod 4, p.Y - 2 + i \ 4).ToArgb())
            Next
            Assert.True(seen.SetEquals(fills(r("Feature")).Select(Function(c) c.ToArgb())), r("NAME") & " (" & r("Feature") & ")")
            checkedFeatures.Add(r("Feature"))
        Next
        Assert.Equal(5, checkedFeatures.Count)
        f.Close()
    End Sub

    <Fact>
    Public Sub ClassBreakRendererFillsTractsInFiveClassesAsItsLegend()
        Dim f As ClassBreakRenderersApp = Open(Of ClassBreakRenderersApp)()
        Dim map As Bitmap = Shot(f.Map1), legends As SymbolDisplayer() = {f.SymbolDisplayer1, f.SymbolDisplayer2, f.SymbolDisplayer3, f.SymbolDisplayer4, f.SymbolDisplayer5}
        For i As Integer = 0 To 4
            Assert.True(CountColor(Shot(legends(i)), Greens(i)) > 20 AndAlso CountColor(map, Greens(i)) > 200, Greens(i).Name)
        Next
        f.Close()
    End Sub

    ' Rule: a tract takes the class of the first break above its value; at or above the 60 cap, the cap's other colour (the data hold 15, 30, 45 and 60 exactly).
    <Fact>
    Public Sub ClassBreakRendererTakesTheFirstBreakAboveAndTheCapAtOrAboveIt()
        Dim f As ClassBreakRenderersApp = Open(Of ClassBreakRenderersApp)()
        Dim values As Double() = Features(f.Map1.Layers(0)).Select(Function(r) CDbl(r("perchisp01"))).ToArray()
        Assert.True({15.0, 30.0, 45.0, 60.0}.All(Function(v) values.Contains(v)))
        Dim tracts As Integer()() = TractColours(f.Map1, "perchisp01", {15, 30, 45, 60}, Greens)
        Assert.True(tracts.Length > 140)
        Assert.All(tracts, Sub(t) Assert.Equal(Color.FromArgb(t(1)), Color.FromArgb(t(0))))
        f.Close()
    End Sub

    ' Rows of a label's text above a city (dark pixels within 8 px across), 0 when the city has no label.
    Private Shared Function LabelRows(ByVal image As Bitmap, ByVal p As Point) As Integer
        Return Enumerable.Range(p.Y - 32, 28).Count(Function(y) Enumerable.Range(p.X - 8, 17).Any(Function(x) image.GetPixel(x, y).R < 90 AndAlso image.GetPixel(x, y).G < 90))
    End Function

    <Fact>
    Public Sub LabelValueRendererLabelsCapitalsThenOtherCitiesBelow2500Km()
        Dim f As LabelValueRenderersApp = Open(Of LabelValueRenderersApp)()
        Dim cities As Layer = f.Map1.Layers(1), map As Bitmap = Shot(f.Map1)
        Dim city As Func(Of String, Point) = Function(name) At(f.Map1, Features(cities, " WHERE Name = '" & name & "'")(0))
        Assert.True(CountColor(map, Color.LightGreen) > 10000)
        ' Dots 10 to 18 px wide by population, orange at the centre, red at the rim.
        Dim sizes As New Dictionary(Of String, Integer) From {{"Dublin", 10}, {"Lisbon", 12}, {"Bucharest", 14}, {"Madrid", 16}, {"London", 18}}
        For Each c As KeyValuePair(Of String, Integer) In sizes
            Dim p As Point = city(c.Key), dot As Color() = Enumerable.Range(p.X - 12, 25).Select(Function(x) map.GetPixel(x, p.Y)).Where(Function(x) x.R > 200 AndAlso x.G < 190 AndAlso x.B < 90).ToArray()
            Assert.True(Math.Abs(dot.Length - c.Value) <= 1, c.Key & " dot " & dot.Length)
            Assert.True(map.GetPixel(p.X, p.Y).G > 120 AndAlso dot.Min(Function(x) x.G) < 40, c.Key & " gradient")
        Next
        ' At the start view only capitals carry names.
        Assert.All({"Madrid", "Paris", "Rome"}, Sub(name) Assert.True(LabelRows(map, city(name)) >= 10, name))
        Assert.All({"Seville", "Marseille", "Toulouse"}, Sub(name) Assert.Equal(0, LabelRows(map, city(name))))
        Assert.False(f.SymbolDisplayerOtherCity.Visible)
        ' A box around Spain under 2500 km across: other cities are named too, smaller than capitals, and the Other City row shows.
        Dim madrid As Point = city("Madrid")
        ClickButton(f, f.ToolBar1, "ZIT") : Drag(f.Map1, madrid.X - 120, madrid.Y - 80, madrid.X + 200, madrid.Y + 80)
        Assert.True(f.Map1.CurrentExtent.Width(MapLengthUnits.DecimalDegrees, MapLengthUnits.Kilometers) < 2500)
        map = Shot(f.Map1)
        Assert.InRange(LabelRows(map, city("Madrid")), 11, 14)
        For Each name As String In {"Seville", "Marseille", "Toulouse"}
            Assert.InRange(LabelRows(map, city(name)), 5, 10)
        Next
        Assert.True(f.SymbolDisplayerOtherCity.Visible AndAlso f.lblOtherCity.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub SymbolCollectionsDrawMexicoCitiesAndNamesOverBlackShadows()
        Dim f As SymbolCollectionApp = Open(Of SymbolCollectionApp)()
        Dim map As Bitmap = Shot(f.Map1)
        Assert.True(CountColor(map, Color.LightPink) > 10000)
        ' The shadow copy is 3 px to the lower right: its corners show beside the lower and right edges.
        Dim corners As PointF() = CType(f.Map1.Layers(0).GetShape(1), Polygon).Parts.SelectMany(Function(ring) ring.Points).Select(Function(v) f.Map1.ToCanvasCoordinate(v.X, v.Y)).Where(Function(c) c.X >= 0 AndAlso c.Y >= 0 AndAlso c.X < map.Width - 4 AndAlso c.Y < map.Height - 4).ToArray()
        Dim dark As Integer = corners.Count(Function(c) map.GetPixel(CInt(c.X) + 3, CInt(c.Y) + 3).GetBrightness() < 0.2)
        Assert.True(dark > corners.Length \ 4, dark & " of " & corners.Length)
        Dim p As Point = At(f.Map1, Features(f.Map1.Layers(1), " WHERE Name = 'Chihuahua'")(0))
        Assert.Equal(Color.LightGreen.ToArgb(), map.GetPixel(p.X, p.Y).ToArgb())
        Assert.Equal(Color.Black.ToArgb(), map.GetPixel(p.X + 6, p.Y + 6).ToArgb())
        Assert.Equal(Color.LightPink.ToArgb(), map.GetPixel(p.X - 6, p.Y - 6).ToArgb())
        ' The name 20 px above: red over a black copy 1 px down and right.
        Dim label As Bitmap = map.Clone(New Rectangle(p.X - 40, p.Y - 32, 80, 22), map.PixelFormat)
        Dim shade As Integer = Enumerable.Range(0, 80 * 22).Count(Function(i) label.GetPixel(i Mod 80, i \ 80).GetBrightness() < 0.2)
        Assert.True(CountColor(label, Color.Red) > 30 AndAlso shade > 30, shade.ToString())
        f.Close()
    End Sub

    <Fact>
    Public Sub CustomRendererDrawsGradientMexicoGlowingCitiesAndGradientNames()
        Dim f As CustomSymbolsApp = Open(Of CustomSymbolsApp)()
        Dim map As Bitmap = Shot(f.Map1), mexico As DataRow = Features(f.Map1.Layers(0))(0)
        ' Pink in the middle fading to light green at the border, over a dark green copy.
        Dim middle As Color = map.GetPixel(At(f.Map1, mexico).X, At(f.Map1, mexico).Y)
        Assert.True(middle.R > middle.G AndAlso Near(map, Color.LightGreen, 40) > 1000 AndAlso CountColor(map, Color.DarkGreen) > 100, middle.ToString())
        Dim p As Point = At(f.Map1, Features(f.Map1.Layers(1), " WHERE Name = 'Chihuahua'")(0)), dot As Color = map.GetPixel(p.X, p.Y)
        Assert.True(dot.R > 200 AndAlso dot.G > 200 AndAlso dot.B < 100, dot.ToString())
        ' The name above and right of the city, red at its start and green at its end.
        Dim text As Point() = (From x In Enumerable.Range(p.X, 110) From y In Enumerable.Range(p.Y - 26, 22) Let c = map.GetPixel(x, y) Where c.B < 60 AndAlso Math.Abs(CInt(c.R) - c.G) > 60 Select New Point(x, y)).ToArray()
        Dim first As Point = text.OrderBy(Function(t) t.X).First(), last As Point = text.OrderBy(Function(t) t.X).Last()
        Assert.True(map.GetPixel(first.X, first.Y).R > map.GetPixel(first.X, first.Y).G AndAlso map.GetPixel(last.X, last.Y).G > map.GetPixel(last.X, last.Y).R)
        ' A city with an empty name gets no label and no error.
        Handler(f, "mCustomTextSymbol_CustomDraw", Graphics.FromImage(map), New ArrayList(), 10.0F, 30.0F, Nothing, "")
        f.Close()
    End Sub

    <Fact>
    Public Sub MultipleRenderersSwitchFromOwnersToRentersAndShowNumbersOnDemand()
        Dim f As MultipleRenderers = Open(Of MultipleRenderers)()
        Dim breaks As Double() = {20, 40, 60, 80}, rows As Control() = {f.SymbolDisplayerPartialUnits, f.SymbolDisplayerTotalUnits, f.lblPartialUnits, f.lblTotalUnits}
        Assert.All(TractColours(f.Map1, "owner_per", breaks, Greens), Sub(t) Assert.Equal(t(1), t(0)))
        f.RadioBtnRenter.Checked = True
        Assert.All(TractColours(f.Map1, "renter_per", breaks, Greens), Sub(t) Assert.Equal(t(1), t(0)))
        Assert.Equal(0, Near(Shot(f.Map1), Color.Navy))
        f.CheckBoxNumbers.Checked = True
        Assert.True(Near(Shot(f.Map1), Color.Navy) > 500 AndAlso rows.All(Function(c) c.Visible))
        f.CheckBoxNumbers.Checked = False
        Assert.True(Near(Shot(f.Map1), Color.Navy) = 0 AndAlso rows.All(Function(c) Not c.Visible))
        f.Close()
    End Sub
End Class
