' Stand-in for the map library: the view one draw or query works in (extent, canvas size, map unit).
Namespace MapSuite
    Friend Class MapView
        Public Extent As Geometry.RectangleR
        Public Width As Integer
        Public Height As Integer
        Public MapUnit As Geometry.MapLengthUnits

        Public Sub New(ByVal extent As Geometry.RectangleR, ByVal width As Integer, ByVal height As Integer, ByVal mapUnit As Geometry.MapLengthUnits)
            Me.Extent = extent : Me.Width = Math.Max(width, 1) : Me.Height = Math.Max(height, 1) : Me.MapUnit = mapUnit
        End Sub

        ' World units per pixel.
        Public ReadOnly Property Resolution() As Double
            Get
                Return Extent.Width / Width
            End Get
        End Property

        Public Function ToCanvas(ByVal x As Double, ByVal y As Double) As PointF
            Return New PointF(CSng((x - Extent.UpperLeftX) / Extent.Width * Width), CSng((Extent.UpperLeftY - y) / Extent.Height * Height))
        End Function

        Public Function ToWorld(ByVal x As Double, ByVal y As Double) As Geometry.PointR
            Return New Geometry.PointR(Extent.UpperLeftX + x / Width * Extent.Width, Extent.UpperLeftY - y / Height * Extent.Height)
        End Function
    End Class
End Namespace
