' Stand-in for the map library: shapes drawn on the map with their own symbols, and their collection.
Namespace MapSuite
    Public MustInherit Class BaseMapShape
        Public Name As String = ""
        Public Symbols As New SymbolCollection
        Public TextSymbols As New TextSymbolCollection
        Public Active As Boolean = True
        Public Selected As Boolean
        Public Drageable As Boolean = True

        Private Shared ReadOnly Highlight As Symbol() = {New AreaSymbol(New Pen(Color.Cyan, 3), New SolidBrush(Color.FromArgb(80, Color.Cyan))), New LineSymbol(New Pen(Color.FromArgb(160, Color.Cyan), 6)), New PointSymbol(PointStyleEnum.Square, New Pen(Color.Cyan, 3), Nothing, 16)}

        Public MustOverride ReadOnly Property BaseShape() As Geometry.BaseShape

        ' Active shapes only: the symbols, a highlight when selected, then Name with each of TextSymbols.
        Friend Sub Draw(ByVal g As Graphics, ByVal view As MapView)
            If Not Active OrElse BaseShape Is Nothing Then Return
            Dim gm As NetTopologySuite.Geometries.Geometry = BaseShape.ToGeometry()
            If gm Is Nothing OrElse gm.IsEmpty Then Return
            For Each s As Symbol In Symbols
                s.DrawGeometry(g, gm, view)
            Next
            If Selected Then
                For Each s As Symbol In Highlight
                    s.DrawGeometry(g, gm, view)
                Next
            End If
            If Name = "" Then Return
            Dim at As PointF = Layer.LabelPoint(gm, view, False, 0)
            For Each t As TextSymbol In TextSymbols
                t.DrawText(g, Name, at, 0)
            Next
        End Sub

        Friend Function HitTest(ByVal p As Geometry.PointR, ByVal tolerance As Double) As Boolean
            Return BaseShape IsNot Nothing AndAlso BaseShape.ToGeometry().IsWithinDistance(New NetTopologySuite.Geometries.Point(p.X, p.Y), tolerance)
        End Function
    End Class

    Public Class PointMapShape
        Inherits BaseMapShape
        Public Shape As Geometry.BasePointShape

        Public Sub New(ByVal shape As Geometry.BasePointShape)
            Me.New(shape, New PointSymbol(PointStyleEnum.Circle, New Pen(Color.Black), New SolidBrush(Color.Red), 8))
        End Sub

        Public Sub New(ByVal shape As Geometry.BasePointShape, ByVal symbol As PointSymbol)
            Me.Shape = shape
            Symbols.Add(symbol)
        End Sub

        Public Overrides ReadOnly Property BaseShape() As Geometry.BaseShape
            Get
                Return Shape
            End Get
        End Property
    End Class

    Public Class LineMapShape
        Inherits BaseMapShape
        Public Shape As Geometry.BaseLineShape

        Public Sub New(ByVal shape As Geometry.BaseLineShape)
            Me.New(shape, New LineSymbol(New Pen(Color.Blue, 2)))
        End Sub

        Public Sub New(ByVal shape As Geometry.BaseLineShape, ByVal symbol As LineSymbol)
            Me.Shape = shape
            Symbols.Add(symbol)
        End Sub

        Public Overrides ReadOnly Property BaseShape() As Geometry.BaseShape
            Get
                Return Shape
            End Get
        End Property
    End Class

    Public Class AreaMapShape
        Inherits BaseMapShape
        Public Shape As Geometry.BaseAreaShape

        Public Sub New(ByVal shape As Geometry.BaseAreaShape)
            Me.New(shape, New AreaSymbol(New Pen(Color.Black), New SolidBrush(Color.FromArgb(100, Color.Blue))))
        End Sub

        Public Sub New(ByVal shape As Geometry.BaseAreaShape, ByVal symbol As AreaSymbol)
            Me.Shape = shape
            Symbols.Add(symbol)
        End Sub

        Public Overrides ReadOnly Property BaseShape() As Geometry.BaseShape
            Get
                Return Shape
            End Get
        End Property
    End Class

    Public Class MapShapes
        Implements IEnumerable
        Private mItems As New List(Of BaseMapShape)

        ' Raised by Clear with the number of shapes removed (the map forwards it as MapShapesCleared).
        Friend Event Cleared(ByVal count As Integer)

        Public Sub Add(ByVal shape As BaseMapShape)
            mItems.Add(shape)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As BaseMapShape
            Get
                Return mItems(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As BaseMapShape
            Get
                Return mItems.FirstOrDefault(Function(s) s.Name = name)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Sub Remove(ByVal index As Integer)
            mItems.RemoveAt(index)
        End Sub

        Public Sub Clear()
            Dim n As Integer = mItems.Count
            mItems.Clear()
            RaiseEvent Cleared(n)
        End Sub

        Public Sub SelectAll()
            mItems.ForEach(Sub(s) s.Selected = True)
        End Sub

        Public Sub DeselectAll()
            mItems.ForEach(Sub(s) s.Selected = False)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class
End Namespace
