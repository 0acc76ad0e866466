' Builds a map form that loads six shapefile layers, gives each one styling keyed on its shape
' name, and pins a fixed point shape. On load, each layer goes through PrepareLayer, which
' attaches at most one Threshold holding the symbol renderers and then appends the layer to Map1.
' After that, the mouse-move handler reports the cursor position in three forms on the status bar.
' The toolbar handler picks actions by each button's caption and keeps only the clicked button
' shown as pushed.
Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms

Public Class BaseSampleApp

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub BaseSampleApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Map1.MapUnit = MapLengthUnits.DecimalDegrees

		' Layers are appended to Map1.Layers in call order, world first and streets last, since
		' PrepareLayer adds each one at its end.
		PrepareLayer(New MapSuite.Layer("..\sampledata\world\cntry02.shp"))
		PrepareLayer(New MapSuite.Layer("..\sampledata\usa\states.shp"))
		PrepareLayer(New MapSuite.Layer("..\sampledata\usa\texas\texascounties.shp"))
		PrepareLayer(New MapSuite.Layer("..\sampledata\usa\ushigh.shp"))
		PrepareLayer(New MapSuite.Layer("..\sampledata\usa\austin\austinurban.shp"))
		PrepareLayer(New MapSuite.Layer("..\sampledata\usa\austin\austinstreets.shp"))

		' The point is given as longitude -97.734 and latitude 30.284, in X,Y order.
		Dim mapShape As MapSuite.PointMapShape = New PointMapShape(New PointShape(-97.734, 30.284))
		mapShape.TextSymbols.Add(New MapSuite.TextSymbol(New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.Black), 0, -20))
		mapShape.Name = "Austin"
		mapShape.Drageable = False
		Map1.MapShapes.Add(mapShape)

		' Refresh runs once, after every layer and the shape are in place.
		Map1.Refresh()
	End Sub

	Private Sub PrepareLayer(ByVal Layer As MapSuite.Layer)
		' This unit is set before the Threshold is built, so it applies to the extent numbers
		' passed to each Threshold below.
		Layer.ThresholdExtentsUnit = MapLengthUnits.Miles

		Dim layerThreshold As MapSuite.Threshold
		Dim areaRenderer As MapSuite.SymbolRenderer
		Select Case Layer.ShapeName
			Case "cntry02"
				layerThreshold = New MapSuite.Threshold(30000, 0)
				areaRenderer = New MapSuite.SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightSkyBlue)))
				layerThreshold.SymbolRenderers.Add(areaRenderer)
				Layer.Thresholds.Add(layerThreshold)
			Case "states"
				layerThreshold = New MapSuite.Threshold(30000, 0)
				areaRenderer = New MapSuite.SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightPink)))
				layerThreshold.SymbolRenderers.Add(areaRenderer)
				Layer.Thresholds.Add(layerThreshold)
			Case "texascounties"
				layerThreshold = New MapSuite.Threshold(1800, 0)
				areaRenderer = New MapSuite.SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightPink)))
				layerThreshold.SymbolRenderers.Add(areaRenderer)
				Layer.Thresholds.Add(layerThreshold)
			Case "ushigh"
				layerThreshold = New MapSuite.Threshold(2500, 0)
				' Both line renderers go into one Threshold, the 4-wide black pen first and the
				' 3-wide red pen second, so each highway feature gets both symbols in that order.
				Dim symbolRendererLineSymbol1 As MapSuite.SymbolRenderer = New MapSuite.SymbolRenderer(New LineSymbol(New Pen(Color.Black, 4)))
				Dim symbolRendererLineSymbol2 As MapSuite.SymbolRenderer = New MapSuite.SymbolRenderer(New LineSymbol(New Pen(Color.Red, 3)))
				layerThreshold.SymbolRenderers.Add(symbolRendererLineSymbol1)
				layerThreshold.SymbolRenderers.Add(symbolRendererLineSymbol2)
				Layer.Thresholds.Add(layerThreshold)
			Case "austinurban"
				layerThreshold = New MapSuite.Threshold(1000, 0)
				' An alpha of 50 out of 255 gives a mostly transparent blue fill, so layers added
				' earlier can show through.
				areaRenderer = New MapSuite.SymbolRenderer(New AreaSymbol(New Pen(Color.Green, 1), New SolidBrush(Color.FromArgb(50, 0, 0, 255))))
				layerThreshold.SymbolRenderers.Add(areaRenderer)
				Layer.Thresholds.Add(layerThreshold)
			Case "austinstreets"
				layerThreshold = New MapSuite.Threshold(50, 0)

				Dim lineWidthPen As Pen
				Dim narrowWidthPen As Pen
				Dim lineWidthValues As MapSuite.SymbolValueCollection
				Dim lineWidthRenderer As SymbolValueRenderer

				' Three SymbolValueRenderers all key on the "cfcc" field, and each picks a
				' LineSymbol by that field's value. For example, an "A11" feature matches all
				' three (black 10, dark green 8, black default width), an "A31" feature matches
				' two (black 6, light pink 3), and an "A41" feature matches only the colour
				' renderer.
				lineWidthValues = New SymbolValueCollection
				lineWidthPen = New Pen(Color.Black, 10)
				' Both ends of the line are drawn with round caps, so joined segments meet without
				' square notches.
				lineWidthPen.EndCap = Drawing.Drawing2D.LineCap.Round
				lineWidthPen.StartCap = Drawing.Drawing2D.LineCap.Round

				lineWidthValues.Add(New MapSuite.SymbolValueRenderer.Value("A11", New LineSymbol(lineWidthPen)))
				' This one Pen object backs four LineSymbols, so changing it changes every one of
				' them.
				narrowWidthPen = New Pen(Color.Black, 6)
				narrowWidthPen.EndCap = Drawing.Drawing2D.LineCap.Round
				narrowWidthPen.StartCap = Drawing.Drawing2D.LineCap.Round

				lineWidthValues.Add(New MapSuite.SymbolValueRenderer.Value("A25", New LineSymbol(narrowWidthPen)))
				lineWidthValues.Add(New MapSuite.SymbolValueRenderer.Value("A21", New LineSymbol(narrowWidthPen)))
				lineWidthValues.Add(New MapSuite.SymbolValueRenderer.Value("A35", New LineSymbol(narrowWidthPen)))
				lineWidthValues.Add(New MapSuite.SymbolValueRenderer.Value("A31", New LineSymbol(narrowWidthPen)))
				lineWidthRenderer = New SymbolValueRenderer("cfcc", lineWidthValues)

				Dim lineColorPen As Pen
				Dim lineColorValues As MapSuite.SymbolValueCollection
				Dim lineColorRenderer As SymbolValueRenderer

				lineColorValues = New SymbolValueCollection
				lineColorPen = New Pen(Color.DarkGreen, 8)
				lineColorPen.EndCap = Drawing.Drawing2D.LineCap.Round
				lineColorPen.StartCap = Drawing.Drawing2D.LineCap.Round

				Dim twoLanePen As Pen = New Pen(Color.Green, 4)
				twoLanePen.EndCap = Drawing.Drawing2D.LineCap.Round
				twoLanePen.StartCap = Drawing.Drawing2D.LineCap.Round

				Dim overpassPen As Pen = New Pen(Color.LightPink, 3)
				overpassPen.EndCap = Drawing.Drawing2D.LineCap.Round
				overpassPen.StartCap = Drawing.Drawing2D.LineCap.Round

				lineColorValues.Add(New MapSuite.SymbolValueRenderer.Value("A11", New LineSymbol(lineColorPen)))
				lineColorValues.Add(New MapSuite.SymbolValueRenderer.Value("A25", New LineSymbol(twoLanePen)))
				lineColorValues.Add(New MapSuite.SymbolValueRenderer.Value("A21", New LineSymbol(twoLanePen)))
				lineColorValues.Add(New MapSuite.SymbolValueRenderer.Value("A35", New LineSymbol(twoLanePen)))
				lineColorValues.Add(New MapSuite.SymbolValueRenderer.Value("A31", New LineSymbol(overpassPen)))
				lineColorValues.Add(New MapSuite.SymbolValueRenderer.Value("A41", New LineSymbol(New Pen(Color.Black))))

				lineColorRenderer = New SymbolValueRenderer("cfcc", lineColorValues)

				Dim strokeColorValues As MapSuite.SymbolValueCollection = New SymbolValueCollection
				Dim strokeColorRenderer As SymbolValueRenderer
				strokeColorValues.Add(New MapSuite.SymbolValueRenderer.Value("A11", New LineSymbol(New Pen(Color.Black))))
				strokeColorRenderer = New SymbolValueRenderer("cfcc", strokeColorValues)

				layerThreshold.SymbolRenderers.Add(lineWidthRenderer)
				layerThreshold.SymbolRenderers.Add(lineColorRenderer)
				layerThreshold.SymbolRenderers.Add(strokeColorRenderer)
				Layer.Thresholds.Add(layerThreshold)

		End Select
		Map1.Layers.Add(Layer)

	End Sub

	Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
		' Converts the pixel under the cursor into map coordinates in Map1's current unit.
		Dim currentWorldMousePosition As MapSuite.Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)
		' Writes to panels 0 to 2, so the status bar needs at least three panels:
		' degrees-minutes-seconds, raw map X/Y, then screen pixels.
		StatusBar1.Panels(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(currentWorldMousePosition)
		StatusBar1.Panels(1).Text = "X: " & currentWorldMousePosition.X & "  Y: " & currentWorldMousePosition.Y
		StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
	End Sub

	Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' Buttons are matched by their Text, so renaming a caption on the toolbar silently turns
		' its button into a no-op.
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
			Case "Select"
				Map1.Mode = ModeType.None
				' Reads Pushed as it stands on entry. A first click on an unpushed button pushes
				' it and deselects all shapes, and the next click unpushes it and selects all.
				If e.Button.Pushed Then
					e.Button.Pushed = False
					Map1.MapShapes.SelectAll()
				Else
					e.Button.Pushed = True
					Map1.MapShapes.DeselectAll()
				End If
		End Select
		Dim tb As ToolBarButton
		' Clears Pushed on every button except the clicked one, so at most that one is left shown
		' pushed.
		For Each tb In ToolBar1.Buttons
			If Not tb Is e.Button Then
				tb.Pushed = False
			End If
		Next

	End Sub

End Class
