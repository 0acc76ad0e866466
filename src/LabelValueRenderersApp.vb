' Shows a Windows Forms map of Europe with country areas and cities. Cities are drawn as gradient
' circles sized by population class and labelled according to their capital flag, over two zoom
' ranges that meet at 2500 km. Load builds both layers through PrepareLayer and then frames the
' city extent. Five custom point symbols raise CustomDraw events, and all five route to one
' drawing routine with a rising size. The same symbol and text-symbol objects are also handed to
' legend displayers, so the legend and the map match. Scale changes toggle a legend row, mouse
' moves fill the status bar, and toolbar clicks switch modes or move the extent.
Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms
Imports System.Drawing

Public Class LabelValueRenderersApp

#Region "Variables"

    ''' <summary>
    ''' One custom-style symbol per population class; WithEvents lets the CustomDraw handlers below
    ''' paint them at 10, 12, 14, 16 and 18 pixels.
    ''' </summary>
    Private WithEvents mCustomPointSymbol1 As New PointSymbol(PointStyleEnum.Custom)
    Private WithEvents mCustomPointSymbol2 As New PointSymbol(PointStyleEnum.Custom)
    Private WithEvents mCustomPointSymbol3 As New PointSymbol(PointStyleEnum.Custom)
    Private WithEvents mCustomPointSymbol4 As New PointSymbol(PointStyleEnum.Custom)
    Private WithEvents mCustomPointSymbol5 As New PointSymbol(PointStyleEnum.Custom)


#End Region

