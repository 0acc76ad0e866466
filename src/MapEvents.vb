''' <summary>
''' A form that loads three Mexico shapefiles into Map1, styles each by its shape name, and handles
''' map and toolbar events. Toolbar buttons zoom or pan directly, or switch Map1 into a tracking
''' mode. When a tracked area shape is finished, it is stored in one of three fields and the map is
''' refreshed; the draw-event handlers then paint the stored shapes in white over the layers or
''' labels. Mouse moves and live tracking write coordinates and area into status bar panels 0 to 3.
''' </summary>
Public Class MapEvents

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MapEvents_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The map unit is set before the layers are added. World coordinates from
        ' ToWorldCoordinate are then in degrees, which is the form DecimalDegreesToDMS converts
        ' for the status bar.
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees
        ' PrepareLayer styles each layer and adds it to Map1.Layers in call order: states, roads,
        ' cities.
        PrepareLayer(New MapSuite.Layer("..\sampledata\mexico\states.shp"))
        PrepareLayer(New MapSuite.Layer("..\sampledata\mexico\roads.shp"))
        PrepareLayer(New MapSuite.Layer("..\sampledata\mexico\cities.shp"))
        ' Refreshing once, after all three layers are added, draws them together.
        Map1.Refresh()
    End Sub

    ''' <summary>
    ''' The style is chosen by ShapeName. A layer whose name matches none of the three cases gets no
    ''' threshold but is still added to the map.
    ''' </summary>
    Private Sub PrepareLayer(ByVal Layer As MapSuite.Layer)
        ' This makes the 10000 and 0 passed to each Threshold below count in miles.
        Layer.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Miles
        Select Case Layer.ShapeName
            Case "states"
                Dim t As New MapSuite.Threshold(10000, 0)
                Dim s As New MapSuite.SymbolRenderer(New MapSuite.AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightPink)))
                t.SymbolRenderers.Add(s)
                Layer.Thresholds.Add(t)
            Case "roads"
                Dim t As New MapSuite.Threshold(10000, 0)
                Dim s As New MapSuite.SymbolRenderer(New MapSuite.LineSymbol(New Pen(Color.Red, 5)))
                t.SymbolRenderers.Add(s)
                Layer.Thresholds.Add(t)
            Case "cities"
                Dim t As New MapSuite.Threshold(10000, 0)
                Dim s As New MapSuite.SymbolRenderer(New MapSuite.PointSymbol(MapSuite.PointStyleEnum.Circle, New Pen(Color.Black), New SolidBrush(Color.LightGreen), 10))
                t.SymbolRenderers.Add(s)
                ' City labels take their text from the Name field and are drawn with offsets 0 and
                ' -20.
                t.LabelRenderers.Add(New MapSuite.LabelRenderer("Name", New MapSuite.TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black), 0, -20)))
                Layer.Thresholds.Add(t)
        End Select
        Map1.Layers.Add(Layer)

    End Sub

#Region " Map Events "

    Private Sub Map1_AfterLayerDraw(ByVal G As System.Drawing.Graphics, ByVal Layer As MapSuite.Layer) Handles Map1.AfterLayerDraw
        ' The pen's alpha is 0, so the outline is invisible and only the white fill shows.
        Dim s As New MapSuite.AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New SolidBrush(Color.White))
        Select Case Layer.ShapeName
            Case "states"
                ' The stored polygon is painted right after the states layer is drawn, and the
                ' rectangle right after the roads layer.
                Map1.DrawShape(mPolygon, s, G)
            Case "roads"
                Map1.DrawShape(mStraightRectangle, s, G)

                ' Note: This example will draw the Polygon and Rectangle only
                ' once since these are free shapes and therefore only drawn
                ' once no matter what layer you draw them on.
        End Select

    End Sub

    Private Sub Map1_AfterLabelsOfLayersDraw(ByVal G As System.Drawing.Graphics) Handles Map1.AfterLabelsOfLayersDraw
        Dim s As New MapSuite.AreaSymbol(New Pen(Color.FromArgb(0, 0, 0, 0)), New SolidBrush(Color.White))
        ' This handler runs after labels are drawn, so the ellipse is painted over them.
        Map1.DrawShape(mEllipse, s, G)
    End Sub


    ''' <summary>
    ''' Each field keeps only the last finished shape of its type. A new tracked shape of that type
    ''' replaces it.
    ''' </summary>
    Private mPolygon As MapSuite.Geometry.Polygon
    Private mStraightRectangle As MapSuite.Geometry.StraightRectangle
    Private mEllipse As MapSuite.Geometry.Ellipse
    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        ' An area shape matching none of the three types is not stored, but it still triggers a
        ' refresh.
        If TypeOf Shape Is MapSuite.Geometry.BaseAreaShape Then
            If TypeOf Shape Is MapSuite.Geometry.Polygon Then
                mPolygon = Shape
            ElseIf TypeOf Shape Is MapSuite.Geometry.StraightRectangle Then
                mStraightRectangle = Shape
            ElseIf TypeOf Shape Is MapSuite.Geometry.Ellipse Then
                mEllipse = Shape
            End If
            ' The refresh raises the draw events again, which paint the stored shapes.
            Map1.Refresh()
        End If

    End Sub

    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw

        ' The first tracking shape with a positive area sets panel 3, checked in this order. The
        ' rectangle is skipped while it serves as the zoom tool, so a zoom box reports no area.
        If Map1.TrackPolygon.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area > 0 And Map1.TrackRectangle.ZoomTool = False Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area) & " sqrmi"
        ElseIf Map1.TrackCircle.Area > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area) & " sqrmi"
        End If

    End Sub

#End Region

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' The pixel position is converted to world coordinates. Panel 0 shows them in DMS, panel 1
        ' as raw degrees, and panel 2 shows the original pixel position.
        Dim c As MapSuite.Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(c)
        StatusBar1.Panels(1).Text = ("X: " & CStr(c.X) & "  Y: " & CStr(c.Y))
        StatusBar1.Panels(2).Text = ("X: " & CStr(e.X) & "  Y: " & CStr(e.Y))
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by their text. Mode buttons mark themselves pushed, zoom buttons use
        ' a factor of 40, and pan buttons use 20.
        Select Case e.Button.Text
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
            Case "Polygon"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackPolygon
            Case "Rectangle"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackRectangle
            Case "Circle"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackCircle
            Case "Ellipse"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackEllipse
        End Select
        ' Every button except the clicked one is released. This keeps at most one mode button
        ' looking pushed.
        Dim t As ToolBarButton
        For Each t In Me.ToolBar1.Buttons
            If Not (t Is e.Button) Then
                t.Pushed = False
            End If
        Next
    End Sub
End Class
