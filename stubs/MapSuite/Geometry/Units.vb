' Stand-in for the map library: units, points, rectangles and degree formatting.
Namespace MapSuite.Geometry
    Public Enum MapLengthUnits
        Inches = 0 : Feet = 1 : Yards = 2 : Centimeters = 3 : Miles = 4 : Meters = 5 : Kilometers = 6 : DecimalDegrees = 7 : Millimeters = 8
    End Enum

    Public Enum MapAreaUnits
        SquareInches = 0 : SquareCentimeters = 1 : SquareFeet = 2 : SquareMeters = 3 : SquareYards = 4 : Ares = 5 : Acres = 6
        Hectares = 7 : SquareMiles = 8 : SquareKilometers = 9 : SquareUSSurveyFeet = 10 : USTownships = 11
    End Enum

    Public Enum UnitSystem
        ImperialSystem = 0 : MetricSystem = 1
    End Enum

    Public Enum DistanceTypes
        ShortestDistance = 0 : LongestDistance = 1
    End Enum

    ' Conversions. A degree is 111,319.49 m of latitude, or that times cos(latitude) of longitude;
    ' a bare length in degrees is taken along the parallel (as extent widths are).
    Friend Module Units
        Friend Const DegreeMeters As Double = 111319.49
        Private ReadOnly LengthMeters() As Double = {0.0254, 0.3048, 0.9144, 0.01, 1609.344, 1, 1000, 0, 0.001}
        Private ReadOnly AreaMeters() As Double = {0.00064516, 0.0001, 0.09290304, 1, 0.83612736, 100, 4046.8564224, 10000, 2589988.110336, 1000000.0, (1200 / 3937) ^ 2, 36 * (6336000 / 3937) ^ 2}

        Function MetersPer(ByVal unit As MapLengthUnits, ByVal latitude As Double) As Double
            If unit = MapLengthUnits.DecimalDegrees Then Return DegreeMeters * Math.Cos(latitude * Math.PI / 180)
            Return LengthMeters(unit)
        End Function

        Function ConvertLength(ByVal value As Double, ByVal fromUnit As MapLengthUnits, ByVal toUnit As MapLengthUnits, ByVal latitude As Double) As Double
            If fromUnit = toUnit Then Return value
            Return value * MetersPer(fromUnit, latitude) / MetersPer(toUnit, latitude)
        End Function

        ' value in square fromUnits; an area unit outside the enum (the blank combo item) leaves it unconverted.
        Function ConvertArea(ByVal value As Double, ByVal fromUnit As MapLengthUnits, ByVal toUnit As MapAreaUnits, ByVal latitude As Double) As Double
            If toUnit < 0 OrElse toUnit > MapAreaUnits.USTownships Then Return value
            Dim sq As Double = If(fromUnit = MapLengthUnits.DecimalDegrees, DegreeMeters * DegreeMeters * Math.Cos(latitude * Math.PI / 180), LengthMeters(fromUnit) ^ 2)
            Return value * sq / AreaMeters(toUnit)
        End Function

        ' A path as the program writes it (backslashes) for this platform.
        Function LocalPath(ByVal path As String) As String
            Return path.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function
    End Module

    Public Class PointR
        Public X As Double
        Public Y As Double

        Public Sub New(ByVal x As Double, ByVal y As Double)
            Me.X = x : Me.Y = y
        End Sub
    End Class

    Public Class RectangleR
        Public UpperLeftX As Double
        Public UpperLeftY As Double
        Public LowerRightX As Double
        Public LowerRightY As Double

        Public Sub New()
        End Sub

        Public Sub New(ByVal upperLeftX As Double, ByVal upperLeftY As Double, ByVal lowerRightX As Double, ByVal lowerRightY As Double)
            Me.UpperLeftX = upperLeftX : Me.UpperLeftY = upperLeftY : Me.LowerRightX = lowerRightX : Me.LowerRightY = lowerRightY
        End Sub

        Public ReadOnly Property Width() As Double
            Get
                Return LowerRightX - UpperLeftX
            End Get
        End Property

        Public ReadOnly Property Width(ByVal mapUnit As MapLengthUnits, ByVal unit As MapLengthUnits) As Double
            Get
                Return ConvertLength(LowerRightX - UpperLeftX, mapUnit, unit, If(mapUnit = MapLengthUnits.DecimalDegrees, (UpperLeftY + LowerRightY) / 2, 0))
            End Get
        End Property

        Public ReadOnly Property Height() As Double
            Get
                Return UpperLeftY - LowerRightY
            End Get
        End Property

        Public ReadOnly Property UpperLeftPoint() As PointR
            Get
                Return New PointR(UpperLeftX, UpperLeftY)
            End Get
        End Property

        Public ReadOnly Property LowerRightPoint() As PointR
            Get
                Return New PointR(LowerRightX, LowerRightY)
            End Get
        End Property

        ' Grows (or with ScaleDown shrinks) width and height by percentage percent about the centre.
        Public Sub ScaleUp(ByVal percentage As Double)
            Scale(1 + percentage / 100)
        End Sub

        Public Sub ScaleDown(ByVal percentage As Double)
            Scale(1 - percentage / 100)
        End Sub

        Private Sub Scale(ByVal f As Double)
            Dim cx As Double = (UpperLeftX + LowerRightX) / 2, cy As Double = (UpperLeftY + LowerRightY) / 2
            Dim w As Double = Width * f / 2, h As Double = Height * f / 2
            UpperLeftX = cx - w : LowerRightX = cx + w : UpperLeftY = cy + h : LowerRightY = cy - h
        End Sub

        Friend Function Copy() As RectangleR
            Return New RectangleR(UpperLeftX, UpperLeftY, LowerRightX, LowerRightY)
        End Function

        Friend Shared Function FromEnvelope(ByVal e As NetTopologySuite.Geometries.Envelope) As RectangleR
            Return New RectangleR(e.MinX, e.MaxY, e.MaxX, e.MinY)
        End Function

        Friend Function ToEnvelope() As NetTopologySuite.Geometries.Envelope
            Return New NetTopologySuite.Geometries.Envelope(UpperLeftX, LowerRightX, LowerRightY, UpperLeftY)
        End Function
    End Class

    Public Class DecimalDegrees
        ' "97°44'02.4""W  30°16'12.0""N"
        Public Shared Function DecimalDegreesToDMS(ByVal point As PointR) As String
            Return Dms(point.X) & If(point.X < 0, "W", "E") & "  " & Dms(point.Y) & If(point.Y < 0, "S", "N")
        End Function

        Public Shared Function DecimalDegreesToDMS(ByVal value As Double) As String
            Return If(value < 0, "-", "") & Dms(value)
        End Function

        Private Shared Function Dms(ByVal value As Double) As String
            Dim tenths As Long = CLng(Math.Round(Math.Abs(value) * 36000))
            Return (tenths \ 36000) & "°" & ((tenths Mod 36000) \ 600).ToString("00") & "'" & ((tenths Mod 600) / 10).ToString("00.0") & """"
        End Function
    End Class
End Namespace
