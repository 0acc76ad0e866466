Public Class LayerDescriptionApp
    Inherits System.Windows.Forms.Form

    'path of the data directory
    Private mPath As String = "..\sampledata\usa\texas\"

    Private Sub LayerDescriptionApp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'load dropdown values
        cboBoxLayers.Items.Add("texascounties.shp")
        cboBoxLayers.Items.Add("texasroads.shp")
        cboBoxLayers.Items.Add("texascities.shp")
        ' Setting the index raises SelectedIndexChanged, which loads the first layer, so the items
        ' must be added first.
        cboBoxLayers.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Refresh the display based on the requested layer
    ''' </summary>
    Private Sub LoadNewLayer(ByVal Layer As MapSuite.Layer)
        'remove all layers on the display and add only the requested layer
        Map1.Layers.Clear()
        ' The map now holds only this layer, so Layers(0) here and in the grid handler always
        ' means it.
        Map1.Layers.Add(Layer)
        'load grid with the selected items attribute table
        DataGrid1.DataSource = Map1.Layers(0).DataQuery("Select * from " & Map1.Layers(0).ShapeName, False)
        'update the description box based on the new layer
        With Layer
            lblName.Text = .ShapeName
            lblPath.Text = .ShapePath
            lblType.Text = .ShapeType.ToString
            lblRecordCount.Text = .RecordCount
            ' The upper-left corner gives Min X and Max Y, and the lower-right gives Max X and Min
            ' Y; 31.4567 shows as "31.46".
            lblMinX.Text = FormatNumber(.Extent.UpperLeftPoint.X, 2)
            lblMaxY.Text = FormatNumber(.Extent.UpperLeftPoint.Y, 2)
            lblMaxX.Text = FormatNumber(.Extent.LowerRightPoint.X, 2)
            lblMinY.Text = FormatNumber(.Extent.LowerRightPoint.Y, 2)
            lblColumnCount.Text = .Columns.Count
            ' Load the columns into the listbox
            ListBoxColumns.Items.Clear()
            For Each col As System.Data.DataColumn In .Columns
                ListBoxColumns.Items.Add(col.ColumnName & "  " & col.DataType.ToString)
            Next
        End With
        ' Shows the whole of the new layer.
        Map1.CurrentExtent = Map1.FullExtent

    End Sub

    ''' <summary>
    ''' selects the appropriate layer to show
    ''' </summary>
    Private Sub cboBoxLayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBoxLayers.SelectedIndexChanged
        ' mPath ends in a backslash, so the file name can be appended directly; the path is
        ' relative to the working directory.
        Dim Layer As New MapSuite.Layer(mPath & cboBoxLayers.SelectedItem)
        LoadNewLayer(Layer)
    End Sub


    'Interaction changes based on the Attribute Grid
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        ' Selects takes an array; one element selects just the feature on the current row.
        Dim CurrentCellValue(0) As Integer
        ' Reads the last column of the current row as the feature id, so this relies on the query
        ' result keeping that column last.
        CurrentCellValue(0) = DataGrid1.Item(DataGrid1.CurrentRowIndex, CType(DataGrid1.DataSource, System.Data.DataTable).Columns.Count - 1)
        Map1.Layers(0).Selects(CurrentCellValue)
        Map1.Refresh()
    End Sub

    'status bar
    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim x, y As Integer
        Dim p As MapSuite.Geometry.PointR

        x = e.X
        y = e.Y

        p = Map1.ToWorldCoordinate(x, y)

        'show the real world location
        StatusBar1.Panels(0).Text = MapSuite.Geometry.DecimalDegrees.DecimalDegreesToDMS(p)

        'display the decimal degrees
        StatusBar1.Panels(1).Text = "X: " & p.X & "  Y: " & p.Y

        'show screen coordinates
        StatusBar1.Panels(2).Text = "X: " & x & "  Y: " & y

    End Sub

    'Toolbar
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim button As System.Windows.Forms.ToolBarButton

        ' Buttons are matched by their Text, so renaming a button in the designer stops it from
        ' working.
        Select Case e.Button.Text
            Case "ZIT"  'Zoom in by tracking
                e.Button.Pushed = True

                Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn

            Case "ZI"  'Zoom in
                Map1.ZoomIn(40)

            Case "ZO"  'Zoom out
                Map1.ZoomOut(40)
            Case "FE"  'Full Extent
                Map1.CurrentExtent = Map1.FullExtent
            Case "TE" 'Toggle Extent
                Map1.ToggleMapExtents()
            Case "PE" 'Previous Extent
                Map1.GetPreviousExtent()
            Case "PAN" 'Pan
                e.Button.Pushed = True
                Map1.Mode = MapSuite.Winforms.ModeType.Pan
            Case "P Left" 'Pan Left
                Map1.Pan(MapSuite.PanDirection.Left, 20)
            Case "P Right" 'Pan Right
                Map1.Pan(MapSuite.PanDirection.Right, 20)
            Case "P Up" 'Pan Up
                Map1.Pan(MapSuite.PanDirection.Up, 20)
            Case "P Down" 'Pan Down
                Map1.Pan(MapSuite.PanDirection.Down, 20)
        End Select
        ' Unpushing every other button keeps at most one tool shown as pushed.
        For Each button In ToolBar1.Buttons
            If button IsNot e.Button Then
                button.Pushed = False
            End If
        Next
    End Sub


End Class
