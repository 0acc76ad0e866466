' Loads a Texas county shapefile into a map, lists its records in a grid sorted by name, and zooms
' the map to whichever record the grid's current cell points at. The load handler must run first,
' because the grid, drawing and toolbar handlers all work on Layers(0) and the grid's DataTable.
' Selected shapes are drawn with a black fill plus a custom symbol whose CustomDraw handler paints
' a shifted gradient. Mouse moves report coordinates, and toolbar buttons switch modes or change
' the extent.
Imports System.Drawing.Drawing2D
Imports MapSuite
Imports MapSuite.Geometry

Partial Public Class LayerInfoApp

    ''' <summary>
    ''' WithEvents lets CustomDraw reach mCustomAreaSymbol_CustomDraw; the symbol is added to the
    ''' layer's select symbols on load.
    ''' </summary>
    Private WithEvents mCustomAreaSymbol As MapSuite.AreaSymbol = New AreaSymbol(StyleType.Custom)

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub LayerInfoApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees
        Dim lShapeFile As New MapSuite.Layer("..\sampledata\usa\texas\texascounties.shp")
        Dim lThreshold As New MapSuite.Threshold(4000, 0) ' in this case the minimum scale is not required
        Dim lRenderer As New SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightYellow)))
        lThreshold.SymbolRenderers.Add(lRenderer) ' Add renderer to container
        ' The unit is set before the threshold is added, so the threshold's values are read in
        ' miles.
        lShapeFile.ThresholdExtentsUnit = MapLengthUnits.Miles ' Set Threshold unit
        lShapeFile.Thresholds.Add(lThreshold)

        Map1.Layers.Add(lShapeFile)

        ' Clearing first leaves exactly two symbols for selected shapes: the solid black fill and
        ' the custom symbol.
        lShapeFile.SelectSymbols.Clear()
        lShapeFile.SelectSymbols.Add(New MapSuite.AreaSymbol(New Pen(Color.Black, 0F), New SolidBrush(Color.Black)))
        lShapeFile.SelectSymbols.Add(mCustomAreaSymbol)

        Map1.Refresh()
        ' The grid's DataSource becomes the DataTable that the cell-change handler casts back to
        ' find its column count.
        DataGrid1.DataSource = Map1.Layers(0).DataQuery("Select * from " & Map1.Layers(0).ShapeName & " order by name", True)
    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ' The feature ID is taken from the second-to-last column of the current row, e.g. index 8
        ' when the table has 10 columns, and that single ID becomes the selection.
        Map1.Layers(0).Selects(New Integer() {CInt(DataGrid1.Item(DataGrid1.CurrentRowIndex, CType(DataGrid1.DataSource, System.Data.DataTable).Columns.Count - 2))})

        ' The first selected ID is read back and its shape is cast to a polygon, so its envelope
        ' can frame the view.
        Dim lPolygon As Polygon = CType(Map1.Layers(0).GetShape(Map1.Layers(0).GetSelected()(0)), Polygon)
        Dim lRectangleR As RectangleR = lPolygon.Envelope.ToRectangleR
        ' The envelope is enlarged before it becomes the extent, so the county is shown with some
        ' surroundings.
        lRectangleR.ScaleUp(200)
        Map1.CurrentExtent = lRectangleR
    End Sub

    ''' <summary>
    ''' Each ring arrives as a PointF array; each point is moved 3 units left and up in place, and
    ''' the fill below uses these moved arrays.
    ''' </summary>
    Private Sub mCustomAreaSymbol_CustomDraw(ByVal g As System.Drawing.Graphics, ByVal PointFArray As System.Collections.ArrayList, ByVal RectangleF As System.Drawing.RectangleF, ByVal AreaSymbol As AreaSymbol) Handles mCustomAreaSymbol.CustomDraw
        Dim lMaxX As Single
        Dim lMinX, lMaxY, lMinY As Single
        Dim n As Integer = 0
        Dim lPointFArray() As PointF
        For Each lPointFArray In PointFArray
            ' Bounds are seeded once, from the first point of the first ring, shifted as below.
            If n = 0 Then
                lMaxX = lPointFArray(n).X - 3
                lMinX = lPointFArray(n).X - 3
                lMaxY = lPointFArray(n).Y - 3
                lMinY = lPointFArray(n).Y - 3
            End If
            ' The seed is already a shifted point, so after this loop the bounds enclose all
            ' shifted points of all rings.
            For a As Integer = 0 To lPointFArray.GetLength(0) - 1
                lPointFArray(a).X = lPointFArray(a).X - 3
                lPointFArray(a).Y = lPointFArray(a).Y - 3
                If lPointFArray(a).X > lMaxX Then lMaxX = lPointFArray(a).X
                If lPointFArray(a).Y > lMaxY Then lMaxY = lPointFArray(a).Y
                If lPointFArray(a).X < lMinX Then lMinX = lPointFArray(a).X
                If lPointFArray(a).Y < lMinY Then lMinY = lPointFArray(a).Y
            Next
            n = n + 1
        Next

        ' E.g. shifted X values from 10 to 50 give a width of 40; a degenerate shape gives zero.
        Dim lDifX As Single = lMaxX - lMinX
        Dim lDifY As Single = lMaxY - lMinY
        Dim lRectangle As RectangleF = New RectangleF(lMinX, lMinY, lDifX, lDifY)
        ' At angle 0 the gradient runs from pink at the left edge of the bounds to green at the
        ' right.
        Dim lBrush As New LinearGradientBrush(lRectangle, Color.LightPink, Color.LightGreen, 0.0F, False)
        For Each lPointFArray In PointFArray
            g.FillPolygon(lBrush, lPointFArray)
        Next
        lBrush.Dispose()
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim lPointR As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        ' Panel 0 shows degrees-minutes-seconds, panel 1 world coordinates, panel 2 pixel
        ' coordinates.
        StatusBar1.Panels(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(lPointR)
        StatusBar1.Panels(1).Text = "X: " & lPointR.X & "  Y: " & lPointR.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Only "ZIT" and "PAN" set a lasting mouse mode and mark their button pushed; the others
        ' act once.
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
        End Select

        ' Every button except the clicked one is released, so at most the clicked mode button
        ' stays pushed.
        Dim lToolBarButton As ToolBarButton
        For Each lToolBarButton In ToolBar1.Buttons
            If lToolBarButton IsNot e.Button Then
                lToolBarButton.Pushed = False
            End If
        Next
    End Sub

End Class
