' A map form that demonstrates polygon set operations (union, overlap, difference, xor) on two
' working polygons and draws the inputs, the result and numbered result points over the map. The
' load handler seeds the shared fields, toolbar tracking modes let the user draw new shapes, and
' each finished shape replaces a working field and is also written to an XML file. Button handlers
' compute into mResultPolygon or mMultiPoint and then request a redraw, and the after-draw handler
' paints whatever the fields hold at that moment. The load button reads the saved XML files back,
' using each file name to pick the shape type.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports MapSuite
Imports MapSuite.Winforms

Public Class GeometricFunctionsApp
    ''' <summary>
    ''' The two operands of every set operation. mPolygon1 must be set before any operation button
    ''' does work, and mPolygon2 takes precedence over mEllipse and mStraightRectangle as the second
    ''' operand.
    ''' </summary>
    Dim mPolygon1, mPolygon2 As Geometry.Polygon
    Dim mEllipse As Geometry.Ellipse
    Dim mStraightRectangle As Geometry.StraightRectangle
    Dim mResultPolygon As Geometry.Polygon
    Dim mMultiPoint As Geometry.MultiPoint
    ''' <summary>
    ''' Created at construction and never reassigned, so the after-draw handler always has an
    ''' instance to draw.
    ''' </summary>
    Dim mPointShape As New Geometry.PointShape

    Private Sub GeometricFunctionsApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Kilometers

        ' Shows the region from 0 to 10 on both axes, so the second part of mPolygon2, which
        ' reaches x = 13, is drawn partly beyond the right edge.
        Map1.CurrentExtent = New Geometry.RectangleR(0, 10, 10, 0)

        mPolygon1 = New Geometry.Polygon
        Dim mt As New Geometry.MultiPoint
        mt.Points.Add(New Geometry.PointShape(4, 7))
        mt.Points.Add(New Geometry.PointShape(2, 3))
        mt.Points.Add(New Geometry.PointShape(3.4, 3.6))
        mt.Points.Add(New Geometry.PointShape(6, 2))
        mt.Points.Add(New Geometry.PointShape(7, 6))
        ' A five-vertex part around the centre of the view.
        mPolygon1.Parts.Add(mt)

        mPolygon2 = New Geometry.Polygon
        Dim mt2 As New Geometry.MultiPoint
        mt2.Points.Add(New Geometry.PointShape(1, 4))
        mt2.Points.Add(New Geometry.PointShape(0, 2))
        mt2.Points.Add(New Geometry.PointShape(4, 1))
        mt2.Points.Add(New Geometry.PointShape(5, 3))

        ' mPolygon2 gets two separate parts, the one added here and mt3, so operations against it
        ' act on a two-piece shape.
        mPolygon2.Parts.Add(mt2)


        Dim mt3 As New Geometry.MultiPoint
        mt3.Points.Add(New Geometry.PointShape(9, 4))
        mt3.Points.Add(New Geometry.PointShape(8, 1))
        mt3.Points.Add(New Geometry.PointShape(12, 1))
        mt3.Points.Add(New Geometry.PointShape(13, 5))


        mPolygon2.Parts.Add(mt3)
        ' (2, 3) is also a vertex of mPolygon1, so the plain point marker sits on that polygon's
        ' outline.
        mPointShape.X = 2
        mPointShape.Y = 3
        mPolygon2.Contains(mPointShape)
        Map1.RefreshDynamic()
    End Sub

    Private Sub btnUnion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUnion.Click
        If mPolygon1 Is Nothing Then Exit Sub

        ' Only the vertex set is computed here, and mResultPolygon keeps whatever an earlier
        ' operation left in it.
        mMultiPoint = mPolygon1.GetUnionMultiPoint(mPolygon2)
        Map1.RefreshDynamic()

    End Sub

    Private Sub btnBuffer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuffer.Click
        If mPolygon1 Is Nothing Then Exit Sub
        ' The first non-Nothing operand in the order polygon, ellipse, rectangle is used. If all
        ' three are Nothing, mResultPolygon keeps its previous value.
        If Not mPolygon2 Is Nothing Then
            mResultPolygon = mPolygon1.Union(mPolygon2)
        ElseIf Not mEllipse Is Nothing Then
            mResultPolygon = mPolygon1.Union(mEllipse)
        ElseIf Not mStraightRectangle Is Nothing Then
            mResultPolygon = mPolygon1.Union(mStraightRectangle)
        End If
        Map1.RefreshDynamic()
    End Sub

    Private Sub btnOverlap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOverlap.Click
        If mPolygon1 Is Nothing Then Exit Sub
        ' Fills mMultiPoint with the vertices that the after-draw handler labels, while the branch
        ' below computes the overlap area itself.
        mMultiPoint = mPolygon1.GetOverlappingMultiPoint(mPolygon2)
        If Not mPolygon2 Is Nothing Then
            mResultPolygon = mPolygon1.OverLap(mPolygon2)
        ElseIf Not mEllipse Is Nothing Then
            mResultPolygon = mPolygon1.OverLap(mEllipse)
        ElseIf Not mStraightRectangle Is Nothing Then
            mResultPolygon = mPolygon1.OverLap(mStraightRectangle)
        End If
        Map1.RefreshDynamic()
    End Sub

    Private Sub btnDifference_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDifference.Click
        If mPolygon1 Is Nothing Then Exit Sub
        ' Same pattern as overlap: vertex points for labelling first, then the area result from
        ' the first available second operand.
        mMultiPoint = mPolygon1.GetDifferenceMultiPoint(mPolygon2)
        If Not mPolygon2 Is Nothing Then
            mResultPolygon = mPolygon1.Difference(mPolygon2)
        ElseIf Not mEllipse Is Nothing Then
            mResultPolygon = mPolygon1.Difference(mEllipse)
        ElseIf Not mStraightRectangle Is Nothing Then
            mResultPolygon = mPolygon1.Difference(mStraightRectangle)
        End If
        Map1.RefreshDynamic()
    End Sub

    Private Sub btnXOr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXOr.Click
        If mPolygon1 Is Nothing Then Exit Sub
        ' Only the xor vertices are produced, and no area result is computed for this operation.
        mMultiPoint = mPolygon1.GetXOrMultiPoint(mPolygon2)
        Map1.RefreshDynamic()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' After this reset the next tracked polygon becomes mPolygon1 again. mResultPolygon is not
        ' touched.
        mPolygon1 = Nothing
        mPolygon2 = Nothing
        mMultiPoint = Nothing
        mEllipse = Nothing
        mStraightRectangle = Nothing
        Map1.RefreshDynamic()
    End Sub

    Private Sub Map1_AfterMapDraw(ByVal g As System.Drawing.Graphics) Handles Map1.AfterMapDraw
        ' Input shapes use 50-alpha fills so overlaps stay visible. The result is drawn after them
        ' with a thick red pen and a denser fill so it sits on top.
        Map1.DrawShape(mPolygon1, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.FromArgb(50, Color.Green))), g)
        Map1.DrawShape(mPolygon2, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.FromArgb(50, Color.Blue))), g)
        Map1.DrawShape(mEllipse, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.FromArgb(50, Color.Green))), g)
        Map1.DrawShape(mStraightRectangle, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.FromArgb(50, Color.Blue))), g)
        Map1.DrawShape(mResultPolygon, New AreaSymbol(New Pen(Color.Red, 5), New SolidBrush(Color.FromArgb(150, Color.Yellow))), g)
        Map1.DrawShape(mMultiPoint, New PointSymbol(PointStyleEnum.Circle, New Pen(Color.Black), New SolidBrush(Color.Red), 10), g)
        ' Me. is needed because the loop below declares a local with the same name that would
        ' otherwise hide the field.
        Map1.DrawShape(Me.mPointShape, New PointSymbol(PointStyleEnum.Circle), g)


        ' index starts at the Integer default of 0, so labels read 0, 1, 2 … in the order the
        ' points appear in mMultiPoint.
        Dim index As Integer
        Dim mPointShape As Geometry.PointShape
        If Not mMultiPoint Is Nothing Then
            For Each mPointShape In mMultiPoint.Points
                Map1.DrawText(index, New TextSymbol(New Font("Arial", 12, FontStyle.Bold), New SolidBrush(Color.Black)), mPointShape.X, mPointShape.Y, g)
                index += 1
            Next
        End If
    End Sub

    Private Sub Map1_FinishedTrackShape(ByVal Shape As MapSuite.Geometry.BaseShape) Handles Map1.FinishedTrackShape
        If TypeOf Shape Is Geometry.BasePointShape Then
        ElseIf TypeOf Shape Is Geometry.BaseLineShape Then
        ElseIf TypeOf Shape Is Geometry.BaseAreaShape Then
            ' The first tracked polygon fills mPolygon1, and each later one overwrites mPolygon2.
            ' For example, after Clear, drawing three polygons leaves the first and third as the
            ' operands.
            If TypeOf Shape Is Geometry.Polygon Then
                If mPolygon1 Is Nothing Then
                    mPolygon1 = CType(Shape, Geometry.Polygon)
                Else
                    mPolygon2 = CType(Shape, Geometry.Polygon)
                End If

            ElseIf TypeOf Shape Is Geometry.Ellipse Then
                ' A tracked ellipse is converted to a polygon and stored as the second operand,
                ' replacing any current mPolygon2.
                mPolygon2 = CType(Shape, Geometry.Ellipse).ToPolygon
            ElseIf TypeOf Shape Is Geometry.StraightRectangle Then
                mStraightRectangle = CType(Shape, Geometry.StraightRectangle)
            End If

        End If

        ' Every finished shape is saved, whatever its type. A GUID keeps the file names unique,
        ' and the load button picks the type by looking for a type name inside the file name, so
        ' this name must contain the text that GetType(...).ToString yields. The relative path
        ' resolves against the process working directory.
        Shape.ToXMLFile("..\sampledata\tempxml\" & Shape.ToString & " " & Guid.NewGuid.ToString & ".xml")

        Map1.RefreshDynamic()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case e.Button.Text
            Case "ZIT"
                ' Tracking and pan buttons are shown pushed to mark the active mode, and the loop
                ' after the Select un-pushes every other button.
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
                ' Uses the same tracking mode as the Point button.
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


            Case "Select"
                Map1.Mode = ModeType.None

                ' Each click flips the button's pushed state. Going from pushed to released
                ' selects all map shapes, and the opposite direction deselects them.
                If e.Button.Pushed Then
                    e.Button.Pushed = False
                    Map1.MapShapes.SelectAll()
                Else
                    e.Button.Pushed = True
                    Map1.MapShapes.DeselectAll()
                End If


        End Select

        Dim barButton As ToolBarButton

        ' Runs for every button text, including zoom and pan actions that did not push anything,
        ' so any click clears the pushed look from all other buttons.
        For Each barButton In ToolBar1.Buttons
            If barButton Is e.Button Then Continue For
            barButton.Pushed = False
        Next

    End Sub

    Private Sub Map1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Map1.MouseMove
        Dim worldCoordinate As Geometry.PointR = Map1.ToWorldCoordinate(e.X, e.Y)
        ' Panel 1 shows map coordinates in the map's units and panel 2 shows the raw pixel
        ' position.
        StatusBar1.Panels(1).Text = "X: " & worldCoordinate.X & "  Y: " & worldCoordinate.Y
        StatusBar1.Panels(2).Text = "X: " & e.X & "  Y: " & e.Y
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Deletes every saved XML file. If Kill raises an error, the Catch discards it and the
            ' shape clearing and refresh below are skipped.
            FileSystem.Kill("..\sampledata\tempxml\*.xml")
            Map1.MapShapes.Clear()
            Map1.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnClear1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear1.Click
        ' Clears only the shapes added to the map collection. The working polygon fields and their
        ' drawing are left as they are.
        Map1.MapShapes.Clear()
        Map1.Refresh()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim fileinfos() As String = Directory.GetFiles("..\sampledata\tempxml")
        For Each fileinfo As String In fileinfos
            ' InStr returns the match position, and any non-zero value counts as True. Checks run
            ' top to bottom and the first type name found in the full path wins.
            If InStr(fileinfo, GetType(Geometry.Polygon).ToString) Then
                ' Only the first two polygon files found fill empty operand fields. Further
                ' polygon files are skipped, and polygon files are never added to MapShapes.
                If mPolygon1 Is Nothing Then
                    mPolygon1 = New Geometry.Polygon
                    ' The result of FromXMLFile replaces the freshly created instance, which only
                    ' serves to make the call.
                    mPolygon1 = mPolygon1.FromXMLFile(fileinfo)
                ElseIf mPolygon2 Is Nothing Then
                    mPolygon2 = New Geometry.Polygon
                    mPolygon2 = mPolygon2.FromXMLFile(fileinfo)
                End If
            ElseIf InStr(fileinfo, GetType(Geometry.StraightRectangle).ToString) Then
                Dim mStraightRectangle As New Geometry.StraightRectangle
                ' Non-polygon shapes go into the map's shape collection wrapped by geometry kind
                ' (area, line or point) rather than into the operand fields, so they are displayed
                ' but play no part in the set operations.
                Me.Map1.MapShapes.Add(New AreaMapShape(mStraightRectangle.FromXMLFile(fileinfo)))
            ElseIf InStr(fileinfo, GetType(Geometry.LineShape).ToString) Then
                Dim mLineShape As New Geometry.LineShape
                Me.Map1.MapShapes.Add(New LineMapShape(mLineShape.FromXMLFile(fileinfo)))
            ElseIf InStr(fileinfo, GetType(Geometry.PointShape).ToString) Then
                Dim mPointShape As New Geometry.PointShape
                Me.Map1.MapShapes.Add(New PointMapShape(mPointShape.FromXMLFile(fileinfo)))
            ElseIf InStr(fileinfo, GetType(Geometry.Ellipse).ToString) Then
                Dim msEllipse As New Geometry.Ellipse
                Me.Map1.MapShapes.Add(New AreaMapShape(msEllipse.FromXMLFile(fileinfo)))
            ElseIf InStr(fileinfo, GetType(Geometry.MultiPoint).ToString) Then
                Dim msMultiPoint As New Geometry.MultiPoint
                Me.Map1.MapShapes.Add(New PointMapShape(msMultiPoint.FromXMLFile(fileinfo)))
            ElseIf InStr(fileinfo, GetType(Geometry.MultiLine).ToString) Then
                Dim mMultiLine As New Geometry.MultiLine
                Me.Map1.MapShapes.Add(New LineMapShape(mMultiLine.FromXMLFile(fileinfo)))
            End If
        Next
        Map1.Refresh()

    End Sub
End Class
