' Stand-in for the map library: a scale bar for the current scale of a map control.
Namespace MapSuite.Winforms
    Public Class ScaleBar
        Inherits Control

        Private mMap As Map
        Private mUnitFamily As Geometry.UnitSystem
        Private mBarColor As Color = Color.Black

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Map() As Map
            Get
                Return mMap
            End Get
            Set(ByVal value As Map)
                If mMap IsNot Nothing Then RemoveHandler mMap.ExtentChanged, AddressOf MapChanged
                mMap = value
                If mMap IsNot Nothing Then AddHandler mMap.ExtentChanged, AddressOf MapChanged
                Invalidate()
            End Set
        End Property

        Public Property UnitFamily() As Geometry.UnitSystem
            Get
                Return mUnitFamily
            End Get
            Set(ByVal value As Geometry.UnitSystem)
                mUnitFamily = value : Invalidate()
            End Set
        End Property

        Public Property BarColor() As Color
            Get
                Return mBarColor
            End Get
            Set(ByVal value As Color)
                mBarColor = value : Invalidate()
            End Set
        End Property

        Private Sub MapChanged()
            Invalidate()
        End Sub

        ' A bar of 1, 2 or 5 x 10^n miles/feet or kilometres/metres, as long as fits.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            If mMap Is Nothing OrElse Width < 30 Then Return
            Dim r As Geometry.RectangleR = mMap.CurrentExtent, maxPx As Integer = Width - 60
            Dim meters As Double = Geometry.Units.ConvertLength(r.Width / Math.Max(mMap.ClientSize.Width, 1), mMap.MapUnit, Geometry.MapLengthUnits.Meters, (r.UpperLeftY + r.LowerRightY) / 2)
            Dim imperial As Boolean = mUnitFamily = Geometry.UnitSystem.ImperialSystem
            Dim unit As Geometry.MapLengthUnits = If(imperial, Geometry.MapLengthUnits.Miles, Geometry.MapLengthUnits.Kilometers), name As String = If(imperial, "mi", "km")
            Dim perPx As Double = Geometry.Units.ConvertLength(meters, Geometry.MapLengthUnits.Meters, unit, 0)
            If perPx * maxPx < 1 Then
                unit = If(imperial, Geometry.MapLengthUnits.Feet, Geometry.MapLengthUnits.Meters) : name = If(imperial, "ft", "m")
                perPx = Geometry.Units.ConvertLength(meters, Geometry.MapLengthUnits.Meters, unit, 0)
            End If
            If Not perPx > 0 OrElse Double.IsInfinity(perPx) Then Return
            Dim p10 As Double = 10 ^ Math.Floor(Math.Log10(perPx * maxPx)), n As Double = perPx * maxPx / p10
            Dim length As Double = If(n >= 5, 5, If(n >= 2, 2, 1)) * p10, px As Single = CSng(length / perPx)
            Using b As New SolidBrush(mBarColor), p As New Pen(mBarColor), f As New Font("Arial", 8)
                For i As Integer = 0 To 3
                    If i Mod 2 = 0 Then g.FillRectangle(b, 10 + px * i / 4, 4, px / 4, 6)
                Next
                g.DrawRectangle(p, 10, 4, px, 6)
                g.DrawString("0", f, b, 6, 12)
                g.DrawString(length & " " & name, f, b, 10 + px - g.MeasureString(length.ToString(), f).Width / 2, 12)
            End Using
        End Sub
    End Class
End Namespace
