' Loads a county layer and a set of shapes read from XML files onto a map control, then lets the
' user scale, rotate, move and reset whichever shape is picked in a combo box. LoadShapes wraps
' each file's geometry in an area, line or point map shape and gives it a name that is also added
' to the combo box. Every transform handler finds its shape by looking up the selected name in
' Map1.MapShapes. Each transform edits the stored geometry or swaps in a rotated polygon, then
' redraws with RefreshDynamic. Reset rebuilds both lists from the files, which undoes every
' transform.
Imports MapSuite
Imports MapSuite.Geometry
Imports MapSuite.Winforms

Public Class ShapesTransformationApp
    Dim mPolygon1 As Polygon
    Dim mPolygon2 As Polygon
    Dim mRectangle1 As StraightRectangle
    Dim mRectangle2 As StraightRectangle
    Dim mEllipse1 As Ellipse
    Dim mEllipse2 As Ellipse
    Dim mLine1 As LineShape
    Dim mLine2 As LineShape
    Dim mMultiLine1 As MultiLine
    Dim mMultiLine2 As MultiLine
    Dim mPoint1 As PointShape
    Dim mPoint2 As PointShape
    Dim mMultiPoint1 As MultiPoint
    Dim mMultiPoint2 As MultiPoint
    ''' <summary>
    ''' True until the Load handler has added the layer and shapes and set the first selection, then
    ''' cleared at its end.
    ''' </summary>
    Dim mLoading As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub ShapesApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centroid and Translate below take this unit, so it must be the unit of the data for the
        ' rotation centre and the mile distances to come out right.
        Map1.MapUnit = Geometry.MapLengthUnits.DecimalDegrees

        'Add layer
        Dim layer As New Layer("..\sampledata\usa\texas\texascounties.shp")
        ' The threshold carries the black-outline, light-yellow renderer for the county layer, and
        ' its bounds are read in the unit set on ThresholdExtentsUnit a few lines below.
        Dim threshold As New Threshold(4000, 0)
        Dim renderer As New SymbolRenderer(New AreaSymbol(New Pen(Color.Black, 1), New SolidBrush(Color.LightYellow)))
        threshold.SymbolRenderers.Add(renderer)
        layer.ThresholdExtentsUnit = MapLengthUnits.Miles
        layer.Thresholds.Add(threshold)
        Map1.Layers.Add(layer)

        ' Shapes must be loaded before the selection is set, because the combo box is empty until
        ' LoadShapes fills it.
        LoadShapes()
        ' Selects the second entry, so at least two shape files must have loaded or setting the
        ' index throws.
        ComboBoxShape1.SelectedIndex = 1
        Map1.Refresh()
        mLoading = False
    End Sub

    ''' <summary>
    ''' Builds one map shape per recognised XML file, and it assumes the map's shape list and the
    ''' combo box are both empty or in step, since names come from the shape count.
    ''' </summary>
    Private Sub LoadShapes()
        Dim xmlFiles As String()
        ' Files are handled in whatever order GetFiles returns them, and that order decides each
        ' shape's number.
        xmlFiles = System.IO.Directory.GetFiles("..\sampledata\xml")

        Dim polygonShape As Polygon
        Dim myAreaMapShape As AreaMapShape
        Dim ellipseShape As Ellipse
        Dim straightRectangleShape As StraightRectangle
        Dim myLineMapShape As LineMapShape
        Dim myLineShape As LineShape
        Dim multiLineShape As MultiLine
        Dim myPointMapShape As PointMapShape
        Dim myPointShape As PointShape
        Dim multiPointShape As MultiPoint

        Dim xmlFile As String
        For Each xmlFile In xmlFiles
            ' A file is classified by whether its path contains the full, namespace-qualified type
            ' name. The first branch that matches wins, and a file matching none is skipped.
            If InStr(xmlFile, GetType(Polygon).ToString) <> 0 Then
                polygonShape = New Polygon
                polygonShape = polygonShape.FromXMLFile(xmlFile)
                myAreaMapShape = New AreaMapShape(polygonShape.FromXMLFile(xmlFile))
                ' "&" binds more loosely than "+", so the count is incremented before joining. For
                ' example, with two shapes already on the map, this becomes "Polygon 3". Numbering
                ' runs across all kinds, not per kind.
                myAreaMapShape.Name = "Polygon " & Map1.MapShapes.Count + 1
                myAreaMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New Drawing.SolidBrush(Color.Black)))
                Map1.MapShapes.Add(myAreaMapShape)
                ' The combo box text equals the map shape's name, and the click handlers rely on
                ' this to fetch the shape with MapShapes.Item(SelectedItem).
                ComboBoxShape1.Items.Add(myAreaMapShape.Name)
            ElseIf InStr(xmlFile, GetType(StraightRectangle).ToString) <> 0 Then
                straightRectangleShape = New StraightRectangle
                myAreaMapShape = New AreaMapShape(straightRectangleShape.FromXMLFile(xmlFile))
                myAreaMapShape.Name = "Rectangle " & Map1.MapShapes.Count + 1
                myAreaMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New Drawing.SolidBrush(Color.Black)))
                Map1.MapShapes.Add(myAreaMapShape)
                ComboBoxShape1.Items.Add(myAreaMapShape.Name)
            ElseIf InStr(xmlFile, GetType(LineShape).ToString) <> 0 Then
                myLineShape = New LineShape
                myLineMapShape = New LineMapShape(myLineShape.FromXMLFile(xmlFile))
                myLineMapShape.Name = "Line " & Map1.MapShapes.Count + 1
                myLineMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New Drawing.SolidBrush(Color.Black)))
                Map1.MapShapes.Add(myLineMapShape)
                ComboBoxShape1.Items.Add(myLineMapShape.Name)
            ElseIf InStr(xmlFile, GetType(PointShape).ToString) <> 0 Then
                myPointShape = New PointShape
                myPointMapShape = New PointMapShape(myPointShape.FromXMLFile(xmlFile))
                myPointMapShape.Name = "Point " & Map1.MapShapes.Count + 1
                myPointMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New Drawing.SolidBrush(Color.Black)))
                Map1.MapShapes.Add(myPointMapShape)
                ComboBoxShape1.Items.Add(myPointMapShape.Name)
            ElseIf InStr(xmlFile, GetType(Ellipse).ToString) <> 0 Then
                ellipseShape = New Ellipse
                myAreaMapShape = New AreaMapShape(ellipseShape.FromXMLFile(xmlFile))
                myAreaMapShape.Name = "Ellipse " + (Map1.MapShapes.Count + 1).ToString
                myAreaMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New Drawing.SolidBrush(Color.Black)))
                Map1.MapShapes.Add(myAreaMapShape)
                ComboBoxShape1.Items.Add(myAreaMapShape.Name)
            ElseIf InStr(xmlFile, GetType(MultiPoint).ToString()) <> 0 Then
                multiPointShape = New MultiPoint
                myPointMapShape = New PointMapShape(multiPointShape.FromXMLFile(xmlFile))
                myPointMapShape.Name = "MultiPoint " & Map1.MapShapes.Count + 1
                myPointMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New Drawing.SolidBrush(Color.Black)))
                Map1.MapShapes.Add(myPointMapShape)
                ComboBoxShape1.Items.Add(myPointMapShape.Name)
            ElseIf InStr(xmlFile, GetType(MultiLine).ToString) <> 0 Then
                multiLineShape = New MultiLine
                myLineMapShape = New LineMapShape(multiLineShape.FromXMLFile(xmlFile))
                myLineMapShape.Name = "MultiLine " & Map1.MapShapes.Count + 1
                myLineMapShape.TextSymbols.Add(New TextSymbol(New Font("Arial", 9, FontStyle.Bold), New Drawing.SolidBrush(Color.Black)))
                Map1.MapShapes.Add(myLineMapShape)
                ComboBoxShape1.Items.Add(myLineMapShape.Name)
            End If
        Next xmlFile
        ' Redraws the map once after all files are added, and again after a reset rebuilds the
        ' list.
        Map1.Refresh()

    End Sub

    ''' <summary>
    ''' Area and line shapes are scaled through ScaleUp. A point map shape is changed only when it
    ''' holds a MultiPoint, which is dilated, and a single point is left as it is.
    ''' </summary>
    Private Sub btnScaleUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScaleUp.Click
        If TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is AreaMapShape Then
            ' The text box string is passed straight in and relies on VB's implicit conversion, so
            ' non-numeric text raises a cast error.
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape.ScaleUp(txtScaleUp1.Text)
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is LineMapShape Then
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), LineMapShape).Shape.ScaleUp(txtScaleUp1.Text)
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is PointMapShape Then
            If (TypeOf CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), PointMapShape).Shape Is MultiPoint) Then
                CType(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), PointMapShape).Shape, MultiPoint).Dilate(txtScaleUp1.Text)
            End If
        End If
        Map1.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' Mirrors the scale-up handler: area and line shapes use ScaleDown, a MultiPoint is condensed,
    ''' and a single point is left unchanged.
    ''' </summary>
    Private Sub btnScaleDown1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScaleDown1.Click
        If TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is AreaMapShape Then
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape.ScaleDown(txtScaleDown1.Text)
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is LineMapShape Then
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), LineMapShape).Shape.ScaleDown(txtScaleDown1.Text)
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is PointMapShape Then
            If (TypeOf CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), PointMapShape).Shape Is MultiPoint) Then
                CType(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), PointMapShape).Shape, MultiPoint).Condense(txtScaleDown1.Text)
            End If
        End If
        Map1.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' Rotates the selected shape by the degrees typed in txtDegree1, and the centre of rotation
    ''' depends on the shape kind.
    ''' </summary>
    Private Sub btnRotate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRotate1.Click
        Dim myPolygon As Polygon
        Dim myMultiPoint As MultiPoint
        If TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is AreaMapShape Then
            ' Ellipses and straight rectangles are checked before the plain Polygon branch. Each
            ' is turned into a polygon, rotated about its centroid, and stored back in place of
            ' the original shape. After that the shape falls into the Polygon branch on later
            ' rotations.
            If TypeOf CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape Is Ellipse Then
                myPolygon = CType(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape, Ellipse).ToPolygon
                myPolygon.Rotate(myPolygon.Centroid(Map1.MapUnit), txtDegree1.Text)
                CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape = myPolygon
            ElseIf TypeOf CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape Is StraightRectangle Then
                myPolygon = CType(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape, StraightRectangle).ToPolygon
                myPolygon.Rotate(myPolygon.Centroid(Map1.MapUnit), txtDegree1.Text)
                CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape = myPolygon
            ElseIf TypeOf CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape Is Polygon Then
                myPolygon = CType(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape, Polygon)
                ' A polygon is rotated in place about its own centroid, worked out in the map
                ' unit.
                CType(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape, Polygon).Rotate(myPolygon.Centroid(Map1.MapUnit), txtDegree1.Text)
            End If
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is LineMapShape Then
            ' Lines turn about the centre of their bounding envelope rather than a centroid.
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), LineMapShape).Shape.Rotate(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), LineMapShape).Shape.Envelope.Center, txtDegree1.Text)
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is PointMapShape Then
            ' Only a MultiPoint is rotated, about its centroid. A single point is left alone.
            If TypeOf CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), PointMapShape).Shape Is MultiPoint Then
                myMultiPoint = CType(CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), PointMapShape).Shape, MultiPoint)
                myMultiPoint.Rotate(myMultiPoint.Centroid, txtDegree1.Text)
            End If
        End If

        ' RefreshDynamic redraws the shapes after the change.
        Map1.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' Moves the selected shape by the typed horizontal and vertical distances, read as miles and
    ''' converted into the map unit. Unlike scaling and rotation, this also applies to single
    ''' points.
    ''' </summary>
    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        If TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is AreaMapShape Then
            ' CSng throws if either text box is not a number, and in that case the shape is not
            ' moved.
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), AreaMapShape).Shape.Translate(CSng(txtHorizontalDistance.Text), CSng(txtVerticalDistance.Text), Map1.MapUnit, MapLengthUnits.Miles)
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is LineMapShape Then
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), LineMapShape).Shape.Translate(CSng(txtHorizontalDistance.Text), CSng(txtVerticalDistance.Text), Map1.MapUnit, MapLengthUnits.Miles)
        ElseIf TypeOf Map1.MapShapes.Item(ComboBoxShape1.SelectedItem) Is PointMapShape Then
            CType(Map1.MapShapes.Item(ComboBoxShape1.SelectedItem), PointMapShape).Shape.Translate(CSng(txtHorizontalDistance.Text), CSng(txtVerticalDistance.Text), Map1.MapUnit, MapLengthUnits.Miles)
        End If
        Map1.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' Reloading from the XML files discards every scale, rotation, move and polygon replacement
    ''' made since the last load.
    ''' </summary>
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim selected As Integer = ComboBoxShape1.SelectedIndex
        ' Both lists are cleared before LoadShapes, so new names number again from 1 and match the
        ' old ones.
        Map1.MapShapes.Clear()
        ComboBoxShape1.Items.Clear()
        LoadShapes()
        ' Restores the previous selection by position. This holds only while the same set of files
        ' loads in the same order.
        ComboBoxShape1.SelectedIndex = selected
        Map1.RefreshDynamic()
    End Sub

    ''' <summary>
    ''' Shows the pointer position three ways: degrees-minutes-seconds, raw world coordinates, and
    ''' screen pixels.
    ''' </summary>
    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim worldPoint As PointR
        ' Converts the pixel position to a world coordinate in the map's unit.
        worldPoint = Map1.ToWorldCoordinate(e.X, e.Y)
        StatusBar1.Panels(0).Text = DecimalDegrees.DecimalDegreesToDMS(worldPoint)
        StatusBar1.Panels(1).Text = "X: " & worldPoint.X & "  Y: " & worldPoint.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    ''' <summary>
    ''' Buttons are told apart by their caption text, so renaming a button's Text breaks its case
    ''' here.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case e.Button.Text
            ' Track zoom and pan switch the map's mouse mode and stay shown as pushed. The zoom
            ' and pan steps that follow act once with fixed amounts.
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
            ' Select resets the mouse mode and toggles the pushed state. If the button was pushed,
            ' it is released and every shape is selected; otherwise it is pushed and every shape
            ' is deselected.
            Case "Select"
                Map1.Mode = ModeType.None
                If e.Button.Pushed Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If
        End Select

        ' Releases every button except the one just clicked, so at most one button shows as pushed
        ' after any click.
        Dim myToobarButton As ToolBarButton
        For Each myToobarButton In ToolBar1.Buttons
            If myToobarButton IsNot e.Button Then
                myToobarButton.Pushed = False
            End If
        Next
    End Sub
End Class
