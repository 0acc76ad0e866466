' Loads three Austin shapefiles into a map, lets the user track a shape on the map, and selects
' the features of one chosen layer that lie within a typed distance of that shape. The load
' handler styles each layer and adds them in a fixed order, and DistanceQuery relies on that order
' because the radio buttons map to layer indices 0, 1 and 2. When tracking finishes, the shape is
' kept in mDistanceBaseShape and a query runs at once. The same shape is redrawn in red after
' every map draw. Toolbar buttons switch the map between navigation and tracking modes.
#Region "Imports statements"

Imports MapSuite
Imports MapSuite.Winforms

#End Region

Partial Public Class DistanceQueriesApp
    Inherits System.Windows.Forms.Form

#Region "Component Designer generated code"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region "Private variables and functions"

    ''' <summary>
    ''' Nothing until the user finishes tracking a shape, so a radio-button query before then passes
    ''' Nothing as the query shape and AfterMapDraw draws nothing.
    ''' </summary>
    Private mDistanceBaseShape As Geometry.BaseShape

#End Region

#Region "Common Functions"

    Private Sub DistanceQueriesApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Initializes the combobox for query units selection
        ComboBoxUnits.SelectedIndex = 4 'setup for miles selection in the combobox

        'Sets the Map internal unit to decimal degrees, the sample data's unit
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees

        ' The call order fixes the layer indices DistanceQuery uses: tracts 0, roads 1, schools 2.
        ' Reordering these lines changes which layer each radio button queries.
        PrepareLayer(New Layer("..\sampledata\usa\austin\austintracts.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\austin\austinroads.shp"))
        PrepareLayer(New Layer("..\sampledata\usa\austin\austinschools.shp"))

        Map1.Refresh()
    End Sub

    ''' <summary>
    ''' The style is picked by ShapeName. A layer matching no case is still added to the map, but
    ''' with no threshold or renderer.
    ''' </summary>
    Private Sub PrepareLayer(ByVal Layer As Layer)
        ' Set before the thresholds are built, so their extent values are read in miles.
        Layer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Miles
        Dim SR As SymbolRenderer
        Dim T As Threshold
        Select Case Layer.ShapeName
            Case "austintracts"
                T = New Threshold(400, 0)
                SR = New SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightSkyBlue)))
                T.SymbolRenderers.Add(SR)
                Layer.Thresholds.Add(T)
                ' The legend control receives the renderer's own Symbols collection, so it shows
                ' the symbol this layer is drawn with.
                SymbolDisplayerTract.Symbols = SR.Symbols

            Case "austinroads"
                T = New Threshold(400, 0)
                SR = New SymbolRenderer(New LineSymbol(New Pen(Color.DarkMagenta, 3)))
                T.SymbolRenderers.Add(SR)
                Layer.Thresholds.Add(T)
                SymbolDisplayerHighway.Symbols = SR.Symbols

            Case "austinschools"
                T = New Threshold(400, 0)
                SR = New SymbolRenderer(New PointSymbol(PointStyleEnum.Square, New Pen(Color.Black, 1), New SolidBrush(Color.FromArgb(50, Color.DarkGreen)), 9))
                T.SymbolRenderers.Add(SR)
                Layer.Thresholds.Add(T)
                SymbolDisplayerSchool.Symbols = SR.Symbols
        End Select

        Map1.Layers.Add(Layer)
    End Sub

    ''' <summary>
    ''' Runs only when the distance box parses as a number; otherwise it returns before clearing the
    ''' old selection.
    ''' </summary>
    Private Sub DistanceQuery()
        Dim LayerIndex As Integer
        Dim CurrentLayer As Layer
        Dim Ids() As Integer

        ' The query waits for a number in the distance box.
        If Not IsNumeric(txtBoxDistance.Text) Then Exit Sub
        ' Earlier selections in every layer are cleared, so only the new result stays highlighted.
        For Each MapLayer As Layer In Map1.Layers
            MapLayer.Deselects()
        Next

        'Determines which layer should be query on
        If RadioButtonTracts.Checked = True Then LayerIndex = 0
        ' When no button is checked, LayerIndex keeps its default of 0, the tracts layer.
        If Me.RadioButtonHighways.Checked = True Then LayerIndex = 1
        If Me.RadioButtonSchools.Checked = True Then LayerIndex = 2
        'Queries the layer
        If Map1.Layers.Count > 0 Then
            ' The Count check only guards against an empty map; indices 1 and 2 need the three
            ' layers added at load.
            CurrentLayer = Map1.Layers(LayerIndex)
            ' The unit is the combo box's list position, so the order of ComboBoxUnits items
            ' decides the unit.
            Ids = CurrentLayer.QueryByDistance(mDistanceBaseShape, _
                                               CDbl(txtBoxDistance.Text), _
                                               ComboBoxUnits.SelectedIndex)
            CurrentLayer.Selects(Ids)

            ' Panel 3 shows the number of matched ids, e.g. 5 schools give "5 austinschools(s)
            ' selected." If Ids is Nothing, the panel keeps its previous text.
            If Ids IsNot Nothing Then StatusBar1.Panels(3).Text = CStr(Ids.GetLength(0)) & " " & CurrentLayer.ShapeName & "(s) selected."

            Map1.Refresh()
        End If
    End Sub

