' Stand-in for the map library: the shapes.
Namespace MapSuite.Geometry
    Public Class PointShape
        Inherits BasePointShape
        Public X As Double
        Public Y As Double

        Public Sub New()
        End Sub

        Public Sub New(ByVal x As Double, ByVal y As Double)
            Me.X = x : Me.Y = y
        End Sub

        Public Sub New(ByVal point As PointR)
            Me.New(point.X, point.Y)
        End Sub

        Friend Overrides Function ToGeometry() As NetTopologySuite.Geometries.Geometry
            Return Factory.CreatePoint(New NetTopologySuite.Geometries.Coordinate(X, Y))
        End Function

        Friend Overrides Function AllPoints() As IEnumerable(Of PointShape)
            Return {Me}
        End Function

        Friend Overrides Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement
            Dim e As System.Xml.XmlElement = Node(d)
            e.SetAttribute("X", System.Xml.XmlConvert.ToString(X)) : e.SetAttribute("Y", System.Xml.XmlConvert.ToString(Y))
            Return e
        End Function

        ' The great-circle route from this lon/lat point to point, in short segments, split at ±180°.
        Public Function GreatCircle(ByVal point As PointShape) As MultiLine
            Const n As Integer = 200, r As Double = Math.PI / 180
            Dim v As Func(Of PointShape, Double()) = Function(p) {Math.Cos(p.Y * r) * Math.Cos(p.X * r), Math.Cos(p.Y * r) * Math.Sin(p.X * r), Math.Sin(p.Y * r)}
            Dim a As Double() = v(Me), b As Double() = v(point)
            Dim d As Double = Math.Acos(Math.Max(-1, Math.Min(1, a(0) * b(0) + a(1) * b(1) + a(2) * b(2))))
            Dim line As New LineShape(), result As New MultiLine({line}), last As PointShape = Nothing
            For i As Integer = 0 To n
                Dim f As Double = i / n
                Dim ka As Double = If(d = 0, 1 - f, Math.Sin((1 - f) * d) / Math.Sin(d)), kb As Double = If(d = 0, f, Math.Sin(f * d) / Math.Sin(d))
                Dim x As Double = ka * a(0) + kb * b(0), y As Double = ka * a(1) + kb * b(1), z As Double = ka * a(2) + kb * b(2)
                Dim p As New PointShape(Math.Atan2(y, x) / r, Math.Atan2(z, Math.Sqrt(x * x + y * y)) / r)
                If last IsNot Nothing AndAlso Math.Abs(p.X - last.X) > 180 Then
                    Dim edge As Double = If(last.X > 0, 180, -180)
                    Dim lat As Double = last.Y + (edge - last.X) / (p.X + 2 * edge - last.X) * (p.Y - last.Y)
                    line.Points.Add(New PointShape(edge, lat))
                    line = New LineShape({New PointShape(-edge, lat)})
                    result.Parts.Add(line)
                End If
                line.Points.Add(p) : last = p
            Next
            Return result
        End Function
    End Class

    Public Class MultiPoint
        Inherits BasePointShape
        Public Points As New List(Of PointShape)

        Public Sub New()
        End Sub

        Public Sub New(ByVal points As IEnumerable(Of PointShape))
            Me.Points.AddRange(points)
        End Sub

        Friend Overrides Function ToGeometry() As NetTopologySuite.Geometries.Geometry
            Return Factory.CreateMultiPointFromCoords(Coordinates(Points))
        End Function

        Friend Overrides Function AllPoints() As IEnumerable(Of PointShape)
            Return Points
        End Function

        Friend Overrides Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement
            Return Node(d, Points.ToArray())
        End Function

        Public Sub Rotate(ByVal pivot As PointShape, ByVal angle As Double)
            Turn(pivot, angle)
        End Sub

        ' Spreads (Condense: draws together) the points by percentage percent about the centre.
        Public Sub Dilate(ByVal percentage As Double)
            ScaleUp(percentage)
        End Sub

        Public Sub Condense(ByVal percentage As Double)
            ScaleDown(percentage)
        End Sub
    End Class

    Public Class LineShape
        Inherits BaseLineShape
        Public Points As New List(Of PointShape)

        Public Sub New()
        End Sub

        Public Sub New(ByVal points As IEnumerable(Of PointShape))
            Me.Points.AddRange(points)
        End Sub

        Friend Overrides Function ToGeometry() As NetTopologySuite.Geometries.Geometry
            Return Factory.CreateLineString(Coordinates(Points))
        End Function

        Friend Overrides Function AllPoints() As IEnumerable(Of PointShape)
            Return Points
        End Function

        Friend Overrides Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement
            Return Node(d, Points.ToArray())
        End Function
    End Class

    Public Class MultiLine
        Inherits BaseLineShape
        Public Parts As New List(Of LineShape)

        Public Sub New()
        End Sub

        Public Sub New(ByVal lines As IEnumerable(Of LineShape))
            Parts.AddRange(lines)
        End Sub

        Friend Overrides Function ToGeometry() As NetTopologySuite.Geometries.Geometry
            Return Factory.CreateMultiLineString(Parts.Select(Function(l) CType(l.ToGeometry(), NetTopologySuite.Geometries.LineString)).ToArray())
        End Function

        Friend Overrides Function AllPoints() As IEnumerable(Of PointShape)
            Return Parts.SelectMany(Function(l) l.Points)
        End Function

        Friend Overrides Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement
            Return Node(d, Parts.ToArray())
        End Function
    End Class

    ' Parts are open rings; a ring inside an earlier outer ring is its hole, any other starts a new outer ring.
    Public Class Polygon
        Inherits BaseAreaShape
        Public Parts As New List(Of MultiPoint)

        Public Sub New()
        End Sub

        Public Sub New(ByVal rings As IEnumerable(Of MultiPoint))
            Parts.AddRange(rings)
        End Sub

        Friend Overrides Function ToGeometry() As NetTopologySuite.Geometries.Geometry
            Dim groups As New List(Of List(Of NetTopologySuite.Geometries.LinearRing))
            Dim polygon As Func(Of List(Of NetTopologySuite.Geometries.LinearRing), NetTopologySuite.Geometries.Polygon) = Function(g) Factory.CreatePolygon(g(0), g.Skip(1).ToArray())
            For Each part As MultiPoint In Parts
                Dim cs As List(Of NetTopologySuite.Geometries.Coordinate) = Coordinates(part.Points).ToList()
                If Not cs(0).Equals2D(cs(cs.Count - 1)) Then cs.Add(cs(0).Copy())
                Dim ring As NetTopologySuite.Geometries.LinearRing = Factory.CreateLinearRing(cs.ToArray())
                Dim outer As List(Of NetTopologySuite.Geometries.LinearRing) = groups.FirstOrDefault(Function(g) polygon(g).Contains(Factory.CreatePoint(cs(0))))
                If outer Is Nothing Then groups.Add(New List(Of NetTopologySuite.Geometries.LinearRing) From {ring}) Else outer.Add(ring)
            Next
            If groups.Count = 1 Then Return polygon(groups(0))
            Return Factory.CreateMultiPolygon(groups.Select(polygon).ToArray())
        End Function

        Friend Overrides Function AllPoints() As IEnumerable(Of PointShape)
            Return Parts.SelectMany(Function(r) r.Points)
        End Function

        Friend Overrides Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement
            Return Node(d, Parts.ToArray())
        End Function

        Public Sub Rotate(ByVal pivot As PointShape, ByVal angle As Double)
            Turn(pivot, angle)
        End Sub

        ' Results of the overlay operations (Nothing when empty) and the vertices of such results.
        Public Function Union(ByVal shape As BaseAreaShape) As Polygon
            Return Areas(ToGeometry().Union(shape.ToGeometry()))
        End Function

        Public Function OverLap(ByVal shape As BaseAreaShape) As Polygon
            Return Areas(ToGeometry().Intersection(shape.ToGeometry()))
        End Function

        Public Function Difference(ByVal shape As BaseAreaShape) As Polygon
            Return Areas(ToGeometry().Difference(shape.ToGeometry()))
        End Function

        Public Function GetUnionMultiPoint(ByVal shape As BaseAreaShape) As MultiPoint
            Return Vertices(shape, Function(a, b) a.Union(b))
        End Function

        Public Function GetOverlappingMultiPoint(ByVal shape As BaseAreaShape) As MultiPoint
            Return Vertices(shape, Function(a, b) a.Intersection(b))
        End Function

        Public Function GetDifferenceMultiPoint(ByVal shape As BaseAreaShape) As MultiPoint
            Return Vertices(shape, Function(a, b) a.Difference(b))
        End Function

        Public Function GetXOrMultiPoint(ByVal shape As BaseAreaShape) As MultiPoint
            Return Vertices(shape, Function(a, b) a.SymmetricDifference(b))
        End Function

        Private Shared Function Areas(ByVal g As NetTopologySuite.Geometries.Geometry) As Polygon
            Return FromGeometry(Factory.CreateMultiPolygon(Enumerable.Range(0, g.NumGeometries).Select(AddressOf g.GetGeometryN).OfType(Of NetTopologySuite.Geometries.Polygon)().ToArray()))
        End Function

        Private Function Vertices(ByVal shape As BaseAreaShape, ByVal op As Func(Of NetTopologySuite.Geometries.Geometry, NetTopologySuite.Geometries.Geometry, NetTopologySuite.Geometries.Geometry)) As MultiPoint
            If shape Is Nothing Then Return Nothing
            Return New MultiPoint(op(ToGeometry(), shape.ToGeometry()).Coordinates.Distinct().Select(Function(c) New PointShape(c.X, c.Y)))
        End Function
    End Class

    Public Class StraightRectangle
        Inherits BaseAreaShape
        Public UpperLeftPoint As PointShape
        Public LowerRightPoint As PointShape

        Public Sub New()
            Me.New(New PointShape(), New PointShape())
        End Sub

        Public Sub New(ByVal upperLeftPoint As PointShape, ByVal lowerRightPoint As PointShape)
            Me.UpperLeftPoint = upperLeftPoint : Me.LowerRightPoint = lowerRightPoint
        End Sub

        Public ReadOnly Property LowerLeftPoint() As PointShape
            Get
                Return New PointShape(UpperLeftPoint.X, LowerRightPoint.Y)
            End Get
        End Property

        Public ReadOnly Property Center() As PointShape
            Get
                Return New PointShape((UpperLeftPoint.X + LowerRightPoint.X) / 2, (UpperLeftPoint.Y + LowerRightPoint.Y) / 2)
            End Get
        End Property

        Public Function ToRectangleR() As RectangleR
            Return New RectangleR(UpperLeftPoint.X, UpperLeftPoint.Y, LowerRightPoint.X, LowerRightPoint.Y)
        End Function

        Public Function ToPolygon() As Polygon
            Return New Polygon({New MultiPoint({New PointShape(UpperLeftPoint.X, UpperLeftPoint.Y), New PointShape(LowerRightPoint.X, UpperLeftPoint.Y), New PointShape(LowerRightPoint.X, LowerRightPoint.Y), LowerLeftPoint})})
        End Function

        Friend Overrides Function ToGeometry() As NetTopologySuite.Geometries.Geometry
            Return Factory.ToGeometry(New NetTopologySuite.Geometries.Envelope(UpperLeftPoint.X, LowerRightPoint.X, UpperLeftPoint.Y, LowerRightPoint.Y))
        End Function

        Friend Overrides Function AllPoints() As IEnumerable(Of PointShape)
            Return {UpperLeftPoint, LowerRightPoint}
        End Function

        Friend Overrides Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement
            Return Node(d, UpperLeftPoint, LowerRightPoint)
        End Function
    End Class

    ' Center and the full Width and Height in map units; a circle has Width = Height.
    Public Class Ellipse
        Inherits BaseAreaShape
        Public Center As New PointShape()
        Public Width As Double
        Public Height As Double

        Public Sub New()
        End Sub

        Public Sub New(ByVal center As PointShape, ByVal width As Double, ByVal height As Double)
            Me.Center = center : Me.Width = width : Me.Height = height
        End Sub

        ' The ellipse as a 72-sided polygon.
        Public Function ToPolygon() As Polygon
            Return New Polygon({New MultiPoint(Enumerable.Range(0, 72).Select(Function(i) New PointShape(Center.X + Width / 2 * Math.Cos(i * Math.PI / 36), Center.Y + Height / 2 * Math.Sin(i * Math.PI / 36))))})
        End Function

        Friend Overrides Function ToGeometry() As NetTopologySuite.Geometries.Geometry
            Return ToPolygon().ToGeometry()
        End Function

        Friend Overrides Function AllPoints() As IEnumerable(Of PointShape)
            Return {Center}
        End Function

        Friend Overrides Sub Scale(ByVal f As Double)
            Width *= f : Height *= f
        End Sub

        Friend Overrides Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement
            Dim e As System.Xml.XmlElement = Node(d, Center)
            e.SetAttribute("Width", System.Xml.XmlConvert.ToString(Width)) : e.SetAttribute("Height", System.Xml.XmlConvert.ToString(Height))
            Return e
        End Function
    End Class
End Namespace
