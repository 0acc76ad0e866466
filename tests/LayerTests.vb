' Jobs 18-23: the layer windows. Texas counties lie on a grid of 0.54 by 0.47 degree cells from (-106.7, 25.8);
' record numbers below are read off that grid (sampledata/usa/texas/texascounties).
Public Class LayerTests
    ' The world centre of grid cell (i, j).
    Private Shared Function Centre(ByVal i As Integer, ByVal j As Integer) As Double()
        Return New Double() {-106.7 + 0.54 * (i + 0.5), 25.8 + 0.47 * (j + 0.5)}
    End Function

    Private Shared Function Box(ByVal s As BaseShape) As String
        Dim r As RectangleR = s.Envelope.ToRectangleR
        Return String.Format("{0:0.###} {1:0.###} {2:0.###} {3:0.###}", r.UpperLeftX, r.UpperLeftY, r.LowerRightX, r.LowerRightY)
    End Function

    Private Shared Function Cell(ByVal i As Integer, ByVal j As Integer) As String
        Return String.Format("{0:0.###} {1:0.###} {2:0.###} {3:0.###}", -106.7 + 0.54 * i, 25.8 + 0.47 * (j + 1), -106.7 + 0.54 * (i + 1), 25.8 + 0.47 * j)
    End Function

    ' A click at a world point; ends a tracked line when double.
    Private Shared Sub Click(ByVal map As Map, ByVal w As Double(), Optional ByVal twice As Boolean = False)
        Dim p As Point = Px(map, w(0), w(1))
        Mouse(map, "move", p.X, p.Y)
        If twice Then Mouse(map, "double", p.X, p.Y) Else Mouse(map, "down", p.X, p.Y) : Mouse(map, "up", p.X, p.Y)
    End Sub

    Private Shared Sub DragWorld(ByVal map As Map, ByVal a As Double(), ByVal b As Double())
        Harness.DragWorld(map, a(0), a(1), b(0), b(1))
    End Sub

    Private Shared Function Ids(ByVal layer As Layer) As Integer()
        Return layer.GetSelected().OrderBy(Function(i) i).ToArray()
    End Function

    ' The grid sorts by name without case ("DeWitt", record 59, follows "Denton"); its row selects and zooms.
    <Fact>
    Public Sub LayerInfoSelectsTheChosenCountyAndZoomsToIt()
        Dim f As LayerInfoApp = Open(Of LayerInfoApp)()
        Dim t As DataTable = CType(f.DataGrid1.DataSource, DataTable)
        Assert.Equal(254, t.Rows.Count)
        Assert.Equal("Denton", f.DataGrid1.Item(60, 0))
        Assert.Equal("DeWitt", f.DataGrid1.Item(61, 0))
        f.DataGrid1.CurrentCell = New DataGridCell(61, 0)
        Assert.Equal(New Integer() {59}, f.Map1.Layers(0).GetSelected())
        ' DeWitt spans -100.76..-100.22, 32.85..33.32; the view is three times that about its centre.
        Dim e As RectangleR = f.Map1.CurrentExtent
        Assert.Equal(-100.49, (e.UpperLeftX + e.LowerRightX) / 2, 6)
        Assert.Equal(33.085, (e.UpperLeftY + e.LowerRightY) / 2, 6)
        Assert.Equal(1.0, Math.Max(1.62 / e.Width, 1.41 / e.Height), 6)
        ' Black copy in place, the pink-to-green gradient 3 px up and left of it.
        Dim img As Bitmap = Shot(f.Map1), ul As Point = Px(f.Map1, -100.76, 33.32), lr As Point = Px(f.Map1, -100.22, 32.85)
        Dim cy As Integer = (ul.Y + lr.Y) \ 2
        Assert.Equal(Color.Black.ToArgb(), img.GetPixel(lr.X - 1, cy).ToArgb())
        Dim left As Color = img.GetPixel(ul.X - 2, cy - 3), right As Color = img.GetPixel(lr.X - 6, cy - 3)
        Assert.True(left.R > left.G + 30 AndAlso right.G > right.R + 30, left.ToString & right.ToString)
        f.Close()
    End Sub

    ' A tracked rectangle selects the 4 x 3 counties it meets; status bar and grid follow.
    <Fact>
    Public Sub SelectedListsTheCountiesATrackedAreaMeets()
        Dim f As SelectedInfoApp = Open(Of SelectedInfoApp)()
        ClickButton(f, f.ToolBar1, "Rectangle")
        DragWorld(f.Map1, Centre(12, 9), Centre(15, 11))
        Dim expected As Integer() = {139, 140, 141, 142, 157, 158, 163, 164, 181, 182, 183, 184}
        Assert.Equal(expected, Ids(f.Map1.Layers(0)))
        Assert.Equal("12 texascounties(s) selected.", f.StatusBar1.Panels(3).Text)
        Dim t As DataTable = CType(f.DataGrid1.DataSource, DataTable)
        Assert.Equal(expected, t.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("RecordNumber"))).OrderBy(Function(i) i).ToArray())
        Assert.True(CountColor(Shot(f.Map1), Color.LightPink) > 0)
        f.Close()
    End Sub

    ' Rule: new set replaces, add merges without repeats, remove drops only members; point = county holding it, line = counties crossed.
    <Fact>
    Public Sub SelectedSetOperationsFollowTheRadioButtons()
        Dim f As SelectedInfoApp = Open(Of SelectedInfoApp)()
        Dim l As Layer = f.Map1.Layers(0)
        ClickButton(f, f.ToolBar1, "Point")
        Click(f.Map1, Centre(13, 10))
        Assert.Equal(New Integer() {158}, Ids(l))
        f.RadioBtnAdd.Checked = True
        ClickButton(f, f.ToolBar1, "Rectangle")
        DragWorld(f.Map1, Centre(13, 10), Centre(14, 11))
        Assert.Equal(New Integer() {141, 142, 158, 163}, Ids(l))
        f.RadioBtnRemove.Checked = True
        ClickButton(f, f.ToolBar1, "Line")
        Click(f.Map1, Centre(14, 11))
        Click(f.Map1, Centre(16, 11))
        Click(f.Map1, Centre(16, 11), True)
        Assert.Equal(New Integer() {141, 158, 163}, Ids(l))
        Assert.Equal("3 texascounties(s) selected.", f.StatusBar1.Panels(3).Text)
        f.RadioBtnNew.Checked = True
        ClickButton(f, f.ToolBar1, "Point")
        Click(f.Map1, Centre(5, 10))
        Assert.Equal(New Integer() {153}, Ids(l))
        f.Close()
    End Sub

    ' The roads layer's description, its records in the grid, and a chosen row selected on the map.
    <Fact>
    Public Sub LayerDescriptionDescribesRoadsAndSelectsTheChosenRecord()
        Dim f As LayerDescriptionApp = Open(Of LayerDescriptionApp)()
        Assert.Equal("254", f.lblRecordCount.Text)
        f.cboBoxLayers.SelectedIndex = 1
        Assert.Equal(1, f.Map1.Layers.Count)
        Assert.Equal("texasroads", f.lblName.Text)
        Assert.Equal("..\sampledata\usa\texas\texasroads.shp", f.lblPath.Text)
        Assert.Equal("PolyLine", f.lblType.Text)
        Assert.Equal("1122", f.lblRecordCount.Text)
        Assert.Equal({"-106.44", "36.44", "-93.93", "25.93"}, {f.lblMinX.Text, f.lblMaxY.Text, f.lblMaxX.Text, f.lblMinY.Text})
        Assert.Equal("2", f.lblColumnCount.Text)
        Assert.Equal({"NAME  System.String", "TYPE  System.String"}, f.ListBoxColumns.Items.Cast(Of String).ToArray())
        Assert.Equal(1122, CType(f.DataGrid1.DataSource, DataTable).Rows.Count)
        f.DataGrid1.CurrentCell = New DataGridCell(3, 0)
        Assert.Equal(New Integer() {4}, f.Map1.Layers(0).GetSelected())
        ' Record 4 bends at (-95.494849, 29.680434): the selection's red line is drawn there.
        Dim p As Point = Px(f.Map1, -95.494849, 29.680434), c As Color = Shot(f.Map1).GetPixel(p.X, p.Y)
        Assert.True(c.R > 200 AndAlso c.G < 150, c.ToString)
        f.Close()
    End Sub

    ' County 182, road 1051 and city 163 at start; a point click moves the county highlight; an area adds those within it.
    <Fact>
    Public Sub ShapesFromLayerHighlightsAndPicksFeatures()
        Dim f As ShapesFromLayersApp = Open(Of ShapesFromLayersApp)()
        Dim s As MapShapes = f.Map1.MapShapes
        Assert.Equal(3, s.Count)
        Assert.Equal(Cell(13, 9), Box(CType(s(0), AreaMapShape).Shape))
        Assert.Equal("-103.096 30.538 -103.053 30.45", Box(CType(s(1), LineMapShape).Shape))
        Dim city As PointShape = CType(CType(s(2), PointMapShape).Shape, PointShape)
        Assert.Equal({-103.66, 30.36}, {city.X, city.Y})
        Dim p As Point = Px(f.Map1, Centre(13, 9)(0), Centre(13, 9)(1)), c As Color = Shot(f.Map1).GetPixel(p.X, p.Y)
        Assert.True(c.R > 200 AndAlso c.G < 200, c.ToString)
        ClickButton(f, f.ToolBar1, "Point")
        Click(f.Map1, Centre(5, 10))
        Assert.Equal(Cell(5, 10), Box(CType(s(0), AreaMapShape).Shape))
        ClickButton(f, f.ToolBar1, "Rectangle")
        DragWorld(f.Map1, Centre(12, 9), Centre(15, 11))
        Assert.Equal(5, s.Count)
        Assert.Equal({Cell(13, 10), Cell(14, 10)}, {Box(CType(s(3), AreaMapShape).Shape), Box(CType(s(4), AreaMapShape).Shape)})
        f.Close()
    End Sub

    ' Rule: GetShape gives a PointShape for the city layer and LineShapes for the road layer (point pick and crossed roads).
    <Fact>
    Public Sub ShapesFromLayerTakesEachLayersShapeType()
        Dim f As ShapesFromLayersApp = Open(Of ShapesFromLayersApp)()
        Dim s As MapShapes = f.Map1.MapShapes
        f.radioBtnPointLayer.Checked = True
        ClickButton(f, f.ToolBar1, "Point")
        Click(f.Map1, {-106.44, 31.76})
        Dim city As PointShape = CType(CType(s(2), PointMapShape).Shape, PointShape)
        Assert.Equal({-106.44, 31.76}, {city.X, city.Y})
        ClickButton(f, f.ToolBar1, "ZIT")
        DragWorld(f.Map1, {-96.0, 32.6}, {-94.5, 31.8})
        f.radioBtnLineLayer.Checked = True
        ClickButton(f, f.ToolBar1, "Point")
        Click(f.Map1, {-95.626212, 32.260804})
        Assert.IsType(Of LineShape)(CType(s(1), LineMapShape).Shape)
        Assert.Equal("-95.673 32.275 -95.58 32.25", Box(CType(s(1), LineMapShape).Shape))
        ' The line crosses roads 356, 347, 365 and 1097, whose west ends are below.
        ClickButton(f, f.ToolBar1, "Line")
        Click(f.Map1, {-95.67, 32.27})
        Click(f.Map1, {-94.87, 32.16})
        Click(f.Map1, {-94.87, 32.16}, True)
        Assert.Equal(7, s.Count)
        Dim added As List(Of BaseShape) = Enumerable.Range(3, 4).Select(Function(i) CType(CType(s(i), LineMapShape).Shape, BaseShape)).ToList()
        Assert.All(added, Sub(x) Assert.IsType(Of LineShape)(x))
        Assert.Equal({-95.673, -95.394, -95.162, -94.943}, added.Select(Function(x) Math.Round(x.Envelope.ToRectangleR.UpperLeftX, 3)).OrderBy(Function(v) v).ToArray())
        f.Close()
    End Sub

    ' The DeWitt row selects record 59, read beside the sorted name, and draws its shape.
    <Fact>
    Public Sub ShapesFromTableDrawsTheChosenCounty()
        Dim f As ShapesFromTable = Open(Of ShapesFromTable)()
        Assert.Equal(254, CType(f.DataGrid1.DataSource, DataTable).Rows.Count)
        Assert.Equal("DeWitt", f.DataGrid1.Item(61, 0))
        f.DataGrid1.CurrentCell = New DataGridCell(61, 0)
        Dim layer As Layer = CType(GetType(ShapesFromTable).GetField("mLayer", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), Layer)
        Assert.Equal(New Integer() {59}, layer.GetSelected())
        Assert.Equal(1, f.Map1.MapShapes.Count)
        Assert.Equal("-100.76 33.32 -100.22 32.85", Box(CType(f.Map1.MapShapes(0), AreaMapShape).Shape))
        Dim img As Bitmap = Shot(f.Map1), a As Point = Px(f.Map1, -100.49, 33.085), b As Point = Px(f.Map1, -97.25, 33.085)
        Assert.NotEqual(Color.White.ToArgb(), img.GetPixel(a.X, a.Y).ToArgb())
        Assert.Equal(Color.White.ToArgb(), img.GetPixel(b.X, b.Y).ToArgb())
        ' The next row's county replaces it.
        f.DataGrid1.CurrentCell = New DataGridCell(62, 0)
        Assert.Equal(1, f.Map1.MapShapes.Count)
        Assert.Equal(Color.White.ToArgb(), Shot(f.Map1).GetPixel(a.X, a.Y).ToArgb())
        f.Close()
    End Sub

    ' Image (world file: -76.715..-76.65, 42.815..42.865) under cased yellow roads; FE shows its middle 80 %; Print previews the map.
    <Fact>
    Public Sub ImageLayerShowsRoadsOverTheImageAndPrints()
        Dim f As ImageApp = Open(Of ImageApp)()
        Dim img As Bitmap = Shot(f.Map1)
        Assert.True(CountColor(img, Color.FromArgb(168, 96, 96)) > 100 AndAlso CountColor(img, Color.FromArgb(28, 40, 56)) > 100)
        ' Across Grove St (x -76.679) at 42.8435: yellow core, darker edges than the image around.
        Dim p As Point = Px(f.Map1, -76.679, 42.8435)
        Dim row As Color() = Enumerable.Range(p.X - 6, 13).Select(Function(x) img.GetPixel(x, p.Y)).ToArray()
        Assert.Contains(Color.LightGoldenrodYellow.ToArgb(), row.Select(Function(c) c.ToArgb()))
        Assert.True(row.Take(6).Min(Function(c) CInt(c.R) + c.G + c.B) < 340 AndAlso row.Skip(7).Min(Function(c) CInt(c.R) + c.G + c.B) < 340)
        ClickButton(f, f.ToolBar1, "ZI")
        ClickButton(f, f.ToolBar1, "FE")
        Dim e As RectangleR = f.Map1.CurrentExtent
        Assert.Equal(-76.6825, (e.UpperLeftX + e.LowerRightX) / 2, 9)
        Assert.Equal(42.84, (e.UpperLeftY + e.LowerRightY) / 2, 9)
        Assert.Equal(1.0, Math.Max(0.052 / e.Width, 0.04 / e.Height), 9)
        Dim shown As PrintPreviewDialog = Nothing, pages, ticks As Integer
        AddHandler f.Map1.PrintDocument.PrintPage, Sub(o, a) pages += 1
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ticks += 1
                               shown = Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault()
                               If shown IsNot Nothing AndAlso (pages > 0 OrElse ticks > 50) Then t.Stop() : shown.Close()
                           End Sub
        t.Start()
        ClickButton(f, f.ToolBar1, "Print")
        t.Stop()
        Assert.NotNull(shown)
        Assert.Same(f.Map1.PrintDocument, shown.Document)
        Assert.True(pages > 0 AndAlso shown.Document.DefaultPageSettings.Landscape)
        f.Close()
    End Sub
End Class
