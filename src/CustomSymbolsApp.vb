Imports MapSuite
Imports System.Drawing.Drawing2D
Imports MapSuite.Geometry
Imports MapSuite.Winforms

Public Class CustomSymbolsApp
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' WithEvents lets the CustomDraw handlers below catch events from these exact instances, which
	''' PrepareLayer puts into the renderers.
	''' </summary>
	Private WithEvents mCustomAreaSymbol As New AreaSymbol(StyleType.Custom)
	Private WithEvents mCustomTextSymbol As New TextSymbol(StyleType.Custom)
	Private WithEvents mCustomPointSymbol As New PointSymbol(PointStyleEnum.Custom)

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

	Private Sub CustomSymbolsApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Kilometers
		PrepareLayer(New MapSuite.Layer("..\sampledata\mexico\mexico.shp"))
		PrepareLayer(New MapSuite.Layer("..\sampledata\mexico\cities.shp"))
		Map1.Refresh()
	End Sub

	Private Sub PrepareLayer(ByVal Layer As MapSuite.Layer)
		' Threshold bounds below are read in miles, while the map uses kilometres.
		Layer.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Miles
		' A layer with any other name gets no thresholds but is still added.
		Select Case Layer.ShapeName
			Case "mexico"
				Dim areathreshold = New Threshold(10000, 0)
				Dim areacolletion = New SymbolCollection
				areacolletion.Add(New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.DarkGreen), 3, 3))
				areacolletion.Add(mCustomAreaSymbol)
				Dim areaSymbolRenderer = New SymbolRenderer(areacolletion)
				areathreshold.SymbolRenderers.Add(areaSymbolRenderer)
				Layer.Thresholds.Add(areathreshold)
			Case "cities"
				Dim threshold3 = New Threshold(10000, 0)
				Dim customsymbolRenderer = New SymbolRenderer(mCustomPointSymbol)
				threshold3.SymbolRenderers.Add(customsymbolRenderer)
				threshold3.LabelRenderers.Add(New LabelRenderer("Name", mCustomTextSymbol))
				Layer.Thresholds.Add(threshold3)
		End Select
		Map1.Layers.Add(Layer)
	End Sub

	''' <summary>
	''' Use a CustomDraw function that renders a gradient brush on a polygon thematic area shape.
	''' </summary>
	''' <param name="g">The GDI+ graphics object on which the drawing operation will be performed.</param>
	''' <param name="PointFArray">An array of PointF objects representing the vertices of the area shape polygon to draw.</param>
	''' <remarks>The Graphics object is the one that we need to write additional GDI+ code against but all the other parameters are available for reference for more programatic rendering.</remarks>
	Private Sub mCustomAreaSymbol_CustomDraw(ByVal g As Graphics, ByVal PointFArray As System.Collections.ArrayList, ByVal RectangleF As RectangleF, ByVal AreaSymbol As AreaSymbol) Handles mCustomAreaSymbol.CustomDraw
		' With one surround colour, GDI+ applies it to every path point.
		Dim colorArray As Color() = {Color.LightGreen}

		Dim polygon As PointF()

		' Each ArrayList item must be a PointF array, or the loop cast throws.
		For Each polygon In PointFArray

			Dim gPath As New System.Drawing.Drawing2D.GraphicsPath()

			gPath.AddPolygon(polygon)

			Dim pthGrBrush As New System.Drawing.Drawing2D.PathGradientBrush(gPath.PathPoints)

			pthGrBrush.CenterColor = Color.Pink

			pthGrBrush.SurroundColors = colorArray

			g.FillPolygon(pthGrBrush, polygon)

			' A new brush and path are made per ring, so each is disposed before the next.
			pthGrBrush.Dispose()
			gPath.Dispose()

		Next polygon

	End Sub

	Private Sub mCustomTextSymbol_CustomDraw(ByVal g As Graphics, ByVal PointFArray As System.Collections.ArrayList, ByVal X As Single, ByVal Y As Single, ByVal TextSymbol As TextSymbol, ByVal Text As String) Handles mCustomTextSymbol.CustomDraw
		' An empty name measures zero wide, which no gradient brush takes.
		If Text = "" Then Exit Sub
		Dim textSize As New SizeF
		Dim fmt As New StringFormat()
		fmt.Alignment = StringAlignment.Far

		fmt.LineAlignment = StringAlignment.Far

		Dim stringFont As Font = New Font("Arial", 12, FontStyle.Bold)

		textSize = g.MeasureString(Text, stringFont)

		' The box is exactly the measured text size, with its top edge 22 pixels above Y. For
		' example, text measuring 60 by 19 at (100, 200) gets the box (100, 178) to (160, 197).
		Dim stringBounds As New RectangleF(X, Y - 22, textSize.Width, textSize.Height)

		' At angle 0 the gradient runs from red on the box's left edge to green on its right edge.
		Dim brush As New Drawing2D.LinearGradientBrush(stringBounds, Color.Red, Color.Green, 0, False)

		g.DrawString(Text, stringFont, brush, stringBounds, fmt)

		brush.Dispose()
		stringFont.Dispose()
		fmt.Dispose()

	End Sub

	''' <summary>
	''' Use a CustomDraw function that ignores the symbols defined by default apply the symbolizer by a gradient brush on a point thematic shape.
	''' </summary>
	''' <param name="g">The GDI+ graphics object on which the drawing operation will be performed.</param>
	''' <remarks>The Graphics object is the one that we need to write additional GDI+ code against but all the other parameters are available for reference for more programatic rendering.</remarks>
	Private Sub mCustomPointSymbol_CustomDraw(ByVal g As Graphics, ByVal PointF As System.Drawing.PointF, ByVal PointSymbol As PointSymbol) Handles mCustomPointSymbol.CustomDraw
		Dim gPath As New System.Drawing.Drawing2D.GraphicsPath()
		' A 20 by 20 square centred on the point; CInt rounds halves to even, so 95.5 becomes 96.
		Dim rect As New Rectangle(CInt(PointF.X - 10), CInt(PointF.Y - 10), 20, 20)

		gPath.AddEllipse(rect)

		Dim pthGrBrush As New System.Drawing.Drawing2D.PathGradientBrush(gPath.PathPoints)

		' The single surround colour is fully transparent, so the dot fades from yellow to nothing
		' at its rim.
		Dim colors As Color() = {Color.FromArgb(0, 0, 0, 0)}

		pthGrBrush.CenterColor = Color.Yellow

		pthGrBrush.SurroundColors = colors

		' Shrinking the focus to 1% starts the fade almost at the centre.
		pthGrBrush.FocusScales = New PointF(0.01F, 0.01F)

		g.FillEllipse(pthGrBrush, rect)

		pthGrBrush.Dispose()
		gPath.Dispose()


	End Sub

	Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
		Dim coord As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
		StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(coord)
		StatusBar1.Panels(1).Text = "X: " & coord.X & "  Y: " & coord.Y
		StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
	End Sub

	Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
		' These cases must match the button Text values set in the designer.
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
		Dim button As ToolBarButton
		For Each button In ToolBar1.Buttons
			' Read as (button Is e.Button) = False, because VB comparison operators share one
			' precedence level and group left to right.
			If button Is e.Button = False Then
				button.Pushed = False
			End If
		Next button
	End Sub


End Class
