Public Class SymbolCollectionApp

    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Form Events "


    ''' <summary>
    ''' This overrides the Feet unit set in the designer.
    ''' </summary>
    Private Sub SymbolCollectionApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set the map unit to be the unit that shapefiles are projected to. This value is used 
        'when DynamicZoomPan is true to lock zoom level to certain display zoom levels.
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees

        'Prepare the layer
        Me.PrepareLayer(New MapSuite.Layer("..\sampledata\mexico\mexico.shp"))
        Me.PrepareLayer(New MapSuite.Layer("..\sampledata\mexico\cities.shp"))


        ' Refresh runs once, after both layers are added.
        Me.Map1.Refresh()
    End Sub


#End Region

#Region " User Functions "

    ' prepares a layer for display
    Private Sub PrepareLayer(ByVal Layer As MapSuite.Layer)
        'Set the maplengthunits to be the zoom level thresholds and label thresholds are based on
        Layer.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Miles

        ' These are shared by both cases and are given new instances in each.
        Dim SymbolRenderer As MapSuite.SymbolRenderer
        Dim SymbolCollection As MapSuite.SymbolCollection
        Dim Threshold As MapSuite.Threshold

        ' A layer whose ShapeName matches neither case gets no thresholds, but it is still
        ' added to the map.
        Select Case Layer.ShapeName
            Case "mexico"
                'Create a new Threshold class instance
                Threshold = New MapSuite.Threshold(10000, 0)

                'Create a new SymbolCollection class instance
                SymbolCollection = New MapSuite.SymbolCollection()

                'Add the drop shadow symbol goes first
                SymbolCollection.Add(New MapSuite.AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.Black), 3, 3))

                'Add the area symbol itself
                SymbolCollection.Add(New MapSuite.AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightPink)))

                'Create a new SymbolRenderer class instance that takes the SymbolCollection class instance as an arguement
                SymbolRenderer = New MapSuite.SymbolRenderer(SymbolCollection)

                'Add the SymbolRenderer class instance to the Threshold class instance
                Threshold.SymbolRenderers.Add(SymbolRenderer)
                'Add the threshold to the layer thresholds
                Layer.Thresholds.Add(Threshold)

            ' Symbols draw in collection order, so each shadow sits under its symbol. The
            ' label shadow is at (0,-20) and the red text at (-1,-21), so the shadow shows 1
            ' pixel right of and below the text.
            Case "cities"
                'Create a new Threshold class instance, this one shows cities from deep zoom in to a fairly real world zoom out
                Threshold = New MapSuite.Threshold(10000, 0)

                'Create a new SymbolCollection class instance
                SymbolCollection = New MapSuite.SymbolCollection()

                'Add the shadow symbol, goes first
                SymbolCollection.Add(New MapSuite.PointSymbol(MapSuite.PointStyleEnum.Circle, New Pen(Color.Black), New SolidBrush(Color.Black), 10, 3, 3, 0))

                'Add the point symbol itself
                SymbolCollection.Add(New MapSuite.PointSymbol(MapSuite.PointStyleEnum.Circle, New Pen(Color.Black), New SolidBrush(Color.LightGreen), 10))

                'Create a new SymbolRenderer class instance that takes the SymbolCollection class instance as an arguement
                SymbolRenderer = New MapSuite.SymbolRenderer(SymbolCollection)

                'Add the SymbolRenderer class instance to the Threshold class instance
                Threshold.SymbolRenderers.Add(SymbolRenderer)

                'Create a new TextSymbolCollection 
                Dim TextSymbolCollection As New MapSuite.TextSymbolCollection

                'Add the shadow symbol, goes first
                TextSymbolCollection.Add(New MapSuite.TextSymbol(New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.Black), 0, -20))

                'Add the text symbol itself
                TextSymbolCollection.Add(New MapSuite.TextSymbol(New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.Red), -1, -21))

                'Add a the LabelRenderers collection a new LabelRenderer class instance that takes the field that we want to set and the fonts to use as arguments (in this case, "Name" in the shapefile is the state name in quotes and the symbols to use to draw that string is TextSymbolCollection)
                Threshold.LabelRenderers.Add(New MapSuite.LabelRenderer("Name", TextSymbolCollection))

                'Add the threshold to the layer thresholds
                Layer.Thresholds.Add(Threshold)
        End Select

        'Add the layer
        Me.Map1.Layers.Add(Layer)
    End Sub

    ''' <summary>
    ''' Panel indexes follow the designer's AddRange order: 0 is DMS, 1 is decimal degrees, 2 is
    ''' canvas pixels. Reordering the panels swaps what each one shows.
    ''' </summary>
    Private Sub Map1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' The world coordinate is in Map1.MapUnit. Load sets that to DecimalDegree, which is
        ' what the DMS conversion below expects.
        Dim WorldCoordinate As MapSuite.Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        Me.StatusBar1.Panels(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(WorldCoordinate)
        Me.StatusBar1.Panels(1).Text = "X: " & WorldCoordinate.X & "  Y: " & WorldCoordinate.Y
        Me.StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub


    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Each case must match a button's Text from the designer exactly. A button whose text
        ' matches no case changes nothing on the map, but still releases the other buttons.
        Select Case e.Button.Text
            Case "ZIT"
                e.Button.Pushed = True
                Me.Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn
            Case "ZI"
                Me.Map1.ZoomIn(40)
            Case "ZO"
                Me.Map1.ZoomOut(40)
            Case "FE"
                Me.Map1.CurrentExtent = Me.Map1.FullExtent
            Case "TE"
                Me.Map1.ToggleMapExtents()
            Case "PE"
                Me.Map1.GetPreviousExtent()
            Case "PAN"
                e.Button.Pushed = True
                Me.Map1.Mode = MapSuite.Winforms.ModeType.Pan
            Case "P Left"
                Me.Map1.Pan(MapSuite.PanDirection.Left, 20)
            Case "P Right"
                Me.Map1.Pan(MapSuite.PanDirection.Right, 20)
            Case "P Up"
                Me.Map1.Pan(MapSuite.PanDirection.Up, 20)
            Case "P Down"
                Me.Map1.Pan(MapSuite.PanDirection.Down, 20)
        End Select

        ' Only the clicked button may stay pushed. ZIT and PAN set Pushed above, so their
        ' button stays pressed while the others are released. Any other click releases every
        ' other button, but Map1.Mode keeps its last value.
        For Each Button As ToolBarButton In ToolBar1.Buttons
            If Button IsNot e.Button Then
                Button.Pushed = False
            End If
        Next
    End Sub

#End Region
End Class
