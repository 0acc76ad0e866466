' Shows a map of a county shapefile with shapes loaded from XML files on top, and reports
' measurements for the one chosen in a drop-down list. The Load handler builds the base layer and
' calls LoadShapes, which fills the map's shape collection and the shape list in the same order.
' Load then picks default entries in the three lists and clears mLoading before the first
' UpdateInfo. UpdateInfo writes area, perimeter, length, bounding box and center into labels, and
' runs again whenever a list changes or the map finishes drawing. Mouse moves show the cursor
' position in the status bar, and toolbar buttons zoom, pan, change extents and select shapes.
Imports System.IO
Imports System.ComponentModel
Imports MapSuite
Imports MapSuite.Geometry

Partial Public Class ShapesInfoApp

#Region "Variables"
    ''' <summary>
    ''' Stays True until Load has filled and preset every list, so the handlers below skip
    ''' UpdateInfo while the selections are half set.
    ''' </summary>
    Private mLoading As Boolean = True
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Methods"
    ''' <summary>
    ''' The order here matters: the layer and shapes must exist before the list indexes are set, and
    ''' the flag is cleared only after the indexes are set.
    ''' </summary>
    Private Sub ShapesInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' UpdateInfo passes Map1.MapUnit as the source unit to every measurement and converts
        ' bounds to degrees, minutes and seconds, so coordinates are treated as decimal degrees.
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees

        Dim mMapLayer As MapSuite.Layer
        mMapLayer = New MapSuite.Layer("..\sampledata\usa\texas\texascounties.shp")

        ' The threshold's extents are read in miles, because ThresholdExtentsUnit is set to Miles
        ' below. Its single renderer draws each county as a light yellow area with a 1-pixel black
        ' outline.
        Dim mThreshold As New MapSuite.Threshold(4000, 0)
        Dim mAreaSymbol As New MapSuite.SymbolRenderer(New MapSuite.AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightYellow)))
        mThreshold.SymbolRenderers.Add(mAreaSymbol)

        mMapLayer.ThresholdExtentsUnit = MapSuite.Geometry.MapLengthUnits.Miles
        mMapLayer.Thresholds.Add(mThreshold)

        Map1.Layers.Add(mMapLayer)

        ' Must run before the SelectedIndex lines, since those lines need the shape list filled.
        LoadShapes()

        ComboBoxLengthUnits.SelectedIndex = 5
        ComboBoxAreaUnits.SelectedIndex = 7
        ' Selects the second shape, so at least two shape files must have loaded; a WinForms
        ' ComboBox throws ArgumentOutOfRangeException for an index at or past its item count.
        ComboBoxShapes.SelectedIndex = 1

        Map1.Refresh()

        ' Setting the indexes above raised SelectedIndexChanged while the flag was still True, so
        ' this explicit call is the first real update.
        mLoading = False
        UpdateInfo()
    End Sub

    ''' <summary>
    ''' Turns each recognised XML file into a map shape with a bold black label, adds it to
    ''' Map1.MapShapes, and adds its name to ComboBoxShapes at the same position.
    ''' </summary>
    Private Sub LoadShapes()
        Dim mXMLFiles As String()
        Dim mShape As MapSuite.AreaMapShape
        Dim mLineMapShape As MapSuite.LineMapShape
        Dim mPointMapShape As MapSuite.PointMapShape

        ' The relative path resolves against the process working directory, not the executable's
        ' folder.
        mXMLFiles = System.IO.Directory.GetFiles("..\sampledata\xml")

        Dim mFile As String
        For Each mFile In mXMLFiles
            ' A file is chosen by whether its path contains the full type name; InStr returns 0
            ' when the name is absent, which counts as False. The first matching branch wins, and
            ' files matching none are skipped.
            If InStr(mFile, GetType(MapSuite.Geometry.Polygon).ToString) Then
                Dim mPolygon As New MapSuite.Geometry.Polygon
                mPolygon = mPolygon.FromXMLFile(mFile)
                mShape = New MapSuite.AreaMapShape(CType(mPolygon.FromXMLFile(mFile), BaseAreaShape))
                ' The number comes from the count before the add, so numbering is shared by all
                ' kinds. For example, with one shape already loaded, this names the next one
                ' "Polygon 2".
                mShape.Name = "Polygon " & Map1.MapShapes.Count + 1
                mShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))

                Map1.MapShapes.Add(mShape)
                ' UpdateInfo looks up shapes by list index as well as by name, so the list and
                ' MapShapes must stay in the same order with unique names.
                ComboBoxShapes.Items.Add(mShape.Name)
            ElseIf InStr(mFile, GetType(MapSuite.Geometry.StraightRectangle).ToString) Then
                Dim mRect As New MapSuite.Geometry.StraightRectangle
                mShape = New MapSuite.AreaMapShape(CType(mRect.FromXMLFile(mFile), BaseAreaShape))
                mShape.Name = "Rectangle " & Map1.MapShapes.Count + 1
                mShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))

                Map1.MapShapes.Add(mShape)
                ComboBoxShapes.Items.Add(mShape.Name)
            ElseIf InStr(mFile, GetType(MapSuite.Geometry.LineShape).ToString) Then
                Dim mLine As New MapSuite.Geometry.LineShape
                mLineMapShape = New MapSuite.LineMapShape(CType(mLine.FromXMLFile(mFile), BaseLineShape))
                mLineMapShape.Name = "Line " & Map1.MapShapes.Count + 1
                mLineMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))

                Map1.MapShapes.Add(mLineMapShape)
                ComboBoxShapes.Items.Add(mLineMapShape.Name)
            ElseIf InStr(mFile, GetType(MapSuite.Geometry.PointShape).ToString) Then
                Dim mPoint As New MapSuite.Geometry.PointShape
                mPointMapShape = New MapSuite.PointMapShape(CType(mPoint.FromXMLFile(mFile), BasePointShape))
                mPointMapShape.Name = "Point " & Map1.MapShapes.Count + 1
                mPointMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))

                Map1.MapShapes.Add(mPointMapShape)
                ComboBoxShapes.Items.Add(mPointMapShape.Name)
            ElseIf InStr(mFile, GetType(MapSuite.Geometry.Ellipse).ToString) Then
                Dim mEllipse As New MapSuite.Geometry.Ellipse
                mShape = New MapSuite.AreaMapShape(CType(mEllipse.FromXMLFile(mFile), BaseAreaShape))
                mShape.Name = "Ellipse " & Map1.MapShapes.Count + 1
                mShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))

                Map1.MapShapes.Add(mShape)
                ComboBoxShapes.Items.Add(mShape.Name)
            ElseIf InStr(mFile, GetType(MapSuite.Geometry.MultiPoint).ToString) Then
                Dim mMultiPoint As New MapSuite.Geometry.MultiPoint
                mPointMapShape = New MapSuite.PointMapShape(CType(mMultiPoint.FromXMLFile(mFile), BasePointShape))
                mPointMapShape.Name = "MultiPoint " & Map1.MapShapes.Count + 1
                mPointMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))

                Map1.MapShapes.Add(mPointMapShape)
                ComboBoxShapes.Items.Add(mPointMapShape.Name)
            ElseIf InStr(mFile, GetType(MapSuite.Geometry.MultiLine).ToString) Then
                Dim mMultiLine As New MapSuite.Geometry.MultiLine
                mLineMapShape = New MapSuite.LineMapShape(CType(mMultiLine.FromXMLFile(mFile), BaseLineShape))
                mLineMapShape.Name = "MultiLine " & Map1.MapShapes.Count + 1
                mLineMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New SolidBrush(Color.Black)))
                Map1.MapShapes.Add(mLineMapShape)
                ComboBoxShapes.Items.Add(mLineMapShape.Name)
            End If
        Next
        Map1.Refresh()
    End Sub

    ''' <summary>
    ''' Fills the info labels for the selected shape, measuring it in the units chosen in the two
    ''' unit lists. It branches on whether the map shape is an area, line or point shape.
    ''' </summary>
    Private Sub UpdateInfo()
        Dim mCenterPoint As MapSuite.Geometry.PointShape
        Dim mAreaShape As MapSuite.Geometry.BaseAreaShape
        Dim mLineShape As MapSuite.Geometry.BaseLineShape
        Dim mMultiPointShape As MapSuite.Geometry.MultiPoint

        ' The type test uses the list index, but each branch then fetches the shape by the
        ' selected name string; both must reach the same entry.
        If TypeOf Map1.MapShapes(ComboBoxShapes.SelectedIndex) Is MapSuite.AreaMapShape Then
            ' The list index is cast straight to the unit enum, so the items in ComboBoxAreaUnits
            ' and ComboBoxLengthUnits must follow the enum's member order. The result is rounded
            ' to 2 decimal places.
            lblArea1.Text = FormatNumber(CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.AreaMapShape).Shape.Area(Map1.MapUnit, CType(ComboBoxAreaUnits.SelectedIndex, Geometry.MapAreaUnits)), 2)
            lblPerimeter1.Text = FormatNumber(CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.AreaMapShape).Shape.Perimeter(Map1.MapUnit, CType(ComboBoxLengthUnits.SelectedIndex, Geometry.MapLengthUnits)), 2)

            lblLength1.Text = ""
            mCenterPoint = CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.AreaMapShape).Shape.Centroid(Map1.MapUnit)
            mAreaShape = CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.AreaMapShape).Shape
            ' The upper-left corner holds the minimum X and maximum Y, and the lower-right corner
            ' holds the maximum X and minimum Y, which is why the labels are paired this way.
            lblMinX.Text = DecimalDegrees.DecimalDegreesToDMS(mAreaShape.Envelope.UpperLeftPoint.X)
            lblMaxY.Text = DecimalDegrees.DecimalDegreesToDMS(mAreaShape.Envelope.UpperLeftPoint.Y)
            lblMaxX.Text = DecimalDegrees.DecimalDegreesToDMS(mAreaShape.Envelope.LowerRightPoint.X)
            lblMinY.Text = DecimalDegrees.DecimalDegreesToDMS(mAreaShape.Envelope.LowerRightPoint.Y)

        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShapes.SelectedItem) Is MapSuite.LineMapShape Then
            lblArea1.Text = "0"
            lblPerimeter1.Text = "0"
            lblLength1.Text = FormatNumber(CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.LineMapShape).Shape.Length(Map1.MapUnit, CType(ComboBoxLengthUnits.SelectedIndex, Geometry.MapLengthUnits)), 2)
            ' Lines take the center of their bounding box rather than a centroid.
            mCenterPoint = CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.LineMapShape).Shape.Envelope.Center
            mLineShape = CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.LineMapShape).Shape
            lblMinX.Text = DecimalDegrees.DecimalDegreesToDMS(mLineShape.Envelope.UpperLeftPoint.X)
            lblMaxY.Text = DecimalDegrees.DecimalDegreesToDMS(mLineShape.Envelope.UpperLeftPoint.Y)
            lblMaxX.Text = DecimalDegrees.DecimalDegreesToDMS(mLineShape.Envelope.LowerRightPoint.X)
            lblMinY.Text = DecimalDegrees.DecimalDegreesToDMS(mLineShape.Envelope.LowerRightPoint.Y)

        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShapes.SelectedItem) Is MapSuite.PointMapShape Then
            lblArea1.Text = "0"
            lblPerimeter1.Text = "0"
            lblLength1.Text = "0"
            ' A single point has no extent, so the bound labels are cleared and the point itself
            ' is the location.
            If TypeOf CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.PointMapShape).Shape Is MapSuite.Geometry.PointShape Then
                mCenterPoint = CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.PointMapShape).Shape
                lblMinX.Text = ""
                lblMaxY.Text = ""
                lblMaxX.Text = ""
                lblMinY.Text = ""
            Else
                ' Any point shape that is not a PointShape is cast to MultiPoint here.
                mMultiPointShape = CType(Map1.MapShapes.Item(ComboBoxShapes.SelectedItem), MapSuite.PointMapShape).Shape
                mCenterPoint = mMultiPointShape.Centroid
                lblMinX.Text = DecimalDegrees.DecimalDegreesToDMS(mMultiPointShape.Envelope.UpperLeftPoint.X)
                lblMaxY.Text = DecimalDegrees.DecimalDegreesToDMS(mMultiPointShape.Envelope.UpperLeftPoint.Y)
                lblMaxX.Text = DecimalDegrees.DecimalDegreesToDMS(mMultiPointShape.Envelope.LowerRightPoint.X)
                lblMinY.Text = DecimalDegrees.DecimalDegreesToDMS(mMultiPointShape.Envelope.LowerRightPoint.Y)
            End If
        End If
        ' Writes the center chosen by whichever branch ran above, in degrees, minutes and seconds.
        lblLocation1.Text = DecimalDegrees.DecimalDegreesToDMS(New PointR(mCenterPoint.X, mCenterPoint.Y))
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Shared by the shape list and both unit lists, so a change to any of them recomputes every
    ''' label.
    ''' </summary>
    Private Sub ComboBoxShapes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxShapes.SelectedIndexChanged, ComboBoxLengthUnits.SelectedIndexChanged, ComboBoxAreaUnits.SelectedIndexChanged
        If Not mLoading Then UpdateInfo()
    End Sub

    ''' <summary>
    ''' Runs after every redraw, so the labels are recomputed after zooming or panning.
    ''' </summary>
    Private Sub Map1_AfterMapDraw(ByVal g As System.Drawing.Graphics) Handles Map1.AfterMapDraw
        If Not mLoading Then UpdateInfo()
    End Sub

    Private Sub Map1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove

        Dim mCurrentWorldCenter As PointR
        ' Converts the pixel under the cursor to map coordinates. The panels then show the
        ' position in degrees, minutes and seconds, as raw map X/Y, and as the pixel position.
        mCurrentWorldCenter = Map1.ToWorldCoordinate(e.X, e.Y)

        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(mCurrentWorldCenter)
        StatusBar1.Panels(1).Text = "X: " & CType(mCurrentWorldCenter.X, String) & "  Y: " & CType(mCurrentWorldCenter.Y, String)
        StatusBar1.Panels(2).Text = "X: " & CType(e.X, String) & "  Y: " & CType(e.Y, String)
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by their Text. ZI and ZO zoom by 40, and the four pan buttons move
        ' by 20; each acts once. ZIT and PAN switch the map into a mouse mode and stay pushed.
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
                Map1.Pan(PanDirection.Left, 20)
            Case "P Right"
                Map1.Pan(PanDirection.Right, 20)
            Case "P Up"
                Map1.Pan(PanDirection.Up, 20)
            Case "P Down"
                Map1.Pan(PanDirection.Down, 20)
            Case "Select"
                Map1.Mode = MapSuite.Winforms.ModeType.None
                ' Selection toggles on the button's Pushed state as seen here. If it is pushed,
                ' the button is released and every shape is selected. Otherwise the button is
                ' pushed and every shape is deselected.
                If e.Button.Pushed = True Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select

        Dim mToolBarButton As ToolBarButton
        ' Releases every other button, so only the clicked button can show as pushed.
        For Each mToolBarButton In ToolBar1.Buttons
            If Not mToolBarButton Is e.Button Then
                mToolBarButton.Pushed = False
            End If
        Next
    End Sub
#End Region
End Class
