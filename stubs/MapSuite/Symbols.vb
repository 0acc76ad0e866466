' Stand-in for the map library: the symbols that draw shapes, legend swatches and text with GDI+.
Namespace MapSuite
    Public MustInherit Class Symbol
        Friend XOffset As Single
        Friend YOffset As Single

        Friend Sub Draw(ByVal g As Graphics, ByVal shape As Geometry.BaseShape, ByVal view As MapView)
            If shape IsNot Nothing Then DrawGeometry(g, shape.ToGeometry(), view)
        End Sub

        Friend MustOverride Sub DrawGeometry(ByVal g As Graphics, ByVal gm As NetTopologySuite.Geometries.Geometry, ByVal view As MapView)
        Friend MustOverride Sub DrawSwatch(ByVal g As Graphics, ByVal bounds As RectangleF)

        ' Canvas points (shifted by the offsets) of the parts of one dimension: 0 points, 1 lines, 2 polygon rings.
        Friend Function Parts(ByVal gm As NetTopologySuite.Geometries.Geometry, ByVal view As MapView, ByVal dimension As Integer) As ArrayList
            Dim list As New ArrayList
            If gm Is Nothing Then Return list
            For i As Integer = 0 To gm.NumGeometries - 1
                Dim p As NetTopologySuite.Geometries.Geometry = gm.GetGeometryN(i)
                If p.IsEmpty OrElse CInt(p.Dimension) <> dimension Then Continue For
                If TypeOf p Is NetTopologySuite.Geometries.Polygon Then
                    Dim pg As NetTopologySuite.Geometries.Polygon = CType(p, NetTopologySuite.Geometries.Polygon)
                    list.Add(Canvas(pg.ExteriorRing.Coordinates, view))
                    For Each h As NetTopologySuite.Geometries.LineString In pg.InteriorRings
                        list.Add(Canvas(h.Coordinates, view))
                    Next
                Else
                    list.Add(Canvas(p.Coordinates, view))
                End If
            Next
            Return list
        End Function

        Private Function Canvas(ByVal cs As NetTopologySuite.Geometries.Coordinate(), ByVal view As MapView) As PointF()
            Return cs.Select(Function(c) PointF.Add(view.ToCanvas(c.X, c.Y), New SizeF(XOffset, YOffset))).ToArray()
        End Function
    End Class

    Public Class AreaSymbol
        Inherits Symbol
        Public Pen As Pen
        Public Brush As Brush
        Private mCustom As Boolean

        Public Event CustomDraw(ByVal g As Graphics, ByVal PointFArray As ArrayList, ByVal RectangleF As RectangleF, ByVal AreaSymbol As AreaSymbol)

        Public Sub New(ByVal pen As Pen, ByVal brush As Brush)
            Me.Pen = pen : Me.Brush = brush
        End Sub

        Public Sub New(ByVal pen As Pen, ByVal brush As Brush, ByVal xOffset As Single, ByVal yOffset As Single)
            Me.New(pen, brush)
            Me.XOffset = xOffset : Me.YOffset = yOffset
        End Sub

        Public Sub New(ByVal style As StyleType)
            mCustom = True
        End Sub

        Friend Overrides Sub DrawGeometry(ByVal g As Graphics, ByVal gm As NetTopologySuite.Geometries.Geometry, ByVal view As MapView)
            Dim rings As ArrayList = Parts(gm, view, 2)
            If rings.Count > 0 Then Paint(g, rings)
        End Sub

        Friend Overrides Sub DrawSwatch(ByVal g As Graphics, ByVal b As RectangleF)
            Dim r As New RectangleF(b.X + 2 + XOffset, b.Y + 2 + YOffset, b.Width - 4, b.Height - 4)
            Paint(g, New ArrayList From {New PointF() {r.Location, New PointF(r.Right, r.Top), New PointF(r.Right, r.Bottom), New PointF(r.Left, r.Bottom)}})
        End Sub

        Private Sub Paint(ByVal g As Graphics, ByVal rings As ArrayList)
            If mCustom Then
                Dim all As PointF() = rings.Cast(Of PointF()).SelectMany(Function(r) r).ToArray()
                Dim x As Single = all.Min(Function(p) p.X), y As Single = all.Min(Function(p) p.Y)
                RaiseEvent CustomDraw(g, rings, New RectangleF(x, y, all.Max(Function(p) p.X) - x, all.Max(Function(p) p.Y) - y), Me)
                Return
            End If
            Using path As New System.Drawing.Drawing2D.GraphicsPath(System.Drawing.Drawing2D.FillMode.Alternate)
                For Each r As PointF() In rings
                    If r.Length > 2 Then path.AddPolygon(r)
                Next
                If Brush IsNot Nothing Then g.FillPath(Brush, path)
                If Pen IsNot Nothing Then g.DrawPath(Pen, path)
            End Using
        End Sub
    End Class

    Public Class LineSymbol
        Inherits Symbol
        Public Pen As Pen

        Public Sub New(ByVal pen As Pen)
            Me.Pen = pen
        End Sub

        Friend Overrides Sub DrawGeometry(ByVal g As Graphics, ByVal gm As NetTopologySuite.Geometries.Geometry, ByVal view As MapView)
            For Each pts As PointF() In Parts(gm, view, 1)
                If pts.Length > 1 Then g.DrawLines(Pen, pts)
            Next
        End Sub

        Friend Overrides Sub DrawSwatch(ByVal g As Graphics, ByVal b As RectangleF)
            Dim y As Single = b.Y + b.Height / 2
            g.DrawLine(Pen, b.X + 2, y, b.Right - 2, y)
        End Sub
    End Class

    Public Class PointSymbol
        Inherits Symbol
        Public Style As PointStyleEnum
        Public Pen As Pen
        Public Brush As Brush
        Public Size As Single
        Public BitMap As System.Drawing.Bitmap
        Private mAngle As Single

        Public Event CustomDraw(ByVal g As Graphics, ByVal PointF As PointF, ByVal PointSymbol As PointSymbol)

        Public Sub New(ByVal style As PointStyleEnum)
            Me.New(style, New Pen(Color.Black), New SolidBrush(Color.Red), 8)
        End Sub

        Public Sub New(ByVal style As PointStyleEnum, ByVal pen As Pen, ByVal brush As Brush, ByVal size As Single)
            Me.Style = style : Me.Pen = pen : Me.Brush = brush : Me.Size = size
        End Sub

        Public Sub New(ByVal style As PointStyleEnum, ByVal pen As Pen, ByVal brush As Brush, ByVal size As Single, ByVal xOffset As Single, ByVal yOffset As Single, ByVal angle As Single)
            Me.New(style, pen, brush, size)
            Me.XOffset = xOffset : Me.YOffset = yOffset : mAngle = angle
        End Sub

        Friend Overrides Sub DrawGeometry(ByVal g As Graphics, ByVal gm As NetTopologySuite.Geometries.Geometry, ByVal view As MapView)
            For Each pts As PointF() In Parts(gm, view, 0)
                For Each p As PointF In pts
                    Mark(g, p)
                Next
            Next
        End Sub

        Friend Overrides Sub DrawSwatch(ByVal g As Graphics, ByVal b As RectangleF)
            Mark(g, New PointF(b.X + b.Width / 2 + XOffset, b.Y + b.Height / 2 + YOffset))
        End Sub

        Private Sub Mark(ByVal g As Graphics, ByVal p As PointF)
            Dim h As Single = Size / 2
            Select Case Style
                Case PointStyleEnum.Custom
                    RaiseEvent CustomDraw(g, p, Me)
                Case PointStyleEnum.Bitmap
                    If BitMap IsNot Nothing Then g.DrawImage(BitMap, p.X - BitMap.Width \ 2, p.Y - BitMap.Height \ 2, BitMap.Width, BitMap.Height)
                Case PointStyleEnum.Circle
                    If Brush IsNot Nothing Then g.FillEllipse(Brush, p.X - h, p.Y - h, Size, Size)
                    If Pen IsNot Nothing Then g.DrawEllipse(Pen, p.X - h, p.Y - h, Size, Size)
                Case Else
                    ' Square: 4 corners; Star: 5 outer and 5 inner points; turned by the angle.
                    Dim n As Integer = If(Style = PointStyleEnum.Square, 4, 10)
                    Dim pts(n - 1) As PointF
                    For i As Integer = 0 To n - 1
                        Dim r As Double = If(Style = PointStyleEnum.Square, h * Math.Sqrt(2), If(i Mod 2 = 0, h, h * 0.4))
                        Dim a As Double = (mAngle + If(Style = PointStyleEnum.Square, 45 + i * 90, -90 + i * 36)) * Math.PI / 180
                        pts(i) = New PointF(CSng(p.X + r * Math.Cos(a)), CSng(p.Y + r * Math.Sin(a)))
                    Next
                    If Brush IsNot Nothing Then g.FillPolygon(Brush, pts)
                    If Pen IsNot Nothing Then g.DrawPolygon(Pen, pts)
            End Select
        End Sub
    End Class

    Public Class TextSymbol
        Public Font As Font
        Public Brush As Brush
        Public XOffset As Single
        Public YOffset As Single
        Private mCustom As Boolean

        Public Event CustomDraw(ByVal g As Graphics, ByVal PointFArray As ArrayList, ByVal X As Single, ByVal Y As Single, ByVal TextSymbol As TextSymbol, ByVal Text As String)

        Public Sub New()
            Me.New(New Font("Arial", 8), New SolidBrush(Color.Black))
        End Sub

        Public Sub New(ByVal font As Font, ByVal brush As Brush)
            Me.Font = font : Me.Brush = brush
        End Sub

        Public Sub New(ByVal font As Font, ByVal brush As Brush, ByVal xOffset As Single, ByVal yOffset As Single)
            Me.New(font, brush)
            Me.XOffset = xOffset : Me.YOffset = yOffset
        End Sub

        Public Sub New(ByVal style As StyleType)
            Me.New()
            mCustom = True
        End Sub

        ' Draws the text centred on the point moved by the offsets, the whole turned by angle degrees about the point.
        Friend Sub DrawText(ByVal g As Graphics, ByVal text As String, ByVal at As PointF, ByVal angle As Single)
            If mCustom Then
                RaiseEvent CustomDraw(g, New ArrayList From {at}, at.X + XOffset, at.Y + YOffset, Me, text)
                Return
            End If
            Dim state As System.Drawing.Drawing2D.GraphicsState = g.Save()
            g.TranslateTransform(at.X, at.Y)
            If angle <> 0 Then g.RotateTransform(angle)
            Using f As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(text, Font, Brush, XOffset, YOffset, f)
            End Using
            g.Restore(state)
        End Sub
    End Class

    Public Class SymbolCollection
        Inherits System.Collections.ObjectModel.Collection(Of Symbol)
    End Class

    Public Class TextSymbolCollection
        Inherits System.Collections.ObjectModel.Collection(Of TextSymbol)
    End Class
End Namespace
