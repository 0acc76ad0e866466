' Stand-in for the map library: the map control (drawing, extent and its history, mouse modes, tracking).
Namespace MapSuite.Winforms
    Public Class Map
        Inherits Control

        Public Event AfterLayerDraw(ByVal G As Graphics, ByVal Layer As Layer)
        Public Event AfterLabelsOfLayersDraw(ByVal G As Graphics)
        Public Event AfterMapDraw(ByVal g As Graphics)
        Public Event TrackShapesDraw(ByVal X As Integer, ByVal Y As Integer, ByVal G As Graphics)
        Public Event FinishedTrackShape(ByVal Shape As Geometry.BaseShape)
        Public Event MapNewScaleFactor(ByVal Extent As Geometry.RectangleR, ByVal MapWidth As Integer, ByVal MapHeight As Integer, ByVal MapUnit As Geometry.MapLengthUnits)
        Public Event MapShapesCleared(ByVal Count As Integer)
        Friend Event ExtentChanged()

        Public Property CanvasColor As Color = Color.White
        Public Property CanvasBrush As Brush
        Public Property SmoothingMode As Drawing2D.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        Public ReadOnly Property Layers As New List(Of Layer)
        Public ReadOnly Property ImageLayers As New List(Of ImageLayer)
        Public ReadOnly Property MapShapes As New MapShapes()
        Public ReadOnly Property TrackLine As New LineTrackShape With {.Map = Me, .Kind = ModeType.TrackLine}
        Public ReadOnly Property TrackPolygon As New AreaTrackShape With {.Map = Me, .Kind = ModeType.TrackPolygon}
        Public ReadOnly Property TrackRectangle As New AreaTrackShape With {.Map = Me, .Kind = ModeType.TrackRectangle}
        Public ReadOnly Property TrackCircle As New AreaTrackShape With {.Map = Me, .Kind = ModeType.TrackCircle}
        Public ReadOnly Property TrackEllipse As New AreaTrackShape With {.Map = Me, .Kind = ModeType.TrackEllipse}

        Private mMapUnit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.DecimalDegrees
        Private mMode As ModeType
        Private mRequested, mExtent As Geometry.RectangleR
        Private mScale As Double
        Private ReadOnly mHistory As New Stack(Of Geometry.RectangleR)
        Private mCache As Bitmap
        Private mQuick As Boolean          ' the next paint only moves the pointer's drawing over the cached map
        Private mDrawView As MapView       ' the view of the draw in progress, for DrawShape and DrawText
        Private mActive As TrackShape      ' the shape being tracked
        Private mDown, mMouse As Point
        Private mPressed As Boolean
        Private mDrag As BaseMapShape
        Private mLast As Geometry.PointR
        Private mPrint As Drawing.Printing.PrintDocument

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            AddHandler MapShapes.Cleared, Sub(count As Integer) RaiseEvent MapShapesCleared(count)
        End Sub

        Public Property MapUnit() As Geometry.MapLengthUnits
            Get
                Return mMapUnit
            End Get
            Set(ByVal value As Geometry.MapLengthUnits)
                mMapUnit = value : Invalidate()
            End Set
        End Property

        Public Property Mode() As ModeType
            Get
                Return mMode
            End Get
            Set(ByVal value As ModeType)
                mMode = value : mActive = Nothing : mPressed = False
                For Each t As TrackShape In {TrackLine, TrackPolygon, TrackRectangle, TrackCircle, TrackEllipse}
                    t.Pts.Clear()
                Next
                TrackRectangle.ZoomTool = (value = ModeType.TrackZoomIn)
                Invalidate()
            End Set
        End Property

        ' Setting keeps the centre and widens the short side to the control's shape; the old extent goes on the history.
        Public Property CurrentExtent() As Geometry.RectangleR
            Get
                Return Extent().Copy()
            End Get
            Set(ByVal value As Geometry.RectangleR)
                SetExtent(value, True)
            End Set
        End Property

        Public ReadOnly Property FullExtent() As Geometry.RectangleR
            Get
                Dim e As New NetTopologySuite.Geometries.Envelope()
                For Each l As Layer In Layers : e.ExpandToInclude(l.Extent.ToEnvelope()) : Next
                For Each l As ImageLayer In ImageLayers : e.ExpandToInclude(l.Extent.ToEnvelope()) : Next
                If e.IsNull Then
                    For Each s As BaseMapShape In MapShapes : e.ExpandToInclude(s.BaseShape.Envelope.ToRectangleR().ToEnvelope()) : Next
                End If
                If e.IsNull Then Return If(mExtent Is Nothing, New Geometry.RectangleR(-180, 90, 180, -90), mExtent.Copy())
                Return Geometry.RectangleR.FromEnvelope(e)
            End Get
        End Property

        Private Function Extent() As Geometry.RectangleR
            If mExtent Is Nothing Then SetExtent(FullExtent, False)
            Return mExtent
        End Function

        Private Sub SetExtent(ByVal r As Geometry.RectangleR, ByVal push As Boolean)
            If push AndAlso mExtent IsNot Nothing Then mHistory.Push(mExtent.Copy())
            mRequested = r.Copy() : Fit()
        End Sub

        ' The requested extent widened to the control's aspect; a new scale is announced.
        Private Sub Fit()
            Dim w As Double = mRequested.Width, h As Double = mRequested.Height, cw As Integer = Math.Max(ClientSize.Width, 1), ch As Integer = Math.Max(ClientSize.Height, 1)
            Dim cx As Double = (mRequested.UpperLeftX + mRequested.LowerRightX) / 2, cy As Double = (mRequested.UpperLeftY + mRequested.LowerRightY) / 2
            If w * ch < h * cw Then w = h * cw / ch Else h = w * ch / cw
            mExtent = New Geometry.RectangleR(cx - w / 2, cy + h / 2, cx + w / 2, cy - h / 2)
            If w / cw <> mScale Then
                mScale = w / cw
                RaiseEvent MapNewScaleFactor(mExtent.Copy(), Width, Height, MapUnit)
            End If
            RaiseEvent ExtentChanged()
            mQuick = False : Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            If mRequested IsNot Nothing Then Fit()
            MyBase.OnResize(e)
        End Sub

        Public Sub ZoomIn(ByVal percentage As Double)
            Dim r As Geometry.RectangleR = CurrentExtent : r.ScaleDown(percentage) : CurrentExtent = r
        End Sub

        Public Sub ZoomOut(ByVal percentage As Double)
            Dim r As Geometry.RectangleR = CurrentExtent : r.ScaleUp(percentage) : CurrentExtent = r
        End Sub

        Public Sub Pan(ByVal direction As PanDirection, ByVal percentage As Double)
            Dim r As Geometry.RectangleR = CurrentExtent, dx As Double = r.Width * percentage / 100, dy As Double = r.Height * percentage / 100
            Select Case direction
                Case PanDirection.Left : Shift(r, -dx, 0)
                Case PanDirection.Right : Shift(r, dx, 0)
                Case PanDirection.Up : Shift(r, 0, dy)
                Case PanDirection.Down : Shift(r, 0, -dy)
            End Select
            CurrentExtent = r
        End Sub

        Private Shared Sub Shift(ByVal r As Geometry.RectangleR, ByVal dx As Double, ByVal dy As Double)
            r.UpperLeftX += dx : r.LowerRightX += dx : r.UpperLeftY += dy : r.LowerRightY += dy
        End Sub

        Public Sub GetPreviousExtent()
            If mHistory.Count > 0 Then SetExtent(mHistory.Pop(), False)
        End Sub

        Public Sub ToggleMapExtents()
            If mHistory.Count = 0 Then Return
            Dim previous As Geometry.RectangleR = mHistory.Pop()
            mHistory.Push(Extent().Copy()) : SetExtent(previous, False)
        End Sub

        Public Overrides Sub Refresh()
            mQuick = False : MyBase.Refresh()
        End Sub

        Public Sub RefreshDynamic()
            Refresh()
        End Sub

        Friend ReadOnly Property View() As MapView
            Get
                Return New MapView(Extent(), ClientSize.Width, ClientSize.Height, MapUnit)
            End Get
        End Property

        Public Function ToWorldCoordinate(ByVal x As Integer, ByVal y As Integer) As Geometry.PointR
            Return View.ToWorld(x, y)
        End Function

        Public Function ToCanvasCoordinate(ByVal x As Double, ByVal y As Double) As PointF
            Return View.ToCanvas(x, y)
        End Function

        ' The world distance (map units) between two canvas points.
        Public Function DistanceToWorldCoordinate(ByVal p1 As PointF, ByVal p2 As PointF) As Double
            Return Math.Sqrt((p1.X - p2.X) ^ 2 + (p1.Y - p2.Y) ^ 2) * View.Resolution
        End Function

        Public Sub DrawShape(ByVal shape As Geometry.BaseShape, ByVal symbol As Symbol, ByVal g As Graphics)
            If shape IsNot Nothing Then symbol.Draw(g, shape, If(mDrawView, View))
        End Sub

        Public Sub DrawText(ByVal text As String, ByVal symbol As TextSymbol, ByVal x As Double, ByVal y As Double, ByVal g As Graphics)
            symbol.DrawText(g, text, If(mDrawView, View).ToCanvas(x, y), 0)
        End Sub

        ' One whole map draw, in the library's order.
        Private Sub Render(ByVal g As Graphics, ByVal v As MapView)
            mDrawView = v
            g.SmoothingMode = SmoothingMode
            g.Clear(CanvasColor)
            If CanvasBrush IsNot Nothing Then g.FillRectangle(CanvasBrush, 0, 0, v.Width, v.Height)
            For Each l As ImageLayer In ImageLayers.ToList() : l.Draw(g, v) : Next
            For Each l As Layer In Layers.ToList()
                l.Draw(g, v) : RaiseEvent AfterLayerDraw(g, l)
            Next
            For Each l As Layer In Layers.ToList() : l.DrawLabels(g, v) : Next
            RaiseEvent AfterLabelsOfLayersDraw(g)
            For Each s As BaseMapShape In MapShapes.Cast(Of BaseMapShape).ToList() : s.Draw(g, v) : Next
            RaiseEvent AfterMapDraw(g)
            mDrawView = Nothing
        End Sub

        Private Function Snapshot() As Bitmap
            Dim b As New Bitmap(Math.Max(ClientSize.Width, 1), Math.Max(ClientSize.Height, 1))
            Using g As Graphics = Graphics.FromImage(b)
                Render(g, View)
            End Using
            Return b
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If mCache Is Nothing OrElse Not mQuick OrElse mCache.Size <> ClientSize Then
                If mCache IsNot Nothing Then mCache.Dispose()
                mCache = Snapshot()
            End If
            mQuick = False
            If mPressed AndAlso mMode = ModeType.Pan Then
                e.Graphics.Clear(CanvasColor)
                e.Graphics.DrawImage(mCache, mMouse.X - mDown.X, mMouse.Y - mDown.Y)
            Else
                e.Graphics.DrawImage(mCache, 0, 0)
            End If
            If mActive IsNot Nothing Then
                e.Graphics.SmoothingMode = SmoothingMode
                mActive.Draw(e.Graphics, View)
                RaiseEvent TrackShapesDraw(mMouse.X, mMouse.Y, e.Graphics)
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub Quick()
            mQuick = True : Invalidate()
        End Sub

        Private Function Tracker() As TrackShape
            Select Case mMode
                Case ModeType.TrackLine : Return TrackLine
                Case ModeType.TrackPolygon : Return TrackPolygon
                Case ModeType.TrackRectangle, ModeType.TrackZoomIn : Return TrackRectangle
                Case ModeType.TrackCircle : Return TrackCircle
                Case ModeType.TrackEllipse : Return TrackEllipse
            End Select
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                Dim p As Geometry.PointR = ToWorldCoordinate(e.X, e.Y), t As TrackShape = Tracker()
                mDown = e.Location : mMouse = e.Location : mLast = p : mPressed = True
                Select Case mMode
                    Case ModeType.None
                        mDrag = Nothing
                        For i As Integer = MapShapes.Count - 1 To 0 Step -1
                            Dim s As BaseMapShape = MapShapes(i)
                            If s.Active AndAlso s.HitTest(p, 3 * View.Resolution) Then
                                If s.Selected Then
                                    If s.Drageable Then mDrag = s
                                Else
                                    s.Selected = True : Refresh()
                                End If
                                Exit For
                            End If
                        Next
                    Case ModeType.TrackLine, ModeType.TrackPolygon
                        If e.Clicks > 1 Then
                            mPressed = False : Finish(t)
                        Else
                            If t.Pts.Count = 0 Then t.Pts.Add(p) Else t.Pts(t.Pts.Count - 1) = p
                            t.Pts.Add(New Geometry.PointR(p.X, p.Y)) : mActive = t : Quick()
                        End If
                    Case ModeType.TrackRectangle, ModeType.TrackZoomIn, ModeType.TrackCircle, ModeType.TrackEllipse
                        t.Pts.Clear() : t.Pts.Add(p) : t.Pts.Add(New Geometry.PointR(p.X, p.Y)) : mActive = t : Quick()
                End Select
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim p As Geometry.PointR = ToWorldCoordinate(e.X, e.Y), t As TrackShape = Tracker()
            mMouse = e.Location
            If mPressed AndAlso mMode = ModeType.None AndAlso mDrag IsNot Nothing Then
                mDrag.BaseShape.Translate(p.X - mLast.X, p.Y - mLast.Y, MapUnit, MapUnit) : mLast = p : Refresh()
            ElseIf mPressed AndAlso mMode = ModeType.Pan Then
                Quick()
            ElseIf mActive IsNot Nothing AndAlso (mPressed OrElse mMode = ModeType.TrackLine OrElse mMode = ModeType.TrackPolygon) Then
                t.Pts(t.Pts.Count - 1) = p : Quick()
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            If mPressed AndAlso e.Button = MouseButtons.Left Then
                mPressed = False
                Dim p As Geometry.PointR = ToWorldCoordinate(e.X, e.Y), t As TrackShape = Tracker()
                Dim moved As Boolean = Math.Abs(e.X - mDown.X) + Math.Abs(e.Y - mDown.Y) > 3
                Select Case mMode
                    Case ModeType.None
                        mDrag = Nothing
                    Case ModeType.Pan
                        Dim r As Geometry.RectangleR = CurrentExtent, d As Geometry.PointR = ToWorldCoordinate(mDown.X, mDown.Y)
                        Shift(r, d.X - p.X, d.Y - p.Y)
                        If moved Then CurrentExtent = r Else Invalidate()
                    Case ModeType.TrackPoint
                        RaiseEvent FinishedTrackShape(New Geometry.PointShape(p.X, p.Y))
                    Case ModeType.TrackZoomIn
                        mActive = Nothing
                        If moved Then
                            CurrentExtent = CType(t.Build(True), Geometry.StraightRectangle).ToRectangleR()
                        Else
                            Dim r As Geometry.RectangleR = CurrentExtent
                            CurrentExtent = New Geometry.RectangleR(p.X + (r.UpperLeftX - p.X) * 0.6, p.Y + (r.UpperLeftY - p.Y) * 0.6, p.X + (r.LowerRightX - p.X) * 0.6, p.Y + (r.LowerRightY - p.Y) * 0.6)
                        End If
                        t.Pts.Clear()
                    Case ModeType.TrackRectangle, ModeType.TrackCircle, ModeType.TrackEllipse
                        If moved Then
                            Finish(t)
                        Else
                            mActive = Nothing : t.Pts.Clear() : Invalidate()
                        End If
                End Select
            End If
            MyBase.OnMouseUp(e)
        End Sub

        ' Hands the finished shape (world coordinates) to FinishedTrackShape, then clears the measures.
        Private Sub Finish(ByVal t As TrackShape)
            Dim s As Geometry.BaseShape = t.Build(True)
            mActive = Nothing
            If s IsNot Nothing Then RaiseEvent FinishedTrackShape(s)
            t.Pts.Clear() : Invalidate()
        End Sub

        ' Prints the current map, as large as the page's margins allow.
        Public ReadOnly Property PrintDocument() As Drawing.Printing.PrintDocument
            Get
                If mPrint Is Nothing Then
                    mPrint = New Drawing.Printing.PrintDocument()
                    AddHandler mPrint.PrintPage, Sub(sender As Object, e As Drawing.Printing.PrintPageEventArgs)
                                                     Using b As Bitmap = Snapshot()
                                                         Dim m As Rectangle = e.MarginBounds, f As Double = Math.Min(m.Width / b.Width, m.Height / b.Height)
                                                         e.Graphics.DrawImage(b, New RectangleF(m.X, m.Y, CSng(b.Width * f), CSng(b.Height * f)))
                                                     End Using
                                                 End Sub
                End If
                Return mPrint
            End Get
        End Property

        Public Sub CopyToClipboard()
            Clipboard.SetImage(Snapshot())
        End Sub
    End Class
End Namespace
