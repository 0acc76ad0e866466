' Loads a census-tract shapefile and shades each tract by its "perchisp01" value through a
' class-break renderer, showing each break's symbol in a legend swatch. The load handler builds
' the breaks in ascending order, hangs the renderer on a threshold, adds that threshold to the
' layer, and then adds the layer to the map. While the mouse moves over the map, the status bar
' shows the cursor's position in degrees-minutes-seconds, in world coordinates and in pixels.
' Toolbar clicks either run one-off zoom and pan commands or switch the map into an interactive
' mode.
Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms

Partial Public Class ClassBreakRenderersApp
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

#Region "#Complementary Methods"

    ''' <summary>
    ''' Rendering setup runs once, when the form loads, and ends with a refresh so the new layer is
    ''' drawn.
    ''' </summary>
    Private Sub ClassBreakRenderersApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Map1.MapUnit = MapLengthUnits.DecimalDegrees

        Dim CustomLayer As New Layer("..\sampledata\usa\austin\austintracts.shp")
        ' Threshold extents are read in kilometers; the map unit is the data's decimal degrees.
        CustomLayer.ThresholdExtentsUnit = MapLengthUnits.Kilometers

        Dim th As New Threshold(10000, 0)
        Dim symbolClassBreaks As New SymbolClassBreakCollection()

        symbolClassBreaks.Add(New SymbolClassBreakRenderer.ClassBreak(15.0, _
            New AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black), _
                New System.Drawing.SolidBrush(System.Drawing.Color.LightGoldenrodYellow))))
        ' Each swatch reads the break by its index right after that break is added, so the
        ' swatches stay correct only while the Add calls keep this order.
        Me.SymbolDisplayer1.Symbols = symbolClassBreaks(0).BelowBreakSymbols
        symbolClassBreaks.Add(New SymbolClassBreakRenderer.ClassBreak(30.0, _
            New AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black), _
                New System.Drawing.SolidBrush(System.Drawing.Color.LightGreen))))
        Me.SymbolDisplayer2.Symbols = symbolClassBreaks(1).BelowBreakSymbols
        symbolClassBreaks.Add(New SymbolClassBreakRenderer.ClassBreak(45.0, _
            New AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black), _
                New System.Drawing.SolidBrush(System.Drawing.Color.LimeGreen))))
        Me.SymbolDisplayer3.Symbols = symbolClassBreaks(2).BelowBreakSymbols
        Dim sbc As New SymbolClassBreakRenderer.ClassBreakCap(60.0, _
            New AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black), _
                New System.Drawing.SolidBrush(System.Drawing.Color.DarkGreen)), _
            New AreaSymbol(New System.Drawing.Pen(System.Drawing.Color.Black), _
                New System.Drawing.SolidBrush(System.Drawing.Color.Green)))
        ' The fourth legend swatch takes the cap's BelowBreakSymbols, the range just below 60.
        Me.SymbolDisplayer4.Symbols = sbc.BelowBreakSymbols
        Me.SymbolDisplayer5.Symbols = sbc.AboveBreakSymbols

        ' The cap goes in last, after the 15, 30 and 45 breaks, so the collection stays sorted by
        ' break value. Its above-break symbol is the only symbol set for values over 60.
        symbolClassBreaks.Add(sbc)

        ' The renderer picks a break by the tract's "perchisp01" attribute.
        Dim renderer As New SymbolClassBreakRenderer("perchisp01", symbolClassBreaks)

        th.SymbolRenderers.Add(renderer)
        CustomLayer.Thresholds.Add(th)

        Map1.Layers.Add(CustomLayer)
        Map1.Refresh()
    End Sub

#End Region


#Region "#Status Bar"

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim p As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        ' One world point fills two panels, one as degrees-minutes-seconds and one as raw X and Y.
        ' The third panel shows the unconverted pixel position.
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(p)
        StatusBar1.Panels(1).Text = "X: " & p.X & "  Y: " & p.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

#End Region

#Region "#ToolBar"

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by their caption text, so renaming a button's Text silently disables
        ' it.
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

        ' Every button except the clicked one is released. This means at most one mode button,
        ' Zoom In Track or Pan, stays pushed.
        For Each button As ToolBarButton In ToolBar1.Buttons
            If button IsNot e.Button Then
                button.Pushed = False
            End If
        Next
    End Sub

#End Region

End Class
