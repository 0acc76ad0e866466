' Loads four Utah shapefiles into Map1, styles each one according to its shape name, and gives
' each on-form symbol display the same symbol its renderer uses. Load calls PrepareLayer once per
' file and then refreshes the map. PrepareLayer builds a threshold holding either a single-symbol
' renderer or a value renderer keyed on the "Feature" field, then appends the layer to
' Map1.Layers. The toolbar handler turns button text into zoom, pan and extent commands and leaves
' no button but the clicked one pushed, while mouse movement writes the cursor position to the
' status bar.
Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms
Partial Public Class ValueRenderersApp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ValueRenderersApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The data's unit, as the designer also sets it.
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees

        'Preparing the layer, and apply specified render to specified layer.
        PrepareLayer(New Layer("..\sampledata\usa\utah\utahstate.shp"))
        ' Each call appends its layer to Map1.Layers, so the layers are added in this order, with
        ' the state polygon first and the urban areas last.
        PrepareLayer(New Layer("..\sampledata\usa\utah\utahhydropoly.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\utah\utahhydroline.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\utah\utahurban.shp"))
        'Don't forget to refresh the map to view the result.
        Map1.Refresh()
    End Sub
    Private Sub PrepareLayer(ByVal Layer As Layer)
        'Set up layer, and apply specified render to this layer.
        Layer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Kilometers

        ' A layer whose ShapeName matches none of these strings gets no threshold but is still
        ' added to the map below.
        Select Case Layer.ShapeName
            Case "utahstate"
                Dim layerThreshold1 As New Threshold(10000, 0)
                ' An alpha of 0 makes the outline pen fully transparent, so only the beige fill
                ' shows; the other area symbols here reuse this pattern.
                Dim renderer1 As New SymbolRenderer(New AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New SolidBrush(Color.Beige)))
                layerThreshold1.SymbolRenderers.Add(renderer1)
                Layer.Thresholds.Add(layerThreshold1)

            Case "utahhydropoly"
                Dim layerThreshold2 As New Threshold(10000, 0)
                Dim symbols As New SymbolValueCollection

                'Lake
                symbols.Add(New SymbolValueRenderer.Value("Lake", New AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New SolidBrush(Color.LightSkyBlue))))
                ' Each displayer reads the entry just added by position, so inserting or
                ' reordering an Add would pair a displayer with the wrong value's symbol.
                SymbolDisplayerLake.Symbols = symbols(0).Symbols
                'Dry Lake
                symbols.Add(New SymbolValueRenderer.Value("Lake Dry", New AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New TextureBrush(New Bitmap("../sampledata/Textures/rust pebbles.bmp")))))
                SymbolDisplayerLakeDry.Symbols = symbols(1).Symbols
                'Intermittent Lake
                symbols.Add(New SymbolValueRenderer.Value("Lake Intermittent", New AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent20, Color.Black, Color.LightSkyBlue))))
                SymbolDisplayerLakeIntermittent.Symbols = symbols(2).Symbols
                'Reservoir
                symbols.Add(New SymbolValueRenderer.Value("Reservoir", New AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New SolidBrush(Color.SeaGreen))))
                SymbolDisplayerReservoir.Symbols = symbols(3).Symbols
                'Intermittent Reservoir
                symbols.Add(New SymbolValueRenderer.Value("Reservoir Intermittent", New AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent20, Color.Black, Color.SeaGreen))))
                SymbolDisplayerReservoirIntermittent.Symbols = symbols(4).Symbols

                ' The renderer matches each feature's "Feature" field against the value strings
                ' added above, so those strings must match the data exactly.
                Dim renderer2 As New SymbolValueRenderer("Feature", symbols)
                layerThreshold2.SymbolRenderers.Add(renderer2)
                Layer.Thresholds.Add(layerThreshold2)

            Case "utahhydroline"
                Dim layerThreshold3 As New Threshold(1000, 0)
                Dim symbols As New SymbolValueCollection
                ' This pen is created ahead of time so its dash style can be set before it is
                ' wrapped in the intermittent stream symbol.
                Dim pStreamIntermittent As New Pen(Color.DarkGreen, 1)
                pStreamIntermittent.DashStyle = Drawing2D.DashStyle.DashDotDot

                'Canal
                symbols.Add(New SymbolValueRenderer.Value("Canal", New LineSymbol(New Pen(Color.DarkGreen, 1))))
                SymbolDisplayerCanal.Symbols = symbols(0).Symbols
                'Dam
                symbols.Add(New SymbolValueRenderer.Value("Dam", New LineSymbol(New Pen(Color.Orange, 5))))
                SymbolDisplayerDam.Symbols = symbols(1).Symbols
                'Stream
                symbols.Add(New SymbolValueRenderer.Value("Stream", New LineSymbol(New Pen(Color.DarkBlue, 1))))
                SymbolDisplayerStream.Symbols = symbols(2).Symbols
                'Stream Intermittent
                pStreamIntermittent.Color = Color.DarkBlue
                symbols.Add(New SymbolValueRenderer.Value("Stream Intermittent", New LineSymbol(pStreamIntermittent)))
                SymbolDisplayerStreamIntermittent.Symbols = symbols(3).Symbols

                Dim renderer3 As New SymbolValueRenderer("Feature", symbols)
                layerThreshold3.SymbolRenderers.Add(renderer3)
                Layer.Thresholds.Add(layerThreshold3)

            Case "utahurban"
                Dim layerThreshold4 As New Threshold(1000, 0)
                ' A partly opaque outline (alpha 200) and a more transparent fill (alpha 100) let
                ' the layers added earlier show through the urban areas.
                Dim renderer4 As New SymbolRenderer(New AreaSymbol(New Pen(Color.FromArgb(200, Color.DarkRed)), New SolidBrush(Color.FromArgb(100, Color.Red))))
                layerThreshold4.SymbolRenderers.Add(renderer4)
                ' The displayer is given the renderer's own Symbols rather than a separate copy,
                ' so it shows the same symbol used to draw the layer.
                SymbolDisplayerUrban.Symbols = renderer4.Symbols
                Layer.Thresholds.Add(layerThreshold4)

        End Select

        Map1.Layers.Add(Layer)
    End Sub

    ''' <summary>
    ''' Dispatch depends on each button's Text, so renaming a button silently disables its command.
    ''' Only ZIT and PAN switch Map1.Mode and stay pushed, while the rest act once.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim tbButton As ToolBarButton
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

        End Select
        ' Clearing every other button means a one-shot command such as ZI releases a pushed mode
        ' button, although Map1.Mode itself is left as it was.
        For Each tbButton In ToolBar1.Buttons
            If tbButton IsNot e.Button Then
                tbButton.Pushed = False
            End If
        Next

    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim currentXY As PointR
        currentXY = Map1.ToWorldCoordinate(e.X, e.Y)
        ' This handler requires at least three status panels, which show the DMS text, the world
        ' coordinates and the raw pixel position in turn.
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(currentXY)
        StatusBar1.Panels(1).Text = "X: " & currentXY.X & "  Y: " & currentXY.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

End Class
