' Stand-in for the map library: a legend entry showing symbols as a swatch and a text with text symbols.
Namespace MapSuite.Winforms
    Public Class SymbolDisplayer
        Inherits Control

        Public Enum BorderStyle
            None
        End Enum

        Public Property Symbols As SymbolCollection = New SymbolCollection()
        Public Property TextSymbols As TextSymbolCollection = New TextSymbolCollection()
        Public Property Symbol As Symbol
        Public Property TextSymbol As TextSymbol
        Public Property CanvasColor As Color = Color.White
        Public Property Border As BorderStyle

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Invalidate() : MyBase.OnTextChanged(e)
        End Sub

        ' The symbols as one swatch (the whole box, or a square at the left when there is text), then the text.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(CanvasColor)
            g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
            Dim symbolList As List(Of Symbol) = Symbols.Cast(Of Symbol)().ToList(), textList As List(Of TextSymbol) = TextSymbols.Cast(Of TextSymbol)().ToList()
            Dim box As New RectangleF(4, 4, Width - 8, Height - 8)
            If Text <> "" AndAlso symbolList.Count > 0 Then box.Width = Math.Min(box.Width, box.Height)
            For Each s As Symbol In symbolList
                s.DrawSwatch(g, box)
            Next
            If Text <> "" Then
                ' The first text symbol's offsets (meant for a label beside a map feature) are taken back, so the text stays inside.
                Dim at As New PointF(If(symbolList.Count > 0, (box.Right + Width) / 2, Width / 2.0F), Height / 2.0F)
                If textList.Count > 0 Then at = New PointF(at.X - textList(0).XOffset, at.Y - textList(0).YOffset)
                For Each t As TextSymbol In textList
                    t.DrawText(g, Text, at, 0)
                Next
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace
