' Jobs 3 and 4: every map window opens and draws; its toolbar zooms, pans and steps back; its status bar follows the pointer.
Public Class MapWindowTests
    ' The sample windows the menu opens.
    Private Shared Function Windows() As IEnumerable(Of Type)
        Return GetType(StartUp).Assembly.GetTypes().Where(Function(t) t.IsSubclassOf(GetType(Form)) AndAlso t IsNot GetType(StartUp)).OrderBy(Function(t) t.Name)
    End Function

    Private Shared Function OpenWindow(ByVal t As Type) As Form
        Return CType(GetType(Harness).GetMethod("Open").MakeGenericMethod(t).Invoke(Nothing, Nothing), Form)
    End Function

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ' Centre X, centre Y, width and height of the map's view.
    Private Shared Function View(ByVal m As Map) As Double()
        Dim r As RectangleR = m.CurrentExtent
        Return {(r.UpperLeftX + r.LowerRightX) / 2, (r.UpperLeftY + r.LowerRightY) / 2, r.LowerRightX - r.UpperLeftX, r.UpperLeftY - r.LowerRightY}
    End Function

    Private Shared Sub Shows(ByVal expected As Double(), ByVal v As Double(), ByVal what As String)
        Assert.True(Enumerable.Range(0, 4).All(Function(i) Math.Abs(v(i) - expected(i)) <= expected(2) * 0.000001), what & ": " & String.Join(", ", v) & " instead of " & String.Join(", ", expected))
    End Sub

    <Fact>
    Public Sub EveryWindowOpensAndDrawsItsMap()
        For Each t As Type In Windows()
            Dim f As Form = OpenWindow(t), m As Map = Find(Of Map)(f, "Map1"), colours As New HashSet(Of Integer)
            Using b As Bitmap = Shot(m)
                For x As Integer = 0 To b.Width - 1 Step 3
                    For y As Integer = 0 To b.Height - 1 Step 3
                        colours.Add(b.GetPixel(x, y).ToArgb())
                    Next
                Next
            End Using
            colours.Remove(m.BackColor.ToArgb())
            ' Windows that start with nothing to draw still paint their canvas.
            Dim content As Boolean = m.Layers.Any(Function(l) l.Thresholds.Count > 0) OrElse m.ImageLayers.Count > 0 OrElse m.MapShapes.Count > 0
            Assert.True(colours.Count >= If(content, 3, 1), t.Name & " drew " & colours.Count & " colours")
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub ToolbarZoomsPansStepsBackAndSelectsInEveryWindow()
        For Each t As Type In Windows()
            Dim f As Form = OpenWindow(t), m As Map = Find(Of Map)(f, "Map1"), bar As ToolBar = Find(Of ToolBar)(f, "ToolBar1"), n As String = t.Name & " "
            Dim click As Action(Of String) = Sub(text) ClickButton(f, bar, text)
            Dim w As Integer = m.ClientSize.Width, h As Integer = m.ClientSize.Height
            click("FE") : Dim full As Double() = View(m)
            click("ZI") : Shows({full(0), full(1), full(2) * 0.6, full(3) * 0.6}, View(m), n & "ZI")
            click("ZO") : Shows({full(0), full(1), full(2) * 0.84, full(3) * 0.84}, View(m), n & "ZO")
            Dim v As Double() = View(m)
            click("P Left") : Shows({v(0) - v(2) * 0.2, v(1), v(2), v(3)}, View(m), n & "P Left")
            click("P Up") : Shows({v(0) - v(2) * 0.2, v(1) + v(3) * 0.2, v(2), v(3)}, View(m), n & "P Up")
            click("P Right") : click("P Down") : Shows(v, View(m), n & "P Right, P Down")
            ' A box a quarter of the map wide and an eighth high: its width fills the map.
            Dim a As PointR = m.ToWorldCoordinate(w \ 4, h \ 4), b As PointR = m.ToWorldCoordinate(w \ 2, h \ 4 + h \ 8)
            click("ZIT") : Drag(m, w \ 4, h \ 4, w \ 2, h \ 4 + h \ 8)
            Dim zit As Double() = {(a.X + b.X) / 2, (a.Y + b.Y) / 2, b.X - a.X, (b.X - a.X) * h / w}
            Shows(zit, View(m), n & "ZIT")
            click("PAN") : Drag(m, w \ 2, h \ 2, w \ 2 + 40, h \ 2 + 30)
            Dim pan As Double() = {zit(0) - 40 * zit(2) / w, zit(1) + 30 * zit(3) / h, zit(2), zit(3)}
            Shows(pan, View(m), n & "PAN")
            click("TE") : Shows(zit, View(m), n & "TE") : click("TE") : Shows(pan, View(m), n & "TE again")
            click("PE") : Shows(zit, View(m), n & "PE") : click("PE") : Shows(v, View(m), n & "PE again")
            ' On the maps with neither layers nor map shapes the full extent is the current view.
            click("FE") : Shows(If("GeometricFunctionsApp TrackShapesApp XMLShapesApp".Contains(t.Name), v, full), View(m), n & "FE")
            If bar.Buttons.Cast(Of ToolBarButton)().Any(Function(x) x.Text = "Select") AndAlso m.MapShapes.Count > 0 Then
                Dim shapes As BaseMapShape() = m.MapShapes.Cast(Of BaseMapShape)().ToArray()
                For Each selectAll As Boolean In {False, True, False}
                    click("Select")
                    Assert.True(shapes.All(Function(s) s.Selected = selectAll), n & "Select")
                    Assert.True(CountColor(Shot(m), Color.Cyan) > 0 = selectAll, n & "Select highlight")
                Next
            End If
            f.Close()
        Next
    End Sub

    ' DMS as the status bar shows it: degrees, minutes and seconds to a tenth.
    Private Shared Function Dms(ByVal value As Double, ByVal negative As String, ByVal positive As String) As String
        Dim s As Double = Math.Round(Math.Abs(value) * 3600, 1)
        Return Math.Floor(s / 3600) & "°" & Math.Floor((s Mod 3600) / 60).ToString("00") & "'" & (s Mod 60).ToString("00.0") & """" & If(value < 0, negative, positive)
    End Function

    <Fact>
    Public Sub StatusBarShowsThePointerEverywhereAndTheTrackedArea()
        For Each t As Type In Windows()
            Dim f As Form = OpenWindow(t), m As Map = Find(Of Map)(f, "Map1"), panels As StatusBar.StatusBarPanelCollection = Find(Of StatusBar)(f, "StatusBar1").Panels
            Dim r As RectangleR = m.CurrentExtent, px As Integer = m.ClientSize.Width \ 3, py As Integer = m.ClientSize.Height \ 4
            Dim x As Double = r.UpperLeftX + (r.LowerRightX - r.UpperLeftX) * px / m.ClientSize.Width, y As Double = r.UpperLeftY - (r.UpperLeftY - r.LowerRightY) * py / m.ClientSize.Height
            Mouse(m, "move", px, py)
            Assert.Equal("X: " & px & "  Y: " & py, panels(2).Text)
            Dim world As String() = panels(1).Text.Split(" "c)
            Assert.True(world(0) = "X:" AndAlso world(3) = "Y:" AndAlso Math.Abs(CDbl(world(1)) - x) + Math.Abs(CDbl(world(4)) - y) < r.Width * 0.000001, t.Name & " shows " & panels(1).Text)
            ' The windows on plain (not degree) maps leave the DMS panel out.
            If Not "GeometricFunctionsApp TrackShapesApp XMLShapesApp".Contains(t.Name) Then Assert.Equal(Dms(CDbl(world(1)), "W", "E") & "  " & Dms(CDbl(world(4)), "S", "N"), panels(0).Text)
            f.Close()
        Next
        ' While a rectangle 200 by 100 pixels is tracked, the info panel gives its area in square miles.
        Dim combo As ComboQuery = Open(Of ComboQuery)()
        ClickButton(combo, combo.ToolBar1, "Rectangle")
        Dim a As PointR = combo.Map1.ToWorldCoordinate(100, 100), b As PointR = combo.Map1.ToWorldCoordinate(300, 200)
        Mouse(combo.Map1, "down", 100, 100) : Mouse(combo.Map1, "move", 300, 200) : Application.DoEvents()
        Dim km2 As Double = (b.X - a.X) * (a.Y - b.Y) * 111.31949 ^ 2 * Math.Cos((a.Y + b.Y) / 2 * Math.PI / 180)
        Assert.Equal("Area: " & FormatNumber(km2 / 1.609344 ^ 2, 2) & " sqrmi", combo.StatusBar1.Panels(3).Text)
        combo.Close()
    End Sub

    ' Rule: PE pops one earlier view at a time and TE swaps the current and previous views; with no history both keep the view.
    <Fact>
    Public Sub ExtentHistoryStepsBackAndToggles()
        Dim f As SymbolCollectionApp = Open(Of SymbolCollectionApp)()
        Dim views As New List(Of Double()) From {View(f.Map1)}
        For Each text As String In {"TE", "PE", "ZI", "ZI", "P Right", "PE", "PE", "TE", "TE", "PE", "PE", "TE"}
            ClickButton(f, f.ToolBar1, text) : views.Add(View(f.Map1))
        Next
        ' The view after each click is the one numbered here (0: the start view, i: after click i).
        Dim expected As Integer() = {0, 0, 0, 3, 4, 5, 4, 3, 0, 3, 0, 0, 0}
        For i As Integer = 1 To 12
            Shows(views(expected(i)), views(i), "after click " & i)
        Next
        Assert.True(views(3)(2) < views(0)(2) AndAlso views(5)(0) > views(4)(0))
        f.Close()
    End Sub
End Class
