' Stand-in for the map library: a layer over an image placed by its world file (.tfw).
Namespace MapSuite
    Public Class ImageLayer
        Private mImage As System.Drawing.Bitmap
        Private mExtent As Geometry.RectangleR

        Public Sub New(ByVal imagePath As String)
            Dim path As String = Geometry.Units.LocalPath(imagePath)
            mImage = New System.Drawing.Bitmap(path)
            ' World file lines: pixel width, two rotation terms, pixel height (negative), then the centre of the upper-left pixel.
            Dim w As Double() = IO.File.ReadAllLines(IO.Path.ChangeExtension(path, ".tfw")).Where(Function(l) l.Trim() <> "").Select(Function(l) Double.Parse(l.Trim(), Globalization.CultureInfo.InvariantCulture)).ToArray()
            Dim left As Double = w(4) - w(0) / 2, top As Double = w(5) - w(3) / 2
            mExtent = New Geometry.RectangleR(left, top, left + w(0) * mImage.Width, top + w(3) * mImage.Height)
        End Sub

        Public ReadOnly Property Extent() As Geometry.RectangleR
            Get
                Return mExtent.Copy()
            End Get
        End Property

        ' Draws the part of the image inside the view.
        Friend Sub Draw(ByVal g As Graphics, ByVal view As MapView)
            Dim ul As PointF = view.ToCanvas(mExtent.UpperLeftX, mExtent.UpperLeftY), lr As PointF = view.ToCanvas(mExtent.LowerRightX, mExtent.LowerRightY)
            Dim dest As RectangleF = RectangleF.FromLTRB(ul.X, ul.Y, lr.X, lr.Y)
            Dim shown As RectangleF = RectangleF.Intersect(dest, New RectangleF(0, 0, view.Width, view.Height))
            If shown.Width <= 0 OrElse shown.Height <= 0 Then Return
            Dim sx As Single = mImage.Width / dest.Width, sy As Single = mImage.Height / dest.Height
            g.DrawImage(mImage, shown, New RectangleF((shown.X - dest.X) * sx, (shown.Y - dest.Y) * sy, shown.Width * sx, shown.Height * sy), GraphicsUnit.Pixel)
        End Sub
    End Class
End Namespace
