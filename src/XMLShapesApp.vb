' Draws shapes on a map, saves each finished shape as an XML file, and can reload, clear or delete
' those files. The map control raises the events handled here: a finished track shape is wrapped
' in a display shape and written to the temp folder, and the Load button later rebuilds shapes by
' matching type names inside those file names. Status bar panels 1 to 3 show the world position,
' the screen position and live measurements. Toolbar button text picks either a persistent
' tracking mode or a one-shot zoom or pan.
Imports System.IO
Imports MapSuite.Geometry

Public Class XMLShapesApp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub XMLShapesApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Map units are miles, so the area and length readouts below convert from a world extent
        ' that spans 0 to 1000 on both axes.
        Map1.CanvasBrush = New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.Weave, Color.LightGray, Color.White)
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Miles
        Map1.CurrentExtent = New MapSuite.Geometry.RectangleR(0, 1000, 1000, 0)
        ' Alpha 100 out of 255 makes the polygon being drawn translucent, so features under it
        ' stay visible.
        Map1.TrackPolygon.AreaSymbol = New MapSuite.AreaSymbol(New System.Drawing.Pen(Color.FromArgb(100, Color.BlueViolet)), New System.Drawing.SolidBrush(Color.FromArgb(100, Color.BlueViolet)))
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        ' Panel 1 shows the world coordinate under the cursor and panel 2 shows the raw pixel
        ' position, which lets the two be compared.
        Dim worldPoint As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(1).Text = "X: " & worldPoint.X & "  Y: " & worldPoint.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        ' The branches test base types, so each concrete shape gets the point, line or area
        ' wrapper of its family. A shape outside all three families is still saved to a file but
        ' is not shown.
        If TypeOf Shape Is MapSuite.Geometry.BasePointShape Then
            Map1.MapShapes.Add(New MapSuite.PointMapShape(Shape))
        Else
            If TypeOf Shape Is MapSuite.Geometry.BaseLineShape Then
                Dim LineMapShape As New MapSuite.LineMapShape(Shape)
                Map1.MapShapes.Add(LineMapShape)
            Else
                If TypeOf Shape Is MapSuite.Geometry.BaseAreaShape Then
                    Dim AreaMapShape As New MapSuite.AreaMapShape(Shape)
                    Map1.MapShapes.Add(AreaMapShape)
                End If
            End If
        End If

        ' The file name carries Shape.ToString, which btnLoad_Click searches for a full type name,
        ' plus a new GUID so repeated shapes of one type never overwrite each other. The path is
        ' relative, so it resolves against the current working directory.
        Shape.ToXMLFile("..\sampledata\tempxml\" & Shape.ToString & " " & Guid.NewGuid.ToString & ".xml")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' If Kill throws, the empty Catch swallows the error and the clear and refresh are
        ' skipped, so the map keeps its shapes.
        Try
            FileSystem.Kill("..\sampledata\tempxml\*.xml")
            Me.Map1.MapShapes.Clear()
            Map1.Refresh()
        Catch excep As Exception
        End Try

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Only the displayed shapes are removed. The XML files stay on disk, so Load brings them
        ' back.
        Map1.MapShapes.Clear()
        Map1.Refresh()

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim Files() As String = Directory.GetFiles("..\sampledata\tempxml")
        For Each file As String In Files
            ' InStr searches the whole path for the full type name, and the first branch that
            ' matches wins. A file that matches no branch is skipped. Branch order would matter if
            ' one type name contained another.
            If InStr(file, GetType(MapSuite.Geometry.Polygon).ToString) <> 0 Then
                Dim Polygon As New MapSuite.Geometry.Polygon
                ' The new instance is used only to reach FromXMLFile, and its result replaces it.
                Polygon = Polygon.FromXMLFile(file)
                Map1.MapShapes.Add(New MapSuite.AreaMapShape(Polygon))
            ElseIf InStr(file, GetType(MapSuite.Geometry.StraightRectangle).ToString) <> 0 Then
                Dim StraightRectangle As New MapSuite.Geometry.StraightRectangle
                Map1.MapShapes.Add(New MapSuite.AreaMapShape(StraightRectangle.FromXMLFile(file)))
            ElseIf InStr(file, GetType(MapSuite.Geometry.LineShape).ToString) <> 0 Then
                Dim Line As New LineShape
                Map1.MapShapes.Add(New MapSuite.LineMapShape(Line.FromXMLFile(file)))
            ElseIf InStr(file, GetType(MapSuite.Geometry.PointShape).ToString) <> 0 Then
                Dim Point As New PointShape
                Map1.MapShapes.Add(New MapSuite.PointMapShape(Point.FromXMLFile(file)))
            ElseIf InStr(file, GetType(MapSuite.Geometry.Ellipse).ToString) <> 0 Then
                Dim Ellipse As New Ellipse
                Map1.MapShapes.Add(New MapSuite.AreaMapShape(Ellipse.FromXMLFile(file)))
            ElseIf InStr(file, GetType(MapSuite.Geometry.MultiPoint).ToString) <> 0 Then
                Dim MultiPoint As New MultiPoint
                Map1.MapShapes.Add(New MapSuite.PointMapShape(MultiPoint.FromXMLFile(file)))
            ElseIf InStr(file, GetType(MapSuite.Geometry.MultiLine).ToString) <> 0 Then
                Dim MultiLine As New MultiLine
                Map1.MapShapes.Add(New MapSuite.LineMapShape(MultiLine.FromXMLFile(file)))
            End If
        Next
        ' A single refresh after the loop repaints all loaded shapes at once.
        Map1.Refresh()
    End Sub


    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw
        ' The tests run in order, and the first track shape with a positive area or length gives
        ' the readout. The kilometre or yard unit in a test only affects the sign check, while the
        ' text always reports miles.
        If Map1.TrackPolygon.Area(MapSuite.Geometry.MapAreaUnits.SquareMiles) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(MapSuite.Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackRectangle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 And Map1.TrackRectangle.ZoomTool = False Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(MapSuite.Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackEllipse.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(MapSuite.Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackCircle.Area(MapSuite.Geometry.MapAreaUnits.SquareKilometers) > 0 Then
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(MapSuite.Geometry.MapAreaUnits.SquareMiles), 2) & " sqrmi"
        ElseIf Map1.TrackLine.Length(MapSuite.Geometry.MapLengthUnits.Yards) > 0 Then
            ' Shows the whole polyline length together with the most recently added segment. For
            ' example, segments of 3 mi and 2 mi give a total of 5.00 and a segment of 2.00.
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(MapSuite.Geometry.MapLengthUnits.Miles), 2) & " mi  Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(MapSuite.Geometry.MapLengthUnits.Miles), 2) & " mi"
        End If
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim tmpTool As ToolBarButton

        ' Mode buttons stay pushed, while zoom, extent and pan buttons act once. ZoomIn and
        ' ZoomOut take 40, and each pan step takes 20.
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
            Case "Point"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackPoint
            ' MultiPoint uses the same tracking mode as Point, and MultiLine uses the same mode as
            ' Line.
            Case "MultiPoint"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackPoint
            Case "Line"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackLine
            Case "MultiLine"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackLine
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
        ' Every other button is released, so at most one stays pushed. A one-shot button also
        ' releases the current mode button, even though Map1.Mode is unchanged.
        For Each tmpTool In ToolBar1.Buttons
            If tmpTool IsNot e.Button Then
                tmpTool.Pushed = False
            End If
        Next
    End Sub

End Class
