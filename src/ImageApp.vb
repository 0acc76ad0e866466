' A Windows Forms map viewer that, on load, puts an aerial TIFF image and a roads shapefile on the
' map, draws the roads as black-edged yellow lines with name labels, and then refreshes. Mouse
' moves show the pointer position in three status bar panels: degrees-minutes-seconds, decimal
' world coordinates and screen pixels. While a shape is being tracked, the fourth panel shows its
' area or length. Toolbar buttons are told apart by their text and drive zooming, panning, extent
' changes and print preview, after which every other button is released.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing

Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms
Imports MapSuite.Search

Public Class ImageApp
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub ImageApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim roadsLayer As Layer

        ' The relative path is resolved against the process's current directory, so the sample
        ' data must sit one level above the folder the program runs from.
        roadsLayer = New Layer("..\sampledata\usa\unionspring\unionspringroads.shp")

        'Apply thematics and styles to the roads layer
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees
        ' The "FE" toolbar case reads ImageLayers(0), so this image must stay first in the
        ' collection.
        Map1.ImageLayers.Add(New ImageLayer("..\sampledata\usa\unionspring\doqq_cir_unionsprg_ny.tif"))

        roadsLayer.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Miles

        'Using thresholds
        Dim threshold As Threshold
        Dim symbolCollection As SymbolCollection

        threshold = New Threshold(20, 0)
        symbolCollection = New SymbolCollection()

        Dim outlineSymbolRenderer As SymbolRenderer
        Dim roadSymbolRenderer As SymbolRenderer
        Dim labelRenderer As LabelRenderer

        ' The two pens are 5 and 4 wide and are added to the threshold in this order, so the wider
        ' black line shows as an edge half a unit wide on each side of the yellow one.
        outlineSymbolRenderer = New SymbolRenderer(New LineSymbol(New Pen(Color.Black, 5)))
        roadSymbolRenderer = New SymbolRenderer(New LineSymbol(New Pen(Color.LightGoldenrodYellow, 4)))

        threshold.SymbolRenderers.Add(outlineSymbolRenderer)
        threshold.SymbolRenderers.Add(roadSymbolRenderer)

        ' Label text comes from the "Name" attribute of each road record.
        labelRenderer = New LabelRenderer("Name", New TextSymbol(New Font("Arial", 8, FontStyle.Bold), New SolidBrush(Color.Black)))
        threshold.LabelRenderers.Add(labelRenderer)

        roadsLayer.Thresholds.Add(threshold)
        Map1.Layers.Add(roadsLayer)

        Map1.Refresh()

    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim worldCoordinate As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        ' MapUnit is decimal degrees, so the converted world point can be shown as degrees,
        ' minutes and seconds.
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(worldCoordinate)

        StatusBar1.Panels(1).Text = "X: " & worldCoordinate.X & "  Y: " & worldCoordinate.Y
        StatusBar1.Panels(2).Text = "X: " & CStr(e.X) & "  Y: " & CStr(e.Y)

    End Sub

    'displays the total length during the creation of a line
    Private Sub Map1_TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As System.Drawing.Graphics) Handles Map1.TrackShapesDraw

        ' Shapes are tested in a fixed order (polygon, rectangle, ellipse, circle, line), and only
        ' the first one with a nonzero size is reported. The tests use square yards or feet, but
        ' the text shows square miles to two places. A 1000 square foot shape passes the test yet
        ' reads "0.00 sqrmi", since that is about 0.000036 square miles.
        If Map1.TrackPolygon.Area(MapAreaUnits.SquareYards) > 0.0# Then

            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackPolygon.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"

        ElseIf Map1.TrackRectangle.Area(MapAreaUnits.SquareFeet) > 0.0# And Map1.TrackRectangle.ZoomTool = False Then

            ' A rectangle drawn by the zoom-in tool is skipped, so zoom boxes never report an
            ' area.
            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackRectangle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"

        ElseIf Map1.TrackEllipse.Area(MapAreaUnits.SquareFeet) > 0.0# Then

            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackEllipse.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"

        ElseIf Map1.TrackCircle.Area(MapAreaUnits.SquareFeet) > 0.0# Then

            StatusBar1.Panels(3).Text = "Area: " & FormatNumber(Map1.TrackCircle.Area(MapAreaUnits.SquareMiles), 2) & " sqrmi"

        ElseIf Map1.TrackLine.Length(MapLengthUnits.Miles) > 0.0# Then

            ' Shows the running total plus the most recently finished segment, both in miles.
            StatusBar1.Panels(3).Text = "Total Length: " & FormatNumber(Map1.TrackLine.Length(MapLengthUnits.Miles), 2) & " mi" & "   Segment Length: " & FormatNumber(Map1.TrackLine.LastSegmentLength(MapLengthUnits.Miles), 2) & " mi"

        End If

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Dim newExtent As RectangleR

        ' Actions are matched on the exact button text, so renaming a button silently disables it.
        ' Unmatched text still reaches the release loop below.
        Select Case e.Button.Text

            Case "ZIT"
                ' Only the two mode tools, ZIT and PAN, set Pushed, because their mode stays
                ' active after the click.
                e.Button.Pushed = True
                'MAP
                Me.Map1.Mode = ModeType.TrackZoomIn

            Case "ZI"
                '                'MAP
                Me.Map1.ZoomIn(40)

            Case "ZO"
                '                'MAP
                Me.Map1.ZoomOut(40)

            Case "FE"
                'MAP
                newExtent = Map1.ImageLayers(0).Extent
                newExtent.ScaleDown(20)
                Me.Map1.CurrentExtent = newExtent

            Case "TE"
                'MAP
                Me.Map1.ToggleMapExtents()

            Case "PE"
                'MAP
                Me.Map1.GetPreviousExtent()

            Case "PAN"
                e.Button.Pushed = True
                'MAP
                Me.Map1.Mode = ModeType.Pan

            Case "P Left"
                'MAP
                Me.Map1.Pan(PanDirection.Left, 20)


            Case "P Right"
                'MAP
                Me.Map1.Pan(PanDirection.Right, 20)

            Case "P Up"
                'MAP
                Me.Map1.Pan(PanDirection.Up, 20)

            Case "P Down"
                'MAP
                Me.Map1.Pan(PanDirection.Down, 20)

            Case "Print"
                ' A new dialog is made on each click and disposed once ShowDialog returns. The
                ' landscape setting goes on the map's own PrintDocument, so it stays for later
                ' prints.
                Dim ppd As PrintPreviewDialog = New PrintPreviewDialog
                Me.Map1.PrintDocument.DefaultPageSettings.Landscape = True
                ppd.Document = Me.Map1.PrintDocument
                ppd.ShowDialog()
                ppd.Dispose()

        End Select

        'This loop makes it so there is only one ToolBarButton
        'with a style of ToolBarButtonStyle toggle on at one time
        Dim button As ToolBarButton
        ' The clicked button is left as it is, and every other button is released, including
        ' buttons that are not toggles.
        For Each button In Me.ToolBar1.Buttons
            If Not button Is e.Button Then button.Pushed = False
        Next

    End Sub

End Class