#End Region

#Region "Map Events"

    ''' <summary>
    ''' Draws on top of the layers after each redraw. The TypeOf tests run point, then line, then
    ''' area; a shape of any other type is not drawn.
    ''' </summary>
    Private Sub Map1_AfterMapDraw(ByVal g As Graphics) Handles Map1.AfterMapDraw
        If TypeOf (mDistanceBaseShape) Is MapSuite.Geometry.PointShape Then
            Map1.DrawShape(CType(mDistanceBaseShape, MapSuite.Geometry.BasePointShape), New PointSymbol(PointStyleEnum.Circle, New Pen(Color.Black, 2), New SolidBrush(Color.Red), 12), g)
        ElseIf TypeOf (mDistanceBaseShape) Is MapSuite.Geometry.LineShape Then
            Map1.DrawShape(CType(mDistanceBaseShape, MapSuite.Geometry.BaseLineShape), New LineSymbol(New Pen(Color.Red, 3)), g)
        ElseIf TypeOf (mDistanceBaseShape) Is MapSuite.Geometry.BaseAreaShape Then
            Map1.DrawShape(CType(mDistanceBaseShape, MapSuite.Geometry.BaseAreaShape), New AreaSymbol(New Pen(Color.Red, 3), New SolidBrush(Color.FromArgb(50, 255, 0, 0))), g)
        End If
    End Sub

    ''' <summary>
    ''' Finishing a tracked shape stores it and immediately queries with the current distance, unit
    ''' and layer.
    ''' </summary>
    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        mDistanceBaseShape = Shape
        DistanceQuery()
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' World coordinates come out in decimal degrees because MapUnit was set to that unit at
        ' load.
        Dim MP As Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)

        ' Panels 0 to 2 show degrees-minutes-seconds, world and pixel positions; panel 3 is left
        ' for the query count.
        StatusBar1.Panels(0).Text = Geometry.DecimalDegrees.DecimalDegreesToDMS(MP)
        StatusBar1.Panels(1).Text = "X: " + CStr(MP.X) + "  Y: " + CStr(MP.Y)
        StatusBar1.Panels(2).Text = "X: " + CStr(e.X) + "  Y: " + CStr(e.Y)
    End Sub

#End Region

#Region "Control Events"

    ''' <summary>
    ''' Dispatch matches the button's Text exactly. Mode buttons set Pushed, and MultiPoint and
    ''' MultiLine use the same tracking modes as Point and Line.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim tlbButton As ToolBarButton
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

            Case "Point"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackPoint

            Case "MultiPoint"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackPoint

            Case "Line"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackLine

            Case "MultiLine"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackLine

            Case "Polygon"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackPolygon

            Case "Rectangle"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackRectangle

            Case "Circle"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackCircle

            Case "Ellipse"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackEllipse

        End Select

        ' Every click un-pushes all other buttons. After a one-shot action such as ZI, no button
        ' looks pushed even though Map1.Mode is unchanged.
        For Each tlbButton In ToolBar1.Buttons
            If tlbButton IsNot e.Button Then
                tlbButton.Pushed = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shared by all three radio buttons. CheckedChanged fires for both the newly checked and the
    ''' unchecked button, so one switch can run the query twice.
    ''' </summary>
    Private Sub RadioButtonTracts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonTracts.CheckedChanged, RadioButtonSchools.CheckedChanged, RadioButtonHighways.CheckedChanged
        DistanceQuery()
    End Sub

#End Region

End Class
