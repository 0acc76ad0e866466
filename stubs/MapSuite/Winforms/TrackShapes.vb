' Stand-in for the map library: the modes of the map control and the shapes tracked with the mouse.
Namespace MapSuite.Winforms
    Public Enum ModeType
        None = 0 : Pan = 1 : TrackPoint = 2 : TrackLine = 3 : TrackPolygon = 4 : TrackZoomIn = 5 : TrackRectangle = 6 : TrackCircle = 7 : TrackEllipse = 8
    End Enum

    ' The shape in progress: line and polygon vertices then the pointer; rectangle and ellipse two corners; circle centre then pointer.
    Public MustInherit Class TrackShape
        Friend Map As Map
        Friend Kind As ModeType
        Friend Pts As New List(Of Geometry.PointR)

        Friend Shared Function Line(ByVal pts As IEnumerable(Of Geometry.PointR)) As Geometry.BaseLineShape
            Return Geometry.BaseShape.FromGeometry(Geometry.BaseShape.Factory.CreateLineString(pts.Select(Function(p) New NetTopologySuite.Geometries.Coordinate(p.X, p.Y)).ToArray()))
        End Function

        ' The shape the points make (without the pointer when final); Nothing while too few.
        Friend Function Build(ByVal final As Boolean) As Geometry.BaseShape
            Dim v As List(Of Geometry.PointR) = If(final AndAlso (Kind = ModeType.TrackLine OrElse Kind = ModeType.TrackPolygon), Pts.Take(Pts.Count - 1).ToList(), Pts)
            If v.Count < 2 Then Return Nothing
            Dim x0 As Double = Math.Min(v(0).X, v(1).X), x1 As Double = Math.Max(v(0).X, v(1).X), y0 As Double = Math.Min(v(0).Y, v(1).Y), y1 As Double = Math.Max(v(0).Y, v(1).Y)
            Select Case Kind
                Case ModeType.TrackLine
                    Return Line(v)
                Case ModeType.TrackPolygon
                    If v.Count < 3 Then Return Nothing
                    Return Geometry.BaseShape.FromGeometry(Geometry.BaseShape.Factory.CreatePolygon(v.Concat({v(0)}).Select(Function(p) New NetTopologySuite.Geometries.Coordinate(p.X, p.Y)).ToArray()))
                Case ModeType.TrackRectangle
                    Return New Geometry.StraightRectangle(New Geometry.PointShape(x0, y1), New Geometry.PointShape(x1, y0))
                Case Else
                    Dim e As New Geometry.Ellipse()
                    If Kind = ModeType.TrackCircle Then
                        e.Center = New Geometry.PointShape(v(0).X, v(0).Y) : e.Width = 2 * Math.Sqrt((v(1).X - v(0).X) ^ 2 + (v(1).Y - v(0).Y) ^ 2) : e.Height = e.Width
                    Else
                        e.Center = New Geometry.PointShape((x0 + x1) / 2, (y0 + y1) / 2) : e.Width = x1 - x0 : e.Height = y1 - y0
                    End If
                    Return e
            End Select
        End Function

        Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal view As MapView)

        ' The length in unit of the segment from a to b.
        Friend Function Distance(ByVal a As Geometry.PointR, ByVal b As Geometry.PointR, ByVal unit As Geometry.MapLengthUnits) As Double
            Return Line({a, b}).Length(Map.MapUnit, unit)
        End Function
    End Class

    Public Class AreaTrackShape
        Inherits TrackShape
        Public Property AreaSymbol As AreaSymbol = New AreaSymbol(New Pen(Color.Red, 2), New SolidBrush(Color.FromArgb(60, Color.Red)))
        Public Property ZoomTool As Boolean

        Public Function Area(Optional ByVal unit As Geometry.MapAreaUnits = Geometry.MapAreaUnits.SquareMiles) As Double
            Dim s As Geometry.BaseAreaShape = Build(False)
            Return If(s Is Nothing, 0, s.Area(Map.MapUnit, unit))
        End Function

        Public Function Perimeter(Optional ByVal unit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.Miles) As Double
            Dim s As Geometry.BaseAreaShape = Build(False)
            Return If(s Is Nothing, 0, s.Perimeter(Map.MapUnit, unit))
        End Function

        Public Function Radius(Optional ByVal unit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.Miles) As Double
            Return If(Pts.Count < 2, 0, Distance(Pts(0), Pts(1), unit))
        End Function

        Public Function HorizontalRadius(Optional ByVal unit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.Miles) As Double
            Return If(Pts.Count < 2, 0, Distance(Pts(0), New Geometry.PointR(Pts(1).X, Pts(0).Y), unit) / 2)
        End Function

        Public Function VericalRadius(Optional ByVal unit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.Miles) As Double
            Return If(Pts.Count < 2, 0, Distance(Pts(0), New Geometry.PointR(Pts(0).X, Pts(1).Y), unit) / 2)
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal view As MapView)
            Dim s As Geometry.BaseShape = Build(False)
            If s IsNot Nothing Then
                AreaSymbol.Draw(g, s, view)
            ElseIf Pts.Count = 2 Then
                g.DrawLine(AreaSymbol.Pen, view.ToCanvas(Pts(0).X, Pts(0).Y), view.ToCanvas(Pts(1).X, Pts(1).Y))
            End If
        End Sub
    End Class

    Public Class LineTrackShape
        Inherits TrackShape
        Public Property LineSymbol As LineSymbol = New LineSymbol(New Pen(Color.Red, 2))

        Public Function Length(Optional ByVal unit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.Miles) As Double
            Dim s As Geometry.BaseLineShape = Build(False)
            Return If(s Is Nothing, 0, s.Length(Map.MapUnit, unit))
        End Function

        Public Function LastSegmentLength(Optional ByVal unit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.Miles) As Double
            Return If(Pts.Count < 2, 0, Distance(Pts(Pts.Count - 2), Pts(Pts.Count - 1), unit))
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal view As MapView)
            Dim s As Geometry.BaseShape = Build(False)
            If s IsNot Nothing Then LineSymbol.Draw(g, s, view)
        End Sub
    End Class
End Namespace
