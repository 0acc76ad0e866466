' Builds a street map from sample Austin shapefiles on a Windows form and connects the map control
' to its legend, status bar and toolbar. On load the form sets degree units and passes five
' layers, in a fixed order, through PrepareLayer. PrepareLayer picks styling by each layer's shape
' name, attaches thresholds holding symbol and label renderers, gives matching symbols to the
' legend controls, and adds the layer to Map1. The starting view comes from the fourth layer's
' extent, so the order of those calls matters. At run time, scale changes show or hide the
' fine-detail legend rows at the same 3.5-mile width the thresholds use, mouse and tracking events
' write coordinates and measurements to the status bar, and toolbar clicks zoom, pan, switch modes
' or print.
Imports MapSuite
Imports MapSuite.Winforms
Public Class StreetMapApp

    ''' <summary>
    ''' InitializeComponent creates Map1, ToolBar1, StatusBar1 and the legend controls, so it must
    ''' run before the Load handler touches any of them.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub StreetMapApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set before any layer or extent is used. Map1_MapNewScaleFactor converts widths from this
        ' unit to miles, and the mouse handler formats world points as degrees.
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees

        ' Call order sets each layer's index in Map1.Layers: water 0, polys 1, rails 2, streets 3,
        ' points 4. The extent lines below and the FE toolbar case depend on that.
        PrepareLayer(New Layer("..\sampledata\usa\austin\austinwater.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\austin\austinpolys.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\austin\austinrails.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\austin\austinstreets.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\austin\austinpoints.shp"))

        Dim Rect As Geometry.RectangleR
        ' Index 3 is the streets layer only because it was the fourth one added above. Reordering
        ' the PrepareLayer calls silently changes which extent sets the opening view.
        Rect = Map1.Layers(3).Extent
        ' The FE toolbar button repeats this ScaleDown(20) on the same layer, so "full extent"
        ' returns to exactly this starting view.
        Rect.ScaleDown(20)
        Map1.CurrentExtent = Rect
        Map1.CanvasColor = System.Drawing.Color.LightGoldenrodYellow
        ' Refresh comes last so the first draw already uses every layer, the extent and the canvas
        ' color.
        Map1.Refresh()
    End Sub

    ''' <summary>
    ''' Threshold numbers in this method are read in miles because of the next line. Each layer gets
    ''' a band from 100 down to 3.5 and/or a band from 3.5 down to 0, and 3.5 matches the width test
    ''' in Map1_MapNewScaleFactor. A layer whose ShapeName matches no Case gets no thresholds but is
    ''' still added at the end.
    ''' </summary>
    Private Sub PrepareLayer(ByVal Layer As Layer)
        Layer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Miles
        Select Case Layer.ShapeName
            Case "austinwater"
                ' Water has a single 0–100 band, so the same light-blue fill applies at every
                ' scale handled by the thresholds.
                Dim areaThreshold As New Threshold(100, 0)
                Dim areaRenderer As New SymbolRenderer(New AreaSymbol(New Pen(Drawing.Color.Black), New SolidBrush(Color.LightBlue)))
                areaThreshold.SymbolRenderers.Add(areaRenderer)
                Layer.Thresholds.Add(areaThreshold)

            Case "austinpolys"
                Dim areasThreshold As New Threshold(100, 3.5)
                Dim areaValues As New SymbolValueCollection
                areaValues.Add(New SymbolValueRenderer.Value("mil", New AreaSymbol(New Pen(Drawing.Color.Black), New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, Color.Black, Color.CadetBlue))))
                SymbolDisplayerMilitary.Symbols = areaValues(0).Symbols
                areaValues.Add(New SymbolValueRenderer.Value("edu", New AreaSymbol(New Pen(Drawing.Color.Black), New SolidBrush(Color.LightSeaGreen))))
                SymbolDisplayerEducation.Symbols = areaValues(1).Symbols
                ' The texture bitmaps are loaded by relative path, so they resolve against the
                ' process's working directory.
                areaValues.Add(New SymbolValueRenderer.Value("pri", New AreaSymbol(New Pen(Drawing.Color.Black), New TextureBrush(New Bitmap("../sampledata/Textures/gold bar.bmp")))))
                SymbolDisplayerPrivate.Symbols = areaValues(2).Symbols
                areaValues.Add(New SymbolValueRenderer.Value("park", New AreaSymbol(New Pen(Drawing.Color.Black), New TextureBrush(New Bitmap("../sampledata/Textures/richgreenwood.bmp")))))
                SymbolDisplayerPark.Symbols = areaValues(3).Symbols
                areaValues.Add(New SymbolValueRenderer.Value("airport", New AreaSymbol(New Pen(Drawing.Color.Black), New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Horizontal, Color.Black, Color.SteelBlue))))
                SymbolDisplayerAirport.Symbols = areaValues(4).Symbols
                Dim areaValuesRenderer As New SymbolValueRenderer("type", areaValues)
                areasThreshold.SymbolRenderers.Add(areaValuesRenderer)

                Dim labelThreshold As New Threshold(3.5, 0)
                Dim labelSymbols As New TextSymbolCollection
                labelSymbols.Add(New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
                ' The second text symbol differs from the first only in color and a (-1, -1)
                ' offset, so each label is drawn twice, one pixel apart.
                labelSymbols.Add(New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Drawing.Color.DarkGreen), -1, -1))
                labelThreshold.LabelRenderers.Add(New LabelRenderer("landname", labelSymbols))
                labelThreshold.SymbolRenderers.Add(areaValuesRenderer)

                Layer.Thresholds.Add(areasThreshold)
                Layer.Thresholds.Add(labelThreshold)

            Case "austinstreets"
                ' Three renderers keyed on the "cfcc" field share this band. For a code, the first
                ' gives a wide black pen and the second a narrower colored one: A11 is black 10
                ' then dark green 8, A25/A21/A35 black 6 then green 4, A31 black 6 then pink 3.
                ' The color therefore sits inside a black edge, provided the renderers draw in the
                ' order added.
                Dim streetThreshold As New Threshold(100, 3.5)
                Dim streetValues As New SymbolValueCollection
                Dim interStatePen As New Pen(Color.Black, 10)
                interStatePen.EndCap = Drawing.Drawing2D.LineCap.Round
                interStatePen.StartCap = Drawing.Drawing2D.LineCap.Round
                streetValues.Add(New SymbolValueRenderer.Value("A11", New LineSymbol(interStatePen)))
                ' This one Pen object is shared by four codes, so changing its width or caps
                ' changes A25, A21, A35 and A31 together.
                Dim pen As New Pen(Color.Black, 6)
                pen.EndCap = Drawing.Drawing2D.LineCap.Round
                pen.StartCap = Drawing.Drawing2D.LineCap.Round
                streetValues.Add(New SymbolValueRenderer.Value("A25", New LineSymbol(pen)))
                streetValues.Add(New SymbolValueRenderer.Value("A21", New LineSymbol(pen)))
                streetValues.Add(New SymbolValueRenderer.Value("A35", New LineSymbol(pen)))
                streetValues.Add(New SymbolValueRenderer.Value("A31", New LineSymbol(pen)))
                Dim interStateSymbolValueRenderer As New SymbolValueRenderer("cfcc", streetValues)

                Dim streetValues1 As New SymbolValueCollection
                Dim intenstate1Pen As New Pen(Color.DarkGreen, 8)
                intenstate1Pen.EndCap = Drawing.Drawing2D.LineCap.Round
                intenstate1Pen.StartCap = Drawing.Drawing2D.LineCap.Round
                Dim intenstate1Pen1 As New Pen(Color.Green, 4)
                intenstate1Pen1.EndCap = Drawing.Drawing2D.LineCap.Round
                intenstate1Pen1.StartCap = Drawing.Drawing2D.LineCap.Round
                Dim intenstate1Pen2 As New Pen(Color.LightPink, 3)
                intenstate1Pen2.EndCap = Drawing.Drawing2D.LineCap.Round
                intenstate1Pen2.StartCap = Drawing.Drawing2D.LineCap.Round

                streetValues1.Add(New SymbolValueRenderer.Value("A11", New LineSymbol(intenstate1Pen)))
                streetValues1.Add(New SymbolValueRenderer.Value("A25", New LineSymbol(intenstate1Pen1)))
                streetValues1.Add(New SymbolValueRenderer.Value("A21", New LineSymbol(intenstate1Pen1)))
                streetValues1.Add(New SymbolValueRenderer.Value("A35", New LineSymbol(intenstate1Pen1)))
                streetValues1.Add(New SymbolValueRenderer.Value("A31", New LineSymbol(intenstate1Pen2)))
                Dim intenstate1SymbolValueRenderer As New SymbolValueRenderer("cfcc", streetValues1)

                ' Only A11 is listed here, drawn with a 1-pixel black pen on top of the two wider
                ' strokes.
                Dim streetValues2 As New SymbolValueCollection
                streetValues2.Add(New SymbolValueRenderer.Value("A11", New LineSymbol(New Pen(Color.Black))))
                Dim defaultSymbolValueRenderer As New SymbolValueRenderer("cfcc", streetValues2)

                streetThreshold.SymbolRenderers.Add(interStateSymbolValueRenderer)
                streetThreshold.SymbolRenderers.Add(intenstate1SymbolValueRenderer)
                streetThreshold.SymbolRenderers.Add(defaultSymbolValueRenderer)

                Layer.Thresholds.Add(streetThreshold)
                ' Legend rows take symbols by index. Index 0 of each collection is A11, index 1 is
                ' A25 and index 4 is A31, so reordering any Add above changes what the legend
                ' shows.
                SymbolDisplayerInterstate.Symbols.Add(streetValues(0).Symbols(0))
                SymbolDisplayerInterstate.Symbols.Add(streetValues1(0).Symbols(0))
                SymbolDisplayerInterstate.Symbols.Add(streetValues2(0).Symbols(0))

                SymbolDisplayerHighway.Symbols.Add(streetValues(1).Symbols(0))
                SymbolDisplayerHighway.Symbols.Add(streetValues1(1).Symbols(0))

                SymbolDisplayerCountyRoad.Symbols.Add(streetValues(4).Symbols(0))
                SymbolDisplayerCountyRoad.Symbols.Add(streetValues1(4).Symbols(0))


                ' Below 3.5 miles the streets layer uses only this band. It adds codes A41, A63
                ' and A64, which the outer band never draws.
                Dim labelThreshold As New Threshold(3.5, 0)
                ' Despite the name, this holds line symbols keyed on "cfcc". It is the black
                ' 5-pixel backing pass, and pen1 is shared by all seven codes.
                Dim LabelSymbols As New SymbolValueCollection

                Dim pen1 As New Pen(Color.Black, 5)
                pen1.EndCap = Drawing.Drawing2D.LineCap.Round
                pen1.StartCap = Drawing.Drawing2D.LineCap.Round
                LabelSymbols.Add(New SymbolValueRenderer.Value("A35", New LineSymbol(pen1)))
                LabelSymbols.Add(New SymbolValueRenderer.Value("A31", New LineSymbol(pen1)))
                LabelSymbols.Add(New SymbolValueRenderer.Value("A41", New LineSymbol(pen1)))
                LabelSymbols.Add(New SymbolValueRenderer.Value("A51", New LineSymbol(pen1)))
                LabelSymbols.Add(New SymbolValueRenderer.Value("A74", New LineSymbol(pen1)))
                LabelSymbols.Add(New SymbolValueRenderer.Value("A63", New LineSymbol(pen1)))
                LabelSymbols.Add(New SymbolValueRenderer.Value("A64", New LineSymbol(pen1)))
                Dim LabelBackValueRenderer As New SymbolValueRenderer("cfcc", LabelSymbols)

                Dim labelSymbols1 As New SymbolValueCollection
                Dim pen6 As New Pen(Color.WhiteSmoke, 3)
                pen6.EndCap = Drawing.Drawing2D.LineCap.Round
                pen6.StartCap = Drawing.Drawing2D.LineCap.Round
                Dim pen5 As New Pen(Color.Green, 3)
                pen5.EndCap = Drawing.Drawing2D.LineCap.Round
                pen5.StartCap = Drawing.Drawing2D.LineCap.Round
                Dim pen4 As New Pen(Color.LightPink, 3)
                pen4.EndCap = Drawing.Drawing2D.LineCap.Round
                pen4.StartCap = Drawing.Drawing2D.LineCap.Round
                labelSymbols1.Add(New SymbolValueRenderer.Value("A35", New LineSymbol(pen5)))
                labelSymbols1.Add(New SymbolValueRenderer.Value("A31", New LineSymbol(pen4)))
                labelSymbols1.Add(New SymbolValueRenderer.Value("A41", New LineSymbol(pen6)))

                Dim labelFrontValueRenderer As New SymbolValueRenderer("cfcc", labelSymbols1)

                Dim streetValues3 As New SymbolValueCollection
                Dim pen2 As New Pen(Color.Black, 10)
                pen2.EndCap = Drawing.Drawing2D.LineCap.Round
                pen2.StartCap = Drawing.Drawing2D.LineCap.Round
                Dim pen3 As New Pen(Color.Black, 6)
                pen3.EndCap = Drawing.Drawing2D.LineCap.Round
                pen3.StartCap = Drawing.Drawing2D.LineCap.Round
                streetValues3.Add(New SymbolValueRenderer.Value("A11", New LineSymbol(pen2)))
                streetValues3.Add(New SymbolValueRenderer.Value("A25", New LineSymbol(pen3)))
                streetValues3.Add(New SymbolValueRenderer.Value("A21", New LineSymbol(pen3)))
                Dim streetValuesRenderer As New SymbolValueRenderer("cfcc", streetValues3)

                Dim streetValues4 As New SymbolValueCollection
                Dim pen7 As New Pen(Color.DarkGreen, 8)
                pen7.EndCap = Drawing.Drawing2D.LineCap.Round
                pen7.StartCap = Drawing.Drawing2D.LineCap.Round
                Dim pen8 As New Pen(Color.Green, 4)
                pen8.EndCap = Drawing.Drawing2D.LineCap.Round
                pen8.StartCap = Drawing.Drawing2D.LineCap.Round
                streetValues4.Add(New SymbolValueRenderer.Value("A11", New LineSymbol(pen7)))
                streetValues4.Add(New SymbolValueRenderer.Value("A25", New LineSymbol(pen8)))
                streetValues4.Add(New SymbolValueRenderer.Value("A21", New LineSymbol(pen8)))
                streetValues4.Add(New SymbolValueRenderer.Value("A63", New LineSymbol(New Pen(Color.LightGreen, 3))))
                streetValues4.Add(New SymbolValueRenderer.Value("A64", New LineSymbol(New Pen(Color.LightBlue, 3))))
                Dim streetValuesRenderer1 As New SymbolValueRenderer("cfcc", streetValues4)

                Dim streetValues5 As New SymbolValueCollection
                streetValues5.Add(New SymbolValueRenderer.Value("A11", New LineSymbol(New Pen(Color.Black))))
                Dim defaultstreetValuesRenderer As New SymbolValueRenderer("cfcc", streetValues5)

                ' This is the only label renderer for streets. It reads the "name" field and
                ' enables StreetEnhanced. The XOffset of 14 shifts the text from the anchor point.
                Dim renderer As New LabelRenderer
                renderer.Active = True
                renderer.TextFieldName = "name"
                renderer.StreetEnhanced = True
                Dim symbol As New TextSymbol
                With symbol
                    .Font = New Drawing.Font("Arial", 9, Drawing.FontStyle.Bold, GraphicsUnit.Point)
                    .Brush = New SolidBrush(Color.Black)
                    .XOffset = 14
                    .YOffset = 0
                End With
                renderer.Symbols.Add(symbol)
                labelThreshold.LabelRenderers.Add(renderer)

                ' Add order here gives two stacked passes: backing, then colored inner lines for
                ' minor codes, then the same black/colored pairs as the outer band for
                ' A11/A25/A21, then the thin A11 line.
                labelThreshold.SymbolRenderers.Add(LabelBackValueRenderer)
                labelThreshold.SymbolRenderers.Add(labelFrontValueRenderer)
                labelThreshold.SymbolRenderers.Add(streetValuesRenderer)
                labelThreshold.SymbolRenderers.Add(streetValuesRenderer1)
                labelThreshold.SymbolRenderers.Add(defaultstreetValuesRenderer)

                Layer.Thresholds.Add(labelThreshold)
                ' Index 2 is A41 in both collections, black 5 under whitesmoke 3.
                SymbolDisplayerStreet.Symbols.Add(LabelSymbols(2).Symbols(0))
                SymbolDisplayerStreet.Symbols.Add(labelSymbols1(2).Symbols(0))

                SymbolDisplayerInterChange.Symbols.Add(LabelSymbols(5).Symbols(0))
                SymbolDisplayerInterChange.Symbols.Add(streetValues4(3).Symbols(0))

                SymbolDisplayerServiceDrive.Symbols.Add(LabelSymbols(6).Symbols(0))
                SymbolDisplayerServiceDrive.Symbols.Add(streetValues4(4).Symbols(0))


            Case "austinrails"
                ' Rails get one dashed dark-green line for the whole 0–100 band. The legend
                ' receives the renderer's own Symbols.
                Dim railsThreshold As New Threshold(100, 0)
                Dim pen As New Pen(Color.DarkGreen, 2)
                pen.DashStyle = Drawing.Drawing2D.DashStyle.Dash
                Dim railsRenderer As New SymbolRenderer(New LineSymbol(pen))
                railsThreshold.SymbolRenderers.Add(railsRenderer)
                Layer.Thresholds.Add(railsThreshold)
                SymbolDisplayerRailRoad.Symbols = railsRenderer.Symbols

            Case "austinpoints"
                Dim pointsThreshold As New Threshold(100, 3.5)
                ' Keys are values of the "type" field. The legend lines read indexes 0–2, so they
                ' must stay in step with retail, apartments, other.
                Dim pointsValues As New SymbolValueCollection  'Sets of rules defined for a threshold
                Dim point8ptred As New PointSymbol(PointStyleEnum.Bitmap)
                point8ptred.BitMap = New Bitmap("../sampledata/Textures/greendot.gif")
                Dim point12ptred As New PointSymbol(PointStyleEnum.Bitmap)
                point12ptred.BitMap = New Bitmap("../sampledata/Textures/save.gif")
                Dim pointx As New PointSymbol(PointStyleEnum.Bitmap)
                pointx.BitMap = New Bitmap("../sampledata/Textures/greenstar.gif")
                pointsValues.Add(New SymbolValueRenderer.Value("retail", point8ptred))
                SymbolDisplayerRetail.Symbols = pointsValues(0).Symbols
                pointsValues.Add(New SymbolValueRenderer.Value("apartments", point12ptred))
                SymbolDisplayerApartment.Symbols = pointsValues(1).Symbols
                pointsValues.Add(New SymbolValueRenderer.Value("other", pointx))
                SymbolDisplayerOther.Symbols = pointsValues(2).Symbols
                Dim pointsValuesRenderer As New SymbolValueRenderer("type", pointsValues)
                pointsThreshold.SymbolRenderers.Add(pointsValuesRenderer) ' assign a renderer to a threshold
                Layer.Thresholds.Add(pointsThreshold)
                ' The y offset of -16 shifts the name label away from the icon's anchor point.
                pointsThreshold.LabelRenderers.Add(New LabelRenderer("Name", New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), 0, -16)))

                Dim labelThreshold As New Threshold(3.5, 0)
                Dim labelSymbols As New TextSymbolCollection
                labelSymbols.Add(New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Drawing.Color.Black), 0, -16))
                labelSymbols.Add(New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Drawing.Color.DarkGreen), -1, -17))
                labelThreshold.LabelRenderers.Add(New LabelRenderer("Name", labelSymbols))
                ' The close-in band reuses pointsValuesRenderer, so icons keep drawing below 3.5
                ' miles. The two label symbols are offset one pixel apart, (0, -16) and (-1, -17).
                labelThreshold.SymbolRenderers.Add(pointsValuesRenderer)

                Layer.Thresholds.Add(labelThreshold)

        End Select
        ' Adding happens after styling, so the layer enters Map1.Layers fully configured and at
        ' the index set by call order.
        Map1.Layers.Add(Layer) 'attach the layer to the map
    End Sub

    ''' <summary>
    ''' The legend rows toggled here cover only codes styled in the 3.5–0 streets band. The width
    ''' test uses the same 3.5 miles, so the rows appear only when those features can be drawn.
    ''' Example: a view 2 miles wide shows them, 10 miles hides them, and exactly 3.5 shows them.
    ''' </summary>
    Private Sub Map1_MapNewScaleFactor(ByVal Extent As MapSuite.Geometry.RectangleR, ByVal MapWidth As Integer, ByVal MapHeight As Integer, ByVal MapUnit As MapSuite.Geometry.MapLengthUnits) Handles Map1.MapNewScaleFactor
        If Extent.Width(Map1.MapUnit, Geometry.MapLengthUnits.Miles) <= 3.5 Then
            SymbolDisplayerStreet.Visible = True
            SymbolDisplayerInterChange.Visible = True
            SymbolDisplayerServiceDrive.Visible = True
            lblStreet.Visible = True
            lblInterchange.Visible = True
            lblServiceDrive.Visible = True
        Else
            SymbolDisplayerStreet.Visible = False
            SymbolDisplayerInterChange.Visible = False
            SymbolDisplayerServiceDrive.Visible = False
            lblStreet.Visible = False
            lblInterchange.Visible = False
            lblServiceDrive.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each move writes three panels: degrees-minutes-seconds of the world point, the raw world
    ''' X/Y, and the pixel position.
    ''' </summary>
    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim _Coordinate As Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(_Coordinate)
        StatusBar1.Panels(1).Text = "X: " & _Coordinate.X & "  " & "Y: " & _Coordinate.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  " & "Y: " & e.Y
    End Sub

    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        ' Shapes are checked in a fixed order (polygon, rectangle, ellipse, circle, line), and
        ' only the first with a positive size updates panel 3. If none qualifies, the panel keeps
        ' its old text.
        If Map1.TrackPolygon.Area(Geometry.MapAreaUnits.SquareMiles) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area(Geometry.MapAreaUnits.SquareMeters) > 0 And Not (Map1.TrackRectangle.ZoomTool) Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area(Geometry.MapAreaUnits.SquareMeters) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area(Geometry.MapAreaUnits.SquareMeters) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length(Geometry.MapLengthUnits.Kilometers) > 0 Then
            ' The test is in kilometers and the display is in miles, with both the running total
            ' and the last segment rounded to two decimals.
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(Geometry.MapLengthUnits.Miles), 2) & " mi" & "   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(Geometry.MapLengthUnits.Miles), 2) & " mi"
        End If
    End Sub

    ''' <summary>
    ''' Cases match on each button's Text, so renaming a toolbar caption disables its case without
    ''' an error.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Dim Rectangle As Geometry.RectangleR
        Select Case e.Button.Text
            ' Only ZIT and PAN change Map1.Mode and stay pushed. Other buttons act once and leave
            ' the current mode as it was.
            Case "ZIT"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.TrackZoomIn
            Case "ZI"
                Map1.ZoomIn(40)
            Case "ZO"
                Map1.ZoomOut(40)
            Case "FE"
                ' Repeats the Load handler's opening-view steps, so it also depends on index 3
                ' being the streets layer.
                Rectangle = CType(Map1.Layers(3).Extent, Geometry.RectangleR)
                Rectangle.ScaleDown(20)
                Map1.CurrentExtent = Rectangle
            Case "TE"
                Map1.ToggleMapExtents()
            Case "PE"
                Map1.GetPreviousExtent()
            Case "PAN"
                e.Button.Pushed = True
                Map1.Mode = Winforms.ModeType.Pan
            Case "P Left"
                Map1.Pan(PanDirection.Left, 20)
            Case "P Right"
                Map1.Pan(PanDirection.Right, 20)
            Case "P Up"
                Map1.Pan(PanDirection.Up, 20)
            Case "P Down"
                Map1.Pan(PanDirection.Down, 20)
            Case "Print"
                Dim dialog As New System.Windows.Forms.PrintPreviewDialog
                ' Landscape is set on the map's own PrintDocument before it goes to the preview.
                ' ShowDialog is modal, so Dispose runs only after the preview closes.
                Map1.PrintDocument.DefaultPageSettings.Landscape = True
                dialog.Document = Map1.PrintDocument
                dialog.ShowDialog()
                dialog.Dispose()

        End Select

        ' After any click, every other button's Pushed state is cleared, so at most one button
        ' appears pressed. This includes clicks on non-mode buttons such as ZI or Print.
        Dim btn As ToolBarButton
        For Each btn In ToolBar1.Buttons
            If btn IsNot e.Button Then
                btn.Pushed = False
            End If
        Next
    End Sub
End Class
