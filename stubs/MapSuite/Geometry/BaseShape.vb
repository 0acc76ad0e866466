' Stand-in for the map library: the shape bases; measures and relations go to NetTopologySuite.
Namespace MapSuite.Geometry
    Public MustInherit Class BaseShape
        Friend Shared ReadOnly Factory As New NetTopologySuite.Geometries.GeometryFactory()

        Friend MustOverride Function ToGeometry() As NetTopologySuite.Geometries.Geometry
        ' The shape's own points, which the transformations move in place.
        Friend MustOverride Function AllPoints() As IEnumerable(Of PointShape)
        Friend MustOverride Function ToXml(ByVal d As System.Xml.XmlDocument) As System.Xml.XmlElement

        Public ReadOnly Property Envelope() As StraightRectangle
            Get
                Dim e As NetTopologySuite.Geometries.Envelope = ToGeometry().EnvelopeInternal
                Return New StraightRectangle(New PointShape(e.MinX, e.MaxY), New PointShape(e.MaxX, e.MinY))
            End Get
        End Property

        Public Function Centroid(Optional ByVal mapUnit As MapLengthUnits = MapLengthUnits.DecimalDegrees) As PointShape
            Dim c As NetTopologySuite.Geometries.Point = ToGeometry().Centroid
            Return New PointShape(c.X, c.Y)
        End Function

        Public Function Contains(ByVal shape As BaseShape) As Boolean
            Return ToGeometry().Contains(shape.ToGeometry())
        End Function

        Public Function Intersects(ByVal shape As BaseShape) As Boolean
            Return ToGeometry().Intersects(shape.ToGeometry())
        End Function

        ' The points where the outlines (lines, or the rings of areas) of the two shapes cross.
        Public Function GetCrossings(ByVal shape As BaseShape) As MultiPoint
            Dim g As NetTopologySuite.Geometries.Geometry = Outline().Intersection(shape.Outline())
            Return New MultiPoint(From i In Enumerable.Range(0, g.NumGeometries) Let p = g.GetGeometryN(i) Where TypeOf p Is NetTopologySuite.Geometries.Point Select New PointShape(p.Coordinate.X, p.Coordinate.Y))
        End Function

        Private Function Outline() As NetTopologySuite.Geometries.Geometry
            Return If(TypeOf Me Is BaseAreaShape, ToGeometry().Boundary, ToGeometry())
        End Function

        ' Shortest or longest distance in unit between the shapes, whose coordinates are in mapUnit.
        Public Function DistanceTo(ByVal shape As BaseShape, ByVal mapUnit As MapLengthUnits, ByVal unit As MapLengthUnits, Optional ByVal distanceType As DistanceTypes = DistanceTypes.ShortestDistance) As Double
            Dim a As NetTopologySuite.Geometries.Geometry = ToGeometry(), b As NetTopologySuite.Geometries.Geometry = shape.ToGeometry()
            Dim e As New NetTopologySuite.Geometries.Envelope(a.EnvelopeInternal)
            e.ExpandToInclude(b.EnvelopeInternal)
            Return Measure(Function(g) If(distanceType = DistanceTypes.LongestDistance, (From p In g.GetGeometryN(0).Coordinates From q In g.GetGeometryN(1).Coordinates Select p.Distance(q)).Max(), g.GetGeometryN(0).Distance(g.GetGeometryN(1))), _
                           Factory.CreateGeometryCollection({a, b}), mapUnit, unit, e.Centre.Y)
        End Function

        ' f of g in unit: in map units converted, or, for degrees, of g laid flat in metres at latitude.
        Friend Shared Function Measure(ByVal f As Func(Of NetTopologySuite.Geometries.Geometry, Double), ByVal g As NetTopologySuite.Geometries.Geometry, ByVal mapUnit As MapLengthUnits, ByVal unit As MapLengthUnits, ByVal latitude As Double) As Double
            If mapUnit <> MapLengthUnits.DecimalDegrees Then Return ConvertLength(f(g), mapUnit, unit, 0)
            If unit = MapLengthUnits.DecimalDegrees Then Return f(g)
            Dim flat As NetTopologySuite.Geometries.Geometry = NetTopologySuite.Geometries.Utilities.AffineTransformation.ScaleInstance(MetersPer(mapUnit, latitude), DegreeMeters).Transform(g)
            Return ConvertLength(f(flat), MapLengthUnits.Meters, unit, 0)
        End Function

        Friend Function MeanLatitude() As Double
            Return ToGeometry().EnvelopeInternal.Centre.Y
        End Function

        ' Moves the shape by x and y given in unit.
        Public Sub Translate(ByVal x As Double, ByVal y As Double, ByVal mapUnit As MapLengthUnits, ByVal unit As MapLengthUnits)
            If mapUnit = MapLengthUnits.DecimalDegrees Then
                x = ConvertLength(x, unit, mapUnit, MeanLatitude()) : y = ConvertLength(y, unit, MapLengthUnits.Meters, 0) / DegreeMeters
            Else
                x = ConvertLength(x, unit, mapUnit, 0) : y = ConvertLength(y, unit, mapUnit, 0)
            End If
            For Each p As PointShape In AllPoints()
                p.X += x : p.Y += y
            Next
        End Sub

        ' Grows (or with ScaleDown shrinks) the shape by percentage percent about its envelope's centre.
        Public Sub ScaleUp(ByVal percentage As Double)
            Scale(1 + percentage / 100)
        End Sub

        Public Sub ScaleDown(ByVal percentage As Double)
            Scale(1 - percentage / 100)
        End Sub

        Friend Overridable Sub Scale(ByVal f As Double)
            Dim c As NetTopologySuite.Geometries.Coordinate = ToGeometry().EnvelopeInternal.Centre
            For Each p As PointShape In AllPoints()
                p.X = c.X + (p.X - c.X) * f : p.Y = c.Y + (p.Y - c.Y) * f
            Next
        End Sub

        ' Turns the shape's points counter-clockwise by angle degrees about pivot.
        Friend Sub Turn(ByVal pivot As PointShape, ByVal angle As Double)
            Dim cx As Double = pivot.X, cy As Double = pivot.Y, c As Double = Math.Cos(angle * Math.PI / 180), s As Double = Math.Sin(angle * Math.PI / 180)
            For Each p As PointShape In AllPoints()
                Dim dx As Double = p.X - cx, dy As Double = p.Y - cy
                p.X = cx + dx * c - dy * s : p.Y = cy + dx * s + dy * c
            Next
        End Sub

        Public Sub ToXMLFile(ByVal fileName As String)
            Dim d As New System.Xml.XmlDocument()
            d.AppendChild(ToXml(d))
            d.Save(LocalPath(fileName))
        End Sub

        ' Reads a shape saved by ToXMLFile (of whatever kind the file holds) as a new shape.
        Public Function FromXMLFile(ByVal fileName As String) As BaseShape
            Dim d As New System.Xml.XmlDocument()
            d.Load(LocalPath(fileName))
            Return FromXml(d.DocumentElement)
        End Function

        ' An element named after the shape's class holding the given shapes' elements.
        Friend Function Node(ByVal d As System.Xml.XmlDocument, ByVal ParamArray children() As BaseShape) As System.Xml.XmlElement
            Dim e As System.Xml.XmlElement = d.CreateElement(Me.GetType().Name)
            For Each c As BaseShape In children
                e.AppendChild(c.ToXml(d))
            Next
            Return e
        End Function

        Friend Shared Function FromXml(ByVal e As System.Xml.XmlElement) As BaseShape
            Dim kids As List(Of BaseShape) = e.ChildNodes.OfType(Of System.Xml.XmlElement)().Select(AddressOf FromXml).ToList()
            Dim n As Func(Of String, Double) = Function(a) System.Xml.XmlConvert.ToDouble(e.GetAttribute(a))
            Select Case e.Name
                Case "PointShape" : Return New PointShape(n("X"), n("Y"))
                Case "MultiPoint" : Return New MultiPoint(kids.Cast(Of PointShape)())
                Case "LineShape" : Return New LineShape(kids.Cast(Of PointShape)())
                Case "MultiLine" : Return New MultiLine(kids.Cast(Of LineShape)())
                Case "Polygon" : Return New Polygon(kids.Cast(Of MultiPoint)())
                Case "StraightRectangle" : Return New StraightRectangle(kids(0), kids(1))
                Case "Ellipse" : Return New Ellipse(kids(0), n("Width"), n("Height"))
            End Select
            Throw New FormatException("Not a shape: " & e.Name)
        End Function

        Friend Shared Function PointsOf(ByVal g As NetTopologySuite.Geometries.Geometry) As IEnumerable(Of PointShape)
            Return g.Coordinates.Select(Function(c) New PointShape(c.X, c.Y))
        End Function

        Friend Shared Function Coordinates(ByVal points As IEnumerable(Of PointShape)) As NetTopologySuite.Geometries.Coordinate()
            Return points.Select(Function(p) New NetTopologySuite.Geometries.Coordinate(p.X, p.Y)).ToArray()
        End Function

        ' A ring's points, open (without the closing point).
        Private Shared Function Ring(ByVal r As NetTopologySuite.Geometries.LineString) As MultiPoint
            Return New MultiPoint(PointsOf(r).Take(r.NumPoints - 1))
        End Function

        ' Nothing or empty → Nothing; polygons → a Polygon whose Parts are the open rings.
        Friend Shared Function FromGeometry(ByVal g As NetTopologySuite.Geometries.Geometry) As BaseShape
            If g Is Nothing OrElse g.IsEmpty Then Return Nothing
            Dim parts As IEnumerable(Of NetTopologySuite.Geometries.Geometry) = Enumerable.Range(0, g.NumGeometries).Select(AddressOf g.GetGeometryN)
            If TypeOf g Is NetTopologySuite.Geometries.Point Then Return New PointShape(g.Coordinate.X, g.Coordinate.Y)
            If TypeOf g Is NetTopologySuite.Geometries.MultiPoint Then Return New MultiPoint(PointsOf(g))
            If TypeOf g Is NetTopologySuite.Geometries.LineString Then Return New LineShape(PointsOf(g))
            If TypeOf g Is NetTopologySuite.Geometries.MultiLineString Then
                If g.NumGeometries = 1 Then Return FromGeometry(g.GetGeometryN(0))
                Return New MultiLine(parts.Select(Function(l) New LineShape(PointsOf(l))))
            End If
            If TypeOf g Is NetTopologySuite.Geometries.Polygon OrElse TypeOf g Is NetTopologySuite.Geometries.MultiPolygon Then
                Return New Polygon(parts.Cast(Of NetTopologySuite.Geometries.Polygon)().SelectMany(Function(p) {p.ExteriorRing}.Concat(p.InteriorRings)).Select(AddressOf Ring))
            End If
            Return Nothing
        End Function
    End Class

    Public MustInherit Class BasePointShape
        Inherits BaseShape
    End Class

    Public MustInherit Class BaseLineShape
        Inherits BaseShape

        Public Function Length(ByVal mapUnit As MapLengthUnits, ByVal unit As MapLengthUnits) As Double
            Return Measure(Function(g) g.Length, ToGeometry(), mapUnit, unit, MeanLatitude())
        End Function

        Public Sub Rotate(ByVal pivot As PointShape, ByVal angle As Double)
            Turn(pivot, angle)
        End Sub
    End Class

    Public MustInherit Class BaseAreaShape
        Inherits BaseShape

        Public Function Area(ByVal mapUnit As MapLengthUnits, ByVal unit As MapAreaUnits) As Double
            Return ConvertArea(ToGeometry().Area, mapUnit, unit, If(mapUnit = MapLengthUnits.DecimalDegrees, MeanLatitude(), 0))
        End Function

        Public Function Perimeter(ByVal mapUnit As MapLengthUnits, ByVal unit As MapLengthUnits) As Double
            Return Measure(Function(g) g.Length, ToGeometry(), mapUnit, unit, MeanLatitude())
        End Function
    End Class
End Namespace
