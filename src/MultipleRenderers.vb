' Shows one census tract shapefile on a map, shaded by either owner or renter percentage, with
' optional count labels and a matching legend. PrepareLayer builds every renderer once and keeps
' them in fields. The radio button and checkbox handlers later swap those stored renderers in and
' out of the first threshold of the first layer. Those handlers rely on PrepareLayer having added
' that threshold, which only happens when the shapefile name matched. Mouse moves report the
' cursor position, and toolbar clicks are turned into zoom and pan commands by button caption.
Imports System.Windows.Forms
Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms

Public Class MultipleRenderers
    ''' <summary>
    ''' Built once in PrepareLayer and reused on every toggle, so the handlers never rebuild
    ''' renderers.
    ''' </summary>
    Private mClassBreakRendererOwner As SymbolClassBreakRenderer
    Private mClassBreakRendererRenter As SymbolClassBreakRenderer
    Private mLabelRendererRentedUnits As LabelRenderer
    Private mLabelRendererOwnedUnits As LabelRenderer
    Private mLabelRendererTotalUnits As LabelRenderer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The shapefile path is relative, so it is resolved against the process working directory.
    ''' </summary>
    Private Sub MultipleRenderersApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Map1.MapUnit = MapLengthUnits.Feet

        PrepareLayer(New Layer("..\sampledata\usa\austin\austintracts.shp"))

        Map1.Refresh()
    End Sub

    Private Sub PrepareLayer(ByVal Layer As Layer)
        ' The Threshold numbers set up below are interpreted in miles, while the map itself
        ' measures in feet.
        Layer.ThresholdExtentsUnit = MapLengthUnits.Miles

        ' Only a layer named "austintracts" gets a threshold and renderers; any other layer is
        ' still added, but with no threshold for the handlers to use.
        Select Case Layer.ShapeName 'We check the shapefile name and apply threholds and renderers
            Case "austintracts"
                Dim threshold As New Threshold(10000, 0)
                Dim classBreaks As New SymbolClassBreakCollection

                ' Breaks are added in ascending order (20, 40, 60, then the cap at 80). Each
                ' legend displayer is handed the same symbol collection as its break, so the
                ' legend matches the map colours.
                classBreaks.Add(New SymbolClassBreakRenderer.ClassBreak(20, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightGoldenrodYellow))))
                SymbolDisplayer1.Symbols = classBreaks.Item(0).BelowBreakSymbols
                classBreaks.Add(New SymbolClassBreakRenderer.ClassBreak(40, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightGreen))))
                SymbolDisplayer2.Symbols = classBreaks.Item(1).BelowBreakSymbols
                classBreaks.Add(New SymbolClassBreakRenderer.ClassBreak(60, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LimeGreen))))
                SymbolDisplayer3.Symbols = classBreaks.Item(2).BelowBreakSymbols
                ' The cap is the only break given two symbol sets, one below and one above its
                ' value, which is why it feeds two legend swatches.
                Dim classBreakCap As New SymbolClassBreakRenderer.ClassBreakCap(80, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.DarkGreen)), New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.Green)))
                SymbolDisplayer4.Symbols = classBreakCap.BelowBreakSymbols
                SymbolDisplayer5.Symbols = classBreakCap.AboveBreakSymbols
                classBreaks.Add(classBreakCap)
                ' Both renderers use the one break collection and differ only in the attribute
                ' column they read.
                mClassBreakRendererOwner = New SymbolClassBreakRenderer("owner_per", classBreaks)
                mClassBreakRendererRenter = New SymbolClassBreakRenderer("renter_per", classBreaks)
                mLabelRendererOwnedUnits = New LabelRenderer("owner_occ", New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Navy)))

                ' The legend shows fixed sample text rather than a value from the data. Its offset
                ' of -15 is separate from the -10 used by the map's total label.
                SymbolDisplayerPartialUnits.TextSymbols.Add(New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Navy), 0, -15))
                SymbolDisplayerPartialUnits.Text = "452"

                mLabelRendererRentedUnits = New LabelRenderer("renter_occ", New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Navy)))

                mLabelRendererTotalUnits = New LabelRenderer("hse_units", New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), 0, -10))

                SymbolDisplayerTotalUnits.TextSymbols.Add(New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), 0, -15))
                SymbolDisplayerTotalUnits.Text = "1458"

                ' At startup only the owner shading is attached and no labels are shown.
                threshold.SymbolRenderers.Add(mClassBreakRendererOwner)
                Layer.Thresholds.Add(threshold)
        End Select

        Map1.Layers.Add(Layer)
    End Sub


    ''' <summary>
    ''' Handles both radio buttons, so a single switch fires this twice (one button unchecking, the
    ''' other checking). Clearing both renderer lists first means each run rebuilds the same state,
    ''' so renderers are never added twice. The total units label is always added together with the
    ''' matching partial label.
    ''' </summary>
    Private Sub RadioBtnRenter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioBtnOwner.CheckedChanged, RadioBtnRenter.CheckedChanged
        If Map1.Layers.Count > 0 Then
            Map1.Layers(0).Thresholds(0).SymbolRenderers.Clear()
            Map1.Layers(0).Thresholds(0).LabelRenderers.Clear()
            If radioBtnOwner.Checked = True Then
                Map1.Layers(0).Thresholds(0).SymbolRenderers.Add(mClassBreakRendererOwner)
                If CheckBoxNumbers.Checked = True Then
                    Map1.Layers(0).Thresholds(0).LabelRenderers.Add(mLabelRendererOwnedUnits)
                    Map1.Layers(0).Thresholds(0).LabelRenderers.Add(mLabelRendererTotalUnits)
                End If
                GroupBoxLegend.Text = "% of Owned Units"
                lblPartialUnits.Text = "Number of Owned Units"
            End If
            If RadioBtnRenter.Checked = True Then
                Map1.Layers(0).Thresholds(0).SymbolRenderers.Add(mClassBreakRendererRenter)
                If CheckBoxNumbers.Checked = True Then
                    Map1.Layers(0).Thresholds(0).LabelRenderers.Add(mLabelRendererRentedUnits)
                    Map1.Layers(0).Thresholds(0).LabelRenderers.Add(mLabelRendererTotalUnits)
                End If
                GroupBoxLegend.Text = "% of Rented Units"
                lblPartialUnits.Text = "Number of Rented Units"
            End If
            Map1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Checking adds labels without clearing first, and unchecking clears them all. This avoids
    ''' duplicates only because the checkbox alternates between the two states. The legend controls
    ''' are shown and hidden together with the labels.
    ''' </summary>
    Private Sub CheckBoxNumbers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxNumbers.CheckedChanged

        If CheckBoxNumbers.Checked = True Then
            If radioBtnOwner.Checked = True Then
                Map1.Layers.Item(0).Thresholds(0).LabelRenderers.Add(mLabelRendererOwnedUnits)
            Else
                Map1.Layers.Item(0).Thresholds(0).LabelRenderers.Add(mLabelRendererRentedUnits)
            End If
            Map1.Layers.Item(0).Thresholds(0).LabelRenderers.Add(mLabelRendererTotalUnits)
            lblPartialUnits.Visible = True
            lblTotalUnits.Visible = True
            SymbolDisplayerTotalUnits.Visible = True
            SymbolDisplayerPartialUnits.Visible = True
        Else
            Map1.Layers.Item(0).Thresholds(0).LabelRenderers.Clear()
            lblPartialUnits.Visible = False
            lblTotalUnits.Visible = False
            SymbolDisplayerTotalUnits.Visible = False
            SymbolDisplayerPartialUnits.Visible = False
        End If

        Map1.Refresh()
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' Panel 0 shows the world position in degrees, minutes and seconds, panel 1 shows the raw
        ' world X/Y, and panel 2 shows the pixel position.
        Dim currentPosition As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels.Item(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(currentPosition)
        StatusBar1.Panels.Item(1).Text = "X: " & currentPosition.X & "  Y: " & currentPosition.Y
        StatusBar1.Panels.Item(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Commands are chosen by button caption, so renaming a button silently disables its
        ' command. Only "ZIT" and "PAN" switch the map mode and stay pushed; the rest are one-shot
        ' actions.
        Select Case (e.Button.Text)
            Case "ZIT"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn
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
                Map1.Mode = MapSuite.Winforms.ModeType.Pan
            Case "P Left"
                Map1.Pan(MapSuite.PanDirection.Left, 20)
            Case "P Right"
                Map1.Pan(MapSuite.PanDirection.Right, 20)
            Case "P Up"
                Map1.Pan(MapSuite.PanDirection.Up, 20)
            Case "P Down"
                Map1.Pan(MapSuite.PanDirection.Down, 20)
        End Select
        ' Leaves only the clicked button pushed. A one-shot click therefore also releases a mode
        ' button's pushed look, even though Map1.Mode is not changed.
        For Each btn As ToolBarButton In ToolBar1.Buttons
            If btn IsNot e.Button Then
                btn.Pushed = False
            End If
        Next
    End Sub

End Class
