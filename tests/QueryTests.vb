' Jobs 24-28: the query windows and the XML shapes window. The Texas counties are grid cells 0.54° wide and 0.47° high
' from (-106.7, 25.8); expected counts are worked out from that grid and from the data files.
Public Class QueryTests
    Private Shared Function Status(ByVal bar As StatusBar) As String
        Return bar.Panels(3).Text
    End Function

    ' A rectangle over counties 10-12 by 11-12 (cut into their neighbours), then Intersecting, then the cities.
    <Fact>
    Public Sub SpatialQuerySelectsByTrackedShapeRuleAndLayer()
        Dim form As SpatialQueriesApp = Open(Of SpatialQueriesApp)()
        ClickButton(form, form.ToolBar1, "Rectangle")
        Dim a As Point = Px(form.Map1, -101.38, 32.0), b As Point = Px(form.Map1, -99.46, 30.83)
        Mouse(form.Map1, "down", a.X, a.Y) : Mouse(form.Map1, "move", b.X, b.Y) : Application.DoEvents()
        ' While tracked, its area in square miles: degrees squared times 111.32 km squared times cos(mean latitude).
        Dim p As PointR = form.Map1.ToWorldCoordinate(a.X, a.Y), q As PointR = form.Map1.ToWorldCoordinate(b.X, b.Y)
        Dim sqmi As Double = (q.X - p.X) * (p.Y - q.Y) * 111.31949 ^ 2 * Math.Cos((p.Y + q.Y) / 2 * Math.PI / 180) / 1.609344 ^ 2
        Assert.Equal("Area: " & FormatNumber(sqmi, 2) & " sqrmi", Status(form.StatusBar1))
        Mouse(form.Map1, "up", b.X, b.Y)
        Assert.Equal("6 texascounties(s) selected.", Status(form.StatusBar1))
        Dim top As PointF = form.Map1.ToCanvasCoordinate(-100.42, 32.0)
        Dim image As Bitmap = Shot(form.Map1)
        Assert.Contains(Color.Red.ToArgb(), Enumerable.Range(-1, 3).Select(Function(d) image.GetPixel(CInt(top.X), CInt(top.Y) + d).ToArgb()))
        form.ComboBoxSpatialRules.SelectedIndex = 3
        Assert.Equal("20 texascounties(s) selected.", Status(form.StatusBar1))
        form.RadioButtonCities.PerformClick()
        Assert.Equal("17 texascities(s) selected.", Status(form.StatusBar1))
        Assert.Empty(form.Map1.Layers(0).GetSelected())
        Assert.Equal(17, form.Map1.Layers(2).GetSelected().Length)
        form.Close()
    End Sub

    ' The eight rules: Q's left and bottom edges lie on grid lines (x -101.3, y 30.97), its right and top edges cut
    ' the third column at 0.7 and the second row at 0.3 of a cell; a point inside cell (10, 11), Knox, for Contained.
    <Fact>
    Public Sub SpatialRulesSelectByTheCountyGrid()
        Dim form As SpatialQueriesApp = Open(Of SpatialQueriesApp)()
        Handler(form, "Map1_FinishedTrackShape", New StraightRectangle(New PointShape(-101.3, 32.051), New PointShape(-99.302, 30.97)))
        Dim expected() As Integer = {6, 12, 0, 20, 8, 248, 234, 0}
        For rule As Integer = 0 To 7
            form.ComboBoxSpatialRules.SelectedIndex = rule
            Assert.Equal(expected(rule) & " texascounties(s) selected.", Status(form.StatusBar1))
        Next
        form.ComboBoxSpatialRules.SelectedIndex = 2
        Handler(form, "Map1_FinishedTrackShape", New PointShape(-101.0, 31.2))
        Assert.Equal({138}, form.Map1.Layers(0).GetSelected())
        form.Close()
    End Sub

    ' Schools within 5 miles of (-97.74, 30.17) are 7 (the next is 5.29 mi away to the south-east, 4.90 if
    ' degrees of latitude were taken as degrees of longitude), within 4 km 2.
    <Fact>
    Public Sub DistanceQuerySelectsWithinTypedDistanceInChosenUnit()
        Dim form As DistanceQueriesApp = Open(Of DistanceQueriesApp)()
        form.RadioButtonSchools.Checked = True
        form.txtBoxDistance.Text = "5"
        ClickButton(form, form.ToolBar1, "Point")
        Dim p As PointF = form.Map1.ToCanvasCoordinate(-97.74, 30.17)
        Mouse(form.Map1, "down", CInt(p.X), CInt(p.Y))
        Mouse(form.Map1, "up", CInt(p.X), CInt(p.Y))
        Assert.Equal("7 austinschools(s) selected.", Status(form.StatusBar1))
        form.txtBoxDistance.Text = "4"
        form.ComboBoxUnits.SelectedIndex = 6
        form.RadioButtonTracts.Checked = True
        form.RadioButtonSchools.Checked = True
        Assert.Equal("2 austinschools(s) selected.", Status(form.StatusBar1))
        Assert.Equal(2, form.Map1.Layers(2).GetSelected().Length)
        ' An empty distance box runs no query.
        form.txtBoxDistance.Text = ""
        form.RadioButtonTracts.Checked = True
        Assert.Equal(2, form.Map1.Layers(2).GetSelected().Length)
        form.Close()
    End Sub

    ' 27 counties have 100000 < POP2001 < 500000.
    <Fact>
    Public Sub SqlQueryFillsGridSelectsCountiesAndCopiesTheMap()
        Dim form As SQLApp = Open(Of SQLApp)()
        Clipboard.SetText("before")
        form.cmbQuery.SelectedIndex = 1
        form.cmdExecute.PerformClick()
        Dim table As DataTable = form.DataGrid1.DataSource
        Assert.Equal(27, form.DataGrid1.BindingContext(table).Count)
        Assert.Equal(table.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("RecordNumber"))).OrderBy(Function(i) i), form.Map1.Layers(0).GetSelected().OrderBy(Function(i) i))
        Assert.True(CountColor(Shot(form.Map1), Color.LightPink) > 0)
        Assert.True(Clipboard.ContainsImage())
        form.Close()
    End Sub

    ' Chosen columns, WHERE and ORDER BY in any case; a malformed query is reported and leaves grid, map and cursor as they were.
    <Fact>
    Public Sub SqlConditionsOrderColumnsAndMalformedQuery()
        Dim form As SQLApp = Open(Of SQLApp)()
        form.txtSQL.Text = "SELECT name, pop2001 from TexasCounties where POP2001 > 500000 order by Pop2001 desc"
        form.cmdExecute.PerformClick()
        Dim table As DataTable = form.DataGrid1.DataSource
        Assert.Equal({"NAME", "POP2001", "RecordNumber"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal({"Harris", "Dallas", "Tarrant", "Bexar", "Travis", "El Paso", "Hidalgo", "Collin"}, table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        Assert.Equal({15, 43, 57, 70, 101, 108, 220, 227}, form.Map1.Layers(0).GetSelected().OrderBy(Function(i) i))
        form.txtSQL.Text = "Select * from texascounties where"
        Dim shown As Form = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               shown = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.GetType().Name = "MessageBoxForm")
                               If shown IsNot Nothing Then t.Stop() : shown.Close()
                           End Sub
        t.Start()
        form.cmdExecute.PerformClick()
        t.Stop()
        Assert.NotNull(shown)
        Assert.Equal(Cursors.Default, form.Cursor)
        Assert.Same(table, form.DataGrid1.DataSource)
        Assert.Equal(8, form.Map1.Layers(0).GetSelected().Length)
        form.Close()
    End Sub

    ' A rectangle over columns 16-18, rows 10-13 meets 12 counties; 5 of them have 100000 < POP2001 < 500000.
    <Fact>
    Public Sub CombinationQuerySelectsCountiesMeetingConditionAndShape()
        Dim form As ComboQuery = Open(Of ComboQuery)()
        ClickButton(form, form.ToolBar1, "Rectangle")
        DragWorld(form.Map1, -97.79, 32.145, -96.71, 30.735)
        Assert.Equal("12 texascounties(s) selected.", Status(form.StatusBar1))
        form.cmbQuery.SelectedIndex = 1
        DragWorld(form.Map1, -97.79, 32.145, -96.71, 30.735)
        Assert.Equal("5 texascounties(s) selected.", Status(form.StatusBar1))
        Dim table As DataTable = form.DataGrid1.DataSource
        Assert.Equal({"Bell", "Ellis", "Johnson", "McLennan", "Williamson"}, table.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NAME"))))
        form.Close()
    End Sub

    ' Shapes tracked are drawn and saved; Clear empties the map, Load draws them again, Delete removes the files.
    <Fact>
    Public Sub XmlShapesSaveClearLoadAndDelete()
        Dim form As XMLShapesApp = Open(Of XMLShapesApp)()
        Dim folder As String = IO.Path.GetFullPath(IO.Path.Combine("..", "sampledata", "tempxml"))
        Dim saved = Function() IO.Directory.GetFiles(folder).Select(Function(f) IO.Path.GetFileName(f).Split(" "c)(0)).OrderBy(Function(n) n).ToArray()
        Dim blue = Function(x As Integer, y As Integer) As Boolean
                       Dim c As Color = Shot(form.Map1).GetPixel(x, y)
                       Return c.B > c.R + 50
                   End Function
        Try
            ClickButton(form, form.ToolBar1, "Rectangle")
            Drag(form.Map1, 100, 100, 200, 160)
            ClickButton(form, form.ToolBar1, "Ellipse")
            Drag(form.Map1, 300, 100, 400, 160)
            ClickButton(form, form.ToolBar1, "Point")
            Mouse(form.Map1, "down", 500, 300)
            Mouse(form.Map1, "up", 500, 300)
            Assert.Equal({"MapSuite.Geometry.Ellipse", "MapSuite.Geometry.PointShape", "MapSuite.Geometry.StraightRectangle", "placeholder.txt"}, saved())
            Assert.True(blue(150, 130) AndAlso blue(350, 130))
            form.btnClear.PerformClick()
            Assert.Equal(0, form.Map1.MapShapes.Count)
            Assert.False(blue(150, 130) OrElse blue(350, 130))
            form.btnLoad.PerformClick()
            Assert.Equal(3, form.Map1.MapShapes.Count)
            Assert.True(blue(150, 130) AndAlso blue(350, 130) AndAlso Not blue(250, 130))
            Assert.Equal(Color.Red.ToArgb(), Shot(form.Map1).GetPixel(500, 300).ToArgb())
            form.btnDelete.PerformClick()
            Assert.Equal({"placeholder.txt"}, saved())
            Assert.Equal(0, form.Map1.MapShapes.Count)
        Finally
            For Each f As String In IO.Directory.GetFiles(folder, "*.xml")
                IO.File.Delete(f)
            Next
            form.Close()
        End Try
    End Sub
End Class