#Region "Events"
    Private Sub LabelValueRenderersApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Overrides the designer's Millimeters; the km conversion in Map1_MapNewScaleFactor and the
        ' DMS text in Map1_MouseMove assume decimal degrees.
        Map1.MapUnit = Geometry.MapLengthUnits.Decimaldegrees
        ' Each call appends to Map1.Layers, so countries take the earlier index and cities the
        ' next.
        PrepareLayer(New Layer("..\sampledata\europe\europecountries.shp"))
        PrepareLayer(New Layer("..\sampledata\europe\europecities.shp"))
        Dim mEuroExtent As RectangleR = Map1.Layers(1).Extent
        ' The extent of Layers(1) is enlarged by ScaleUp(4) before it becomes the current extent;
        ' the FE toolbar case repeats these steps.
        mEuroExtent.ScaleUp(4)
        Map1.CurrentExtent = mEuroExtent
        Map1.Refresh()
    End Sub

    ''' <summary>
    ''' Attaches thresholds chosen by ShapeName, then adds the layer to the map whatever its name.
    ''' </summary>
    Private Sub PrepareLayer(ByVal Layer As Layer)
        Layer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Kilometers
        ' Any other shape name gets no thresholds but is still added below.
        Select Case Layer.ShapeName
            Case "europecountries"
                ' Countries get a black outline and a light green fill while the view is anywhere
                ' up to 10000 km wide.
                Dim mCountryThreshold As New Threshold(10000, 0)
                Dim mCountrySymbolRenderer As New SymbolRenderer(New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightGreen)))
                mCountryThreshold.SymbolRenderers.Add(mCountrySymbolRenderer)
                Layer.Thresholds.Add(mCountryThreshold)
            Case "europecities"
                ' From 2500 to 10000 km, cities get class-break symbols and only capital labels.
                Dim mCityThreshold As New Threshold(10000, 2500)
                Dim mSymbolClassBreakCollection As New SymbolClassBreakCollection

                ' Breaks are added in rising order. Each break's BelowBreakSymbols goes to a
                ' legend displayer, so the legend shows the very symbol object the map draws.
                mSymbolClassBreakCollection.Add(New SymbolClassBreakRenderer.ClassBreak(500000, mCustomPointSymbol1))
                SymbolDisplayer1.Symbols = mSymbolClassBreakCollection(0).BelowBreakSymbols

                mSymbolClassBreakCollection.Add(New SymbolClassBreakRenderer.ClassBreak(1000000, mCustomPointSymbol2))
                SymbolDisplayer2.Symbols = mSymbolClassBreakCollection(1).BelowBreakSymbols


                mSymbolClassBreakCollection.Add(New SymbolClassBreakRenderer.ClassBreak(2000000, mCustomPointSymbol3))

                SymbolDisplayer3.Symbols = mSymbolClassBreakCollection(2).BelowBreakSymbols

                ' The cap at 5000000 carries both BelowBreakSymbols and AboveBreakSymbols, feeding
                ' the fourth and fifth legend rows.
                Dim mClassBreakCap As New SymbolClassBreakRenderer.ClassBreakCap(5000000, mCustomPointSymbol5, mCustomPointSymbol4)
                mSymbolClassBreakCollection.Add(mClassBreakCap)

                SymbolDisplayer4.Symbols = mClassBreakCap.BelowBreakSymbols
                SymbolDisplayer5.Symbols = mClassBreakCap.AboveBreakSymbols

                ' The class breaks are matched against each city's population field.
                Dim mSymbolClassBreakRenderer As New SymbolClassBreakRenderer("population", mSymbolClassBreakCollection)

                mCityThreshold.SymbolRenderers.Add(mSymbolClassBreakRenderer)


                Dim mMillionPlusLabelValues As New LabelValueCollection
                ' Only the "Y" value is listed, so in the wide range only cities whose Capital
                ' field is "Y" are labelled, taking text from Name in 12 pt bold.
                mMillionPlusLabelValues.Add(New LabelValueRenderer.LabelValue("Y", New TextSymbol(New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.Black), 0, -18)))
                Dim mMillionPlusLabels As New LabelValueRenderer("Capital", "Name", mMillionPlusLabelValues)
                mCityThreshold.LabelRenderers.Add(mMillionPlusLabels)

                ' mCityThreshold's lower bound is the upper bound here, so both zoom ranges share 2500
                ' km. The same class-break renderer is reused so marks stay identical across the
                ' switch.
                Dim mLessThanAMillionThreshold As New Threshold(2500, 0)

                mLessThanAMillionThreshold.SymbolRenderers.Add(mSymbolClassBreakRenderer)
                Dim mLessThanAMillionLabelValues As New LabelValueCollection


                ' This is the same capital style as in mMillionPlusLabelValues, so capital labels do not
                ' change at 2500 km.
                mLessThanAMillionLabelValues.Add(New LabelValueRenderer.LabelValue("Y", New TextSymbol(New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.Black), 0, -18)))
                ' "N" cities get smaller 8 pt labels, and only in the narrow range below 2500 km.
                mLessThanAMillionLabelValues.Add(New LabelValueRenderer.LabelValue("N", New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), 0, -15)))
                Dim mLessThanAMillionLabel As New LabelValueRenderer("Capital", "Name", mLessThanAMillionLabelValues)
                mLessThanAMillionThreshold.LabelRenderers.Add(mLessThanAMillionLabel)

                ' Index 0 is the "Y" entry and index 1 the "N" entry; the legend shares their
                ' TextSymbols and shows sample names.
                SymbolDisplayerCapital.TextSymbols = mLessThanAMillionLabelValues(0).TextSymbols
                SymbolDisplayerCapital.Text = "Madrid"
                SymbolDisplayerOtherCity.TextSymbols = mLessThanAMillionLabelValues(1).TextSymbols
                SymbolDisplayerOtherCity.Text = "Barcelona"


                ' Both thresholds sit on the same layer, and the current view width decides which
                ' one applies.
                Layer.Thresholds.Add(mCityThreshold)
                Layer.Thresholds.Add(mLessThanAMillionThreshold)


        End Select
        Map1.Layers.Add(Layer)
    End Sub
    ''' <summary>
    ''' The legend's Other City row follows the 2500 km bound of mLessThanAMillionThreshold; change
    ''' both together.
    ''' </summary>
    Private Sub Map1_MapNewScaleFactor(ByVal Extent As Geometry.RectangleR, ByVal MapWidth As Integer, ByVal MapHeight As Integer, ByVal MapUnit As Geometry.MapLengthUnits) Handles Map1.MapNewScaleFactor
        'When the extents of the visible map area are at least 2500 KM from one side to the other it will hide the Other Cities in the legend
        If Extent.Width(Map1.MapUnit, Geometry.MapLengthUnits.Kilometers) < 2500 Then
            ' At a view 2000 km wide the row shows, and at 3000 km it hides, matching the range
            ' where "N" labels are drawn.
            SymbolDisplayerOtherCity.Visible = True
            lblOtherCity.Visible = True
        Else
            SymbolDisplayerOtherCity.Visible = False
            lblOtherCity.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each handler forwards to the shared routine with its own diameter, so larger population
    ''' classes get larger circles.
    ''' </summary>
    Private Sub mCustomPointSymbol1_CustomDraw(ByVal g As System.Drawing.Graphics, ByVal PointF As System.Drawing.PointF, ByVal PointSymbol As PointSymbol) Handles mCustomPointSymbol1.CustomDraw
        DrawCustomPointSymbol(g, PointF, 10)
    End Sub

    Private Sub mCustomPointSymbol2_CustomDraw(ByVal g As System.Drawing.Graphics, ByVal PointF As System.Drawing.PointF, ByVal PointSymbol As PointSymbol) Handles mCustomPointSymbol2.CustomDraw
        DrawCustomPointSymbol(g, PointF, 12)
    End Sub

    Private Sub mCustomPointSymbol3_CustomDraw(ByVal g As System.Drawing.Graphics, ByVal PointF As System.Drawing.PointF, ByVal PointSymbol As PointSymbol) Handles mCustomPointSymbol3.CustomDraw
        DrawCustomPointSymbol(g, PointF, 14)
    End Sub
    Private Sub mCustomPointSymbol4_CustomDraw(ByVal g As System.Drawing.Graphics, ByVal PointF As System.Drawing.PointF, ByVal PointSymbol As PointSymbol) Handles mCustomPointSymbol4.CustomDraw
        DrawCustomPointSymbol(g, PointF, 16)
    End Sub
    Private Sub mCustomPointSymbol5_CustomDraw(ByVal g As System.Drawing.Graphics, ByVal PointF As System.Drawing.PointF, ByVal PointSymbol As PointSymbol) Handles mCustomPointSymbol5.CustomDraw
        DrawCustomPointSymbol(g, PointF, 18)
    End Sub
    ''' <summary>
    ''' Builds a circle of diameter Size centred on PointF. Rectangle takes integers, so the
    ''' centre-minus-half values are rounded. For example, point (100.4, 50.6) with Size 10 gives X
    ''' 95 and Y 46.
    ''' </summary>
    Private Sub DrawCustomPointSymbol(ByVal g As Graphics, ByVal PointF As PointF, ByVal Size As Single)
        Dim mGraphicsPath As New System.Drawing.Drawing2D.GraphicsPath
        Dim mRectangle As New Rectangle(PointF.X - (Size / 2), PointF.Y - (Size / 2), Size, Size)
        mGraphicsPath.AddEllipse(mRectangle)


        ' The brush fades from an orange centre to a red rim; FocusScales of 0.1 keeps a small
        ' solid orange core.
        Dim pthGrBrush As New System.Drawing.Drawing2D.PathGradientBrush(mGraphicsPath.PathPoints)
        Dim colors() As Color = {Color.Red}
        pthGrBrush.CenterColor = Color.Orange
        pthGrBrush.SurroundColors = colors
        pthGrBrush.FocusScales = New PointF(0.1, 0.1)
        g.FillEllipse(pthGrBrush, mRectangle)
        ' The brush and path are released on every call, since this runs once per drawn city.
        pthGrBrush.Dispose()
        mGraphicsPath.Dispose()
    End Sub
    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' The pixel position becomes a world point. Panel 0 shows it in degrees, minutes and
        ' seconds, panel 1 as raw world X and Y, and panel 2 as screen pixels.
        Dim mClickPoint As Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels.Item(0).Text = Geometry.DecimalDegrees.DecimalDegreesToDMS(mClickPoint)
        StatusBar1.Panels.Item(1).Text = "X: " & mClickPoint.X & "  Y: " & mClickPoint.Y
        StatusBar1.Panels.Item(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

#Region "ToolBar"

    ''' <summary>
    ''' Buttons are told apart by their Text. ZIT and PAN switch Map1.Mode and stay pushed. ZI and
    ''' ZO act at once with 40, and the four pans use 20.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case e.Button.Text

            Case "ZIT"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackZoomIn
            Case "ZI"
                Map1.ZoomIn(40)
            Case "ZO"
                Map1.ZoomOut(40)
            Case "FE"
                ' Keep this in step with the start-up extent set in Load.
                Dim mEuroExtent As RectangleR = Map1.Layers(1).Extent
                mEuroExtent.ScaleUp(4)
                Map1.CurrentExtent = mEuroExtent
            ' TE toggles the map extents and PE returns to the previous extent.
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
        ' Every button except the one clicked is released. Clicking ZI or a pan therefore clears
        ' the pushed look of a mode button, but Map1.Mode is left as it was.
        Dim mButton As ToolBarButton
        For Each mButton In ToolBar1.Buttons
            If mButton Is e.Button = False Then
                mButton.Pushed = False
            End If
        Next
    End Sub

#End Region

#End Region

End Class
