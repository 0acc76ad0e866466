' Stand-in for the map library: a layer over a shapefile (features cached on open), with thresholds, selection and queries.
Namespace MapSuite
    Public Class Layer
        Public ReadOnly Thresholds As New ThresholdCollection
        Public ThresholdExtentsUnit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.Miles
        Public SelectSymbols As New SymbolCollection
        ' The map unit of the layer's coordinates (set by the map; used by QueryByDistance).
        Friend MapUnit As Geometry.MapLengthUnits = Geometry.MapLengthUnits.DecimalDegrees

        Private mPath As String
        Private mShapeType As String
        Private mTable As New DataTable
        Private mGeoms As New List(Of NetTopologySuite.Geometries.Geometry)
        Private mEnvelope As New NetTopologySuite.Geometries.Envelope
        Private mSelected As New List(Of Integer)

        Private Shared ReadOnly Sql As New Text.RegularExpressions.Regex("^\s*select\s+(?<cols>.+?)\s+from\s+(?<name>\S+?)(?:\s+where\s+(?<where>.+?))?(?:\s+order\s+by\s+(?<order>.+?))?\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)

        Public Sub New(ByVal shapePath As String)
            mPath = shapePath
            Using r As NetTopologySuite.IO.Esri.Shapefiles.Readers.ShapefileReader = NetTopologySuite.IO.Esri.Shapefile.OpenRead(Geometry.Units.LocalPath(shapePath))
                mShapeType = r.ShapeType.ToString()
                For Each f As NetTopologySuite.IO.Esri.Dbf.Fields.DbfField In r.Fields
                    mTable.Columns.Add(f.Name, If(TypeOf f Is NetTopologySuite.IO.Esri.Dbf.Fields.DbfCharacterField, GetType(String), If(TypeOf f Is NetTopologySuite.IO.Esri.Dbf.Fields.DbfNumericInt32Field, GetType(Integer), If(TypeOf f Is NetTopologySuite.IO.Esri.Dbf.Fields.DbfNumericInt64Field, GetType(Long), If(TypeOf f Is NetTopologySuite.IO.Esri.Dbf.Fields.DbfDateField, GetType(Date), If(TypeOf f Is NetTopologySuite.IO.Esri.Dbf.Fields.DbfLogicalField, GetType(Boolean), GetType(Double)))))))
                Next
                While r.Read()
                    mTable.Rows.Add(r.Fields.Select(Function(f) If(f.Value, DBNull.Value)).ToArray())
                    mGeoms.Add(r.Geometry)
                    If r.Geometry IsNot Nothing Then mEnvelope.ExpandToInclude(r.Geometry.EnvelopeInternal)
                End While
            End Using
            SelectSymbols.Add(New AreaSymbol(New Pen(Color.Red, 2), New SolidBrush(Color.FromArgb(120, Color.Yellow))))
            SelectSymbols.Add(New LineSymbol(New Pen(Color.FromArgb(180, Color.Red), 4)))
            SelectSymbols.Add(New PointSymbol(PointStyleEnum.Circle, New Pen(Color.Red, 2), New SolidBrush(Color.Yellow), 10))
        End Sub

        Public ReadOnly Property ShapeName() As String
            Get
                Return IO.Path.GetFileNameWithoutExtension(Geometry.Units.LocalPath(mPath))
            End Get
        End Property

        Public ReadOnly Property ShapePath() As String
            Get
                Return mPath
            End Get
        End Property

        Public ReadOnly Property ShapeType() As String
            Get
                Return mShapeType
            End Get
        End Property

        Public ReadOnly Property RecordCount() As Integer
            Get
                Return mGeoms.Count
            End Get
        End Property

        Public ReadOnly Property Columns() As DataColumnCollection
            Get
                Return mTable.Columns
            End Get
        End Property

        Public ReadOnly Property Extent() As Geometry.RectangleR
            Get
                Return Geometry.RectangleR.FromEnvelope(mEnvelope)
            End Get
        End Property

        Public Function GetShape(ByVal recordNumber As Integer) As Geometry.BaseShape
            Return Geometry.BaseShape.FromGeometry(mGeoms(recordNumber - 1))
        End Function

#Region "Selection"
        Public Sub Selects(ByVal ids As Integer())
            mSelected.Clear()
            AddSelects(ids)
        End Sub

        Public Sub AddSelects(ByVal ids As Integer())
            If ids Is Nothing Then Return
            For Each i As Integer In ids
                If Not mSelected.Contains(i) Then mSelected.Add(i)
            Next
        End Sub

        Public Sub Deselects(ByVal ids As Integer())
            If ids IsNot Nothing Then mSelected.RemoveAll(Function(i) ids.Contains(i))
        End Sub

        Public Sub Deselects()
            mSelected.Clear()
        End Sub

        Public Function GetSelected() As Integer()
            Return mSelected.ToArray()
        End Function
#End Region

#Region "Queries"
        ' SELECT * | col, ... FROM name [WHERE condition] [ORDER BY ...]: the selected columns, the record number, then (withShape) the shape.
        Public Function DataQuery(ByVal sqlText As String, ByVal withShape As Boolean) As DataTable
            Dim cols As String() = Nothing
            Dim rows As DataRow() = Query(sqlText, cols)
            Return Table(rows, cols, withShape)
        End Function

        ' The record numbers the query selects.
        Public Function DataQuery(ByVal sqlText As String) As Integer()
            Return Query(sqlText, Nothing).Select(Function(r) mTable.Rows.IndexOf(r) + 1).ToArray()
        End Function

        ' The rows of the given records, all columns.
        Public Function DataQuery(ByVal ids As Integer(), ByVal withShape As Boolean) As DataTable
            Dim all As String() = mTable.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray()
            Return Table(If(ids, New Integer() {}).Select(Function(i) mTable.Rows(i - 1)), all, withShape)
        End Function

        Private Function Query(ByVal sqlText As String, ByRef cols As String()) As DataRow()
            Dim m As Text.RegularExpressions.Match = Sql.Match(If(sqlText, ""))
            If Not m.Success OrElse String.Compare(m.Groups("name").Value, ShapeName, True) <> 0 Then Throw New ArgumentException("Malformed query: " & sqlText)
            Dim c As String = m.Groups("cols").Value.Trim()
            If c = "*" Then
                cols = mTable.Columns.Cast(Of DataColumn).Select(Function(dc) dc.ColumnName).ToArray()
            Else
                cols = c.Split(","c).Select(Function(n) mTable.Columns(n.Trim())).Select(Function(dc) If(dc Is Nothing, Nothing, dc.ColumnName)).ToArray()
                If cols.Contains(Nothing) Then Throw New ArgumentException("Unknown column in query: " & sqlText)
            End If
            Return mTable.Select(m.Groups("where").Value, m.Groups("order").Value)
        End Function

        Private Function Table(ByVal rows As IEnumerable(Of DataRow), ByVal cols As String(), ByVal withShape As Boolean) As DataTable
            Dim t As New DataTable(ShapeName)
            For Each c As String In cols
                t.Columns.Add(c, mTable.Columns(c).DataType)
            Next
            t.Columns.Add("RecordNumber", GetType(Integer))
            If withShape Then t.Columns.Add("Shape", GetType(Object))
            For Each r As DataRow In rows
                Dim id As Integer = mTable.Rows.IndexOf(r) + 1
                Dim values As List(Of Object) = cols.Select(Function(c) r(c)).ToList()
                values.Add(id)
                If withShape Then values.Add(GetShape(id))
                t.Rows.Add(values.ToArray())
            Next
            Return t
        End Function

        Public Function SpatialQuery(ByVal shape As Geometry.BaseShape, ByVal rule As SpatialQueryContainment) As Integer()
            If shape Is Nothing Then Return Nothing
            Dim q As NetTopologySuite.Geometries.Geometry = shape.ToGeometry()
            Select Case rule
                Case SpatialQueryContainment.FullyContaining : Return Matching(Function(f) q.Contains(f))
                Case SpatialQueryContainment.Containing : Return Matching(Function(f) q.Relate(f, "T********"))
                Case SpatialQueryContainment.Contained : Return Matching(Function(f) f.Contains(q))
                Case SpatialQueryContainment.Intersecting : Return Matching(Function(f) q.Intersects(f))
                Case SpatialQueryContainment.ContainingCentroid : Return Matching(Function(f) q.Contains(f.Centroid))
                Case SpatialQueryContainment.Outside : Return Matching(Function(f) Not q.Contains(f))
                Case SpatialQueryContainment.FullyOutside : Return Matching(Function(f) q.Disjoint(f))
            End Select
            Return New Integer() {}
        End Function

        ' The spatial rule's records that also meet the WHERE condition of sql.
        Public Function SpatialQuery(ByVal shape As Geometry.BaseShape, ByVal rule As SpatialQueryContainment, ByVal sqlText As String) As Integer()
            Dim ids As Integer() = SpatialQuery(shape, rule)
            If ids Is Nothing Then Return Nothing
            Dim hits As New HashSet(Of Integer)(DataQuery(sqlText))
            Return ids.Where(Function(i) hits.Contains(i)).ToArray()
        End Function

        ' Records whose shortest distance to the shape is at most distance (in unit).
        Public Function QueryByDistance(ByVal shape As Geometry.BaseShape, ByVal distance As Double, ByVal unit As Geometry.MapLengthUnits) As Integer()
            If shape Is Nothing Then Return Nothing
            Return Matching(Function(f) shape.DistanceTo(Geometry.BaseShape.FromGeometry(f), MapUnit, unit) <= distance)
        End Function

        ' Records meeting a rectangle of the canvas showing extent at width by height pixels.
        Public Function CanvasQuery(ByVal extent As Geometry.RectangleR, ByVal width As Integer, ByVal height As Integer, ByVal rect As RectangleF) As Integer()
            Dim v As New MapView(extent, width, height, MapUnit)
            Dim a As Geometry.PointR = v.ToWorld(rect.Left, rect.Top), b As Geometry.PointR = v.ToWorld(rect.Right, rect.Bottom)
            Dim box As NetTopologySuite.Geometries.Geometry = NetTopologySuite.Geometries.GeometryFactory.Default.ToGeometry(New NetTopologySuite.Geometries.Envelope(a.X, b.X, a.Y, b.Y))
            Return Matching(Function(f) box.Intersects(f))
        End Function

        Private Function Matching(ByVal test As Func(Of NetTopologySuite.Geometries.Geometry, Boolean)) As Integer()
            Return Enumerable.Range(1, mGeoms.Count).Where(Function(i) mGeoms(i - 1) IsNot Nothing AndAlso Not mGeoms(i - 1).IsEmpty AndAlso test(mGeoms(i - 1))).ToArray()
        End Function
#End Region

#Region "Drawing"
        Private Function Applying(ByVal view As MapView) As IEnumerable(Of Threshold)
            Dim e As Geometry.RectangleR = view.Extent
            Dim w As Double = Geometry.Units.ConvertLength(e.Width, view.MapUnit, ThresholdExtentsUnit, (e.UpperLeftY + e.LowerRightY) / 2)
            Return Thresholds.Where(Function(t) t.MinValue <= w AndAlso w < t.MaxValue).ToList()
        End Function

        Private Function Visible(ByVal view As MapView) As IEnumerable(Of Integer)
            Dim e As NetTopologySuite.Geometries.Envelope = view.Extent.ToEnvelope()
            Return Enumerable.Range(0, mGeoms.Count).Where(Function(i) mGeoms(i) IsNot Nothing AndAlso e.Intersects(mGeoms(i).EnvelopeInternal)).ToList()
        End Function

        ' The applying thresholds' symbol renderers, one pass each over the features, then the selection with SelectSymbols.
        Friend Sub Draw(ByVal g As Graphics, ByVal view As MapView)
            MapUnit = view.MapUnit
            Dim shown As IEnumerable(Of Integer) = Visible(view)
            For Each t As Threshold In Applying(view)
                For Each r As SymbolRenderer In t.SymbolRenderers
                    For Each i As Integer In shown
                        Dim symbols As SymbolCollection = r.SymbolsFor(mTable.Rows(i))
                        If symbols Is Nothing Then Continue For
                        For Each s As Symbol In symbols
                            s.DrawGeometry(g, mGeoms(i), view)
                        Next
                    Next
                Next
            Next
            For Each id As Integer In mSelected
                If id < 1 OrElse id > mGeoms.Count Then Continue For
                For Each s As Symbol In SelectSymbols
                    s.DrawGeometry(g, mGeoms(id - 1), view)
                Next
            Next
        End Sub

        ' The applying thresholds' active label renderers.
        Friend Sub DrawLabels(ByVal g As Graphics, ByVal view As MapView)
            Dim shown As IEnumerable(Of Integer) = Visible(view)
            For Each t As Threshold In Applying(view)
                For Each r As LabelRenderer In t.LabelRenderers
                    If Not r.Active Then Continue For
                    For Each i As Integer In shown
                        Dim symbols As TextSymbolCollection = r.SymbolsFor(mTable.Rows(i))
                        If symbols Is Nothing OrElse symbols.Count = 0 Then Continue For
                        Dim angle As Single
                        Dim at As PointF = LabelPoint(mGeoms(i), view, r.StreetEnhanced, angle)
                        Dim text As String = Convert.ToString(mTable.Rows(i)(r.TextFieldName))
                        For Each s As TextSymbol In symbols
                            s.DrawText(g, text, at, angle)
                        Next
                    Next
                Next
            Next
        End Sub

        ' Canvas label point: a line's middle (with the line's angle there when along), else an interior point.
        Friend Shared Function LabelPoint(ByVal gm As NetTopologySuite.Geometries.Geometry, ByVal view As MapView, ByVal along As Boolean, ByRef angle As Single) As PointF
            angle = 0
            If gm.Dimension = NetTopologySuite.Geometries.Dimension.Curve Then
                Dim li As New NetTopologySuite.LinearReferencing.LengthIndexedLine(gm)
                Dim half As Double = gm.Length / 2
                If along Then
                    Dim a As NetTopologySuite.Geometries.Coordinate = li.ExtractPoint(half - gm.Length / 100), b As NetTopologySuite.Geometries.Coordinate = li.ExtractPoint(half + gm.Length / 100)
                    Dim pa As PointF = view.ToCanvas(a.X, a.Y), pb As PointF = view.ToCanvas(b.X, b.Y)
                    angle = CSng(Math.Atan2(pb.Y - pa.Y, pb.X - pa.X) * 180 / Math.PI)
                    If angle > 90 Then angle -= 180
                    If angle < -90 Then angle += 180
                End If
                Dim c As NetTopologySuite.Geometries.Coordinate = li.ExtractPoint(half)
                Return view.ToCanvas(c.X, c.Y)
            End If
            Dim p As NetTopologySuite.Geometries.Coordinate = gm.InteriorPoint.Coordinate
            Return view.ToCanvas(p.X, p.Y)
        End Function
#End Region
    End Class
End Namespace
