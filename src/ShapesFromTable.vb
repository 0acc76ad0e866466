' A Windows form that loads a county shapefile into a layer, lists its records in a grid sorted by
' name, and draws the county of the current grid row on the map. The load handler must run first,
' since it sets mLayer and the grid's data source, which the other handlers read. The toolbar
' drives zoom, pan and extent changes. Mouse moves report the cursor position in the status bar.
Imports MapSuite
Imports MapSuite.Geometry


Public Class ShapesFromTable

    Private mLayer As Layer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ShapesFromTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The counties are in decimal degrees, the unit the designer sets too.
        Map1.MapUnit = MapLengthUnits.DecimalDegrees
        mLayer = New Layer("..\sampledata\usa\texas\texascounties.shp")
        Map1.CurrentExtent = mLayer.Extent
        ' The cell-changed handler relies on this table having an integer in its second-to-last
        ' column and an area shape in its last column.
        DataGrid1.DataSource = mLayer.DataQuery("Select * from " & mLayer.ShapeName & " order by name", True)

    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ' A one-element array is built because Selects takes an array of ids, even for a single
        ' county.
        Dim iRegionToMark(0) As Integer
        iRegionToMark(0) = CType(DataGrid1.Item(DataGrid1.CurrentRowIndex, CType(DataGrid1.DataSource, DataTable).Columns.Count - 2), Integer)
        mLayer.Selects(iRegionToMark)
        ' Clearing first keeps only the current row's shape drawn, instead of piling up earlier
        ' selections.
        Map1.MapShapes.Clear()
        Map1.MapShapes.Add(New AreaMapShape(CType(DataGrid1.Item(DataGrid1.CurrentRowIndex, CType(DataGrid1.DataSource, DataTable).Columns.Count - 1), MapSuite.Geometry.BaseAreaShape)))
        Map1.Refresh()
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim ptWCoord As PointR
        'get x,y of canvas coordinate
        'generate X and Y of world coordinate based on canvas coordinate
        ptWCoord = Map1.ToWorldCoordinate(e.X, e.Y)
        'set status panel info
        Me.StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(ptWCoord)
        ' The panels show the same point three ways: degrees-minutes-seconds, raw world units, and
        ' canvas pixels.
        Me.StatusBar1.Panels(1).Text = "X: " & ptWCoord.X & "  Y: " & ptWCoord.Y
        Me.StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub


    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case e.Button.Text
            Case "ZIT"
                ' ZIT and PAN switch the map into a mode, so their buttons stay pressed to show
                ' it.
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn
            Case "ZI"
                Map1.ZoomIn(40)
            Case "ZO"
                Map1.ZoomOut(40)
            Case "FE"
                Map1.CurrentExtent = mLayer.Extent
            Case "TE"
                Map1.ToggleMapExtents()
            Case "PE"
                Map1.GetPreviousExtent()
            Case "PAN"
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.Pan
            Case "P Left"
                Map1.Pan(PanDirection.Left, 20)
            Case "P Right"
                Map1.Pan(PanDirection.Right, 20)
            Case "P Up"
                Map1.Pan(PanDirection.Up, 20)
            Case "P Down"
                Map1.Pan(PanDirection.Down, 20)
        End Select

        ' Every button other than the one clicked is released, so only the clicked button can
        ' remain pushed.
        Dim b As ToolBarButton
        For Each b In ToolBar1.Buttons
            If b Is e.Button = False Then
                b.Pushed = False
            End If
        Next
    End Sub
End Class
