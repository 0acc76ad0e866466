' Shows Texas county shapes on a map and lets the user run SQL-style queries against them. Matches
' appear both as rows in a grid and as highlighted shapes on the map. The form's load handler sets
' up the counties layer, the tracking symbols and the selection symbol. The combo box fills the
' query text box, and the Execute button runs whatever that box holds. Every handler uses
' Map1.Layers(0), which is the counties layer because it is the only layer added.
#Region " Inserted Libraries "
Imports MapSuite
Imports MapSuite.Winforms
Imports MapSuite.Geometry
#End Region

Partial Public Class SQLApp

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    '_________________________________________________________
    Private Sub SQLApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting index 0 raises SelectedIndexChanged, which fills txtSQL with the first query
        ' before the user acts.
        cmbQuery.SelectedIndex = 0

        ' Because of this unit, the world coordinates read in Map1_MouseMove are degrees, which
        ' the DMS conversion expects.
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees


        '' Add notation to static layer object
        '' Create a layer object
        Dim texasCountiesLayer As New Layer("..\sampledata\usa\texas\texascounties.shp")

        ' Create a threshold and add renderers
        Dim countiesThreshold As New Threshold(100000, 0)
        Dim lowDetailCountiesRender As New SymbolRenderer(New MapSuite.AreaSymbol(New Pen(Color.Black, 1.0!), New SolidBrush(Color.LightYellow)))
        countiesThreshold.SymbolRenderers.Add(lowDetailCountiesRender)
        ' The threshold's extent values are measured in miles, not in the map's decimal degrees.
        texasCountiesLayer.ThresholdExtentsUnit = Geometry.MapLengthUnits.Miles
        texasCountiesLayer.Thresholds.Add(countiesThreshold)

        ' Add the threshold to the layer and add to the map.
        Map1.Layers.Add(texasCountiesLayer)

        '' Set track shape symbology
        Dim trackAreaSymbol As New MapSuite.AreaSymbol(New Pen(Color.Red, 2.0F), New SolidBrush(Color.FromArgb(0, 0, 0, 0)))
        Map1.TrackPolygon.AreaSymbol = trackAreaSymbol
        Map1.TrackRectangle.AreaSymbol = trackAreaSymbol
        Map1.TrackCircle.AreaSymbol = trackAreaSymbol
        Map1.TrackEllipse.AreaSymbol = trackAreaSymbol

        Map1.TrackLine.LineSymbol = New LineSymbol(New Pen(Color.Red, 2.0F))


        ' This is the symbol that Selects uses in cmdExecute_Click to draw matched counties in
        ' pink.
        Map1.Layers(0).SelectSymbols.Add(New MapSuite.AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.LightPink)))

        Map1.Refresh()
    End Sub


    Private Sub cmdExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExecute.Click
        Me.Cursor = Cursors.WaitCursor

        ' The query runs twice, once for the grid and once for the map selection. A malformed
        ' query is reported and leaves the grid and the selection as they were.
        Try
            ' The first query result fills the grid, and the second is passed to Selects for
            ' highlighting.
            DataGrid1.DataSource = Map1.Layers(0).DataQuery(txtSQL.Text, False)

            Map1.Layers(0).Selects(Map1.Layers(0).DataQuery(txtSQL.Text))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' These steps run whether or not the query failed, so the wait cursor is always reset and
        ' the map image is copied to the clipboard.
        Map1.Refresh()
        Me.Cursor = Cursors.Default
        Map1.CopyToClipboard()
    End Sub

    Private Sub cmbQuery_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQuery.SelectedIndexChanged
        ' Cases follow the combo's item order, and any other index leaves the user's text
        ' unchanged.
        Select Case cmbQuery.SelectedIndex
            Case 0
                txtSQL.Text = "Select * from texascounties"
            Case 1
                txtSQL.Text = "Select * from texascounties where pop2001 > 100000 and pop2001 < 500000"
            Case 2
                txtSQL.Text = "Select * from texascounties where AVG_SALE97 > 1000"
            Case 3
                txtSQL.Text = "Select * from texascounties where name ='King'"
        End Select
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim worldCoords As PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(worldCoords)
        StatusBar1.Panels(1).Text = "X: " & worldCoords.X & "  Y: " & worldCoords.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by caption text, so renaming a button stops its case from matching.
        ' ZIT and PAN switch a mouse mode and stay pushed, while the others act once.
        Select Case e.Button.Text
            Case "ZIT"
                e.Button.Pushed = True
                Map1.Mode = ModeType.TrackZoomIn
            Case "ZI" : Map1.ZoomIn(40)
            Case "ZO" : Map1.ZoomOut(40)
            Case "FE" : Map1.CurrentExtent = Map1.FullExtent
            Case "TE" : Map1.ToggleMapExtents()
            Case "PE" : Map1.GetPreviousExtent()
            Case "PAN"
                e.Button.Pushed = True
                Map1.Mode = ModeType.Pan
            Case "P Left" : Map1.Pan(PanDirection.Left, 20)
            Case "P Right" : Map1.Pan(PanDirection.Right, 20)
            Case "P Up" : Map1.Pan(PanDirection.Up, 20)
            Case "P Down" : Map1.Pan(PanDirection.Down, 20)
        End Select
        ' Releases every button except the one clicked.
        Dim tb As ToolBarButton
        For Each tb In ToolBar1.Buttons
            If Not tb Is e.Button Then tb.Pushed = False
        Next
    End Sub

End Class
