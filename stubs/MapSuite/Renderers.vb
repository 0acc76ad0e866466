' Stand-in for the map library: thresholds, symbol and label renderers and their collections.
Namespace MapSuite
    ' Applies while MinValue <= the map extent's width, in the layer's ThresholdExtentsUnit, < MaxValue.
    Public Class Threshold
        Friend MaxValue As Double
        Friend MinValue As Double
        Public ReadOnly SymbolRenderers As New SymbolRendererCollection
        Public ReadOnly LabelRenderers As New LabelRendererCollection

        Public Sub New(ByVal maxValue As Double, ByVal minValue As Double)
            Me.MaxValue = maxValue : Me.MinValue = minValue
        End Sub
    End Class

    ' Gives every feature its Symbols.
    Public Class SymbolRenderer
        Public Symbols As New SymbolCollection

        Friend Sub New()
        End Sub

        Public Sub New(ByVal symbol As Symbol)
            Symbols.Add(symbol)
        End Sub

        Public Sub New(ByVal symbols As SymbolCollection)
            Me.Symbols = symbols
        End Sub

        ' The symbols for one feature's attribute row (Nothing: not drawn).
        Friend Overridable Function SymbolsFor(ByVal row As DataRow) As SymbolCollection
            Return Symbols
        End Function
    End Class

    ' Gives a feature the symbols of the Value equal to its field's text.
    Public Class SymbolValueRenderer
        Inherits SymbolRenderer
        Private mFieldName As String
        Private mValues As SymbolValueCollection

        Public Sub New(ByVal fieldName As String, ByVal values As SymbolValueCollection)
            mFieldName = fieldName : mValues = values
        End Sub

        Friend Overrides Function SymbolsFor(ByVal row As DataRow) As SymbolCollection
            Dim text As String = Convert.ToString(row(mFieldName))
            Dim match As Value = mValues.FirstOrDefault(Function(v) v.Text = text)
            Return If(match Is Nothing, Nothing, match.Symbols)
        End Function

        Public Class Value
            Friend Text As String
            Public Symbols As New SymbolCollection

            Public Sub New(ByVal value As String, ByVal symbol As Symbol)
                Text = value
                Symbols.Add(symbol)
            End Sub
        End Class
    End Class

    ' Gives a value the BelowBreakSymbols of the first break above it; at or above a cap, the cap's AboveBreakSymbols.
    Public Class SymbolClassBreakRenderer
        Inherits SymbolRenderer
        Private mFieldName As String
        Private mBreaks As SymbolClassBreakCollection

        Public Sub New(ByVal fieldName As String, ByVal breaks As SymbolClassBreakCollection)
            mFieldName = fieldName : mBreaks = breaks
        End Sub

        Friend Overrides Function SymbolsFor(ByVal row As DataRow) As SymbolCollection
            Dim o As Object = row(mFieldName)
            If IsDBNull(o) Then Return Nothing
            Dim v As Double = Convert.ToDouble(o)
            For Each b As ClassBreak In mBreaks
                If v < b.Value Then Return b.BelowBreakSymbols
                If TypeOf b Is ClassBreakCap Then Return CType(b, ClassBreakCap).AboveBreakSymbols
            Next
            Return Nothing
        End Function

        Public Class ClassBreak
            Friend Value As Double
            Public BelowBreakSymbols As New SymbolCollection

            Public Sub New(ByVal value As Double, ByVal belowBreakSymbol As Symbol)
                Me.Value = value
                BelowBreakSymbols.Add(belowBreakSymbol)
            End Sub
        End Class

        Public Class ClassBreakCap
            Inherits ClassBreak
            Public AboveBreakSymbols As New SymbolCollection

            Public Sub New(ByVal value As Double, ByVal aboveBreakSymbol As Symbol, ByVal belowBreakSymbol As Symbol)
                MyBase.New(value, belowBreakSymbol)
                AboveBreakSymbols.Add(aboveBreakSymbol)
            End Sub
        End Class
    End Class

    ' Labels every feature with its TextFieldName's text, drawn with each of Symbols in turn.
    Public Class LabelRenderer
        Public Active As Boolean = True
        Public TextFieldName As String
        Public StreetEnhanced As Boolean
        Public Symbols As New TextSymbolCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal textFieldName As String, ByVal symbol As TextSymbol)
            Me.TextFieldName = textFieldName
            Symbols.Add(symbol)
        End Sub

        Public Sub New(ByVal textFieldName As String, ByVal symbols As TextSymbolCollection)
            Me.TextFieldName = textFieldName : Me.Symbols = symbols
        End Sub

        Friend Overridable Function SymbolsFor(ByVal row As DataRow) As TextSymbolCollection
            Return Symbols
        End Function
    End Class

    ' Labels only features whose field equals a LabelValue's value, with that value's TextSymbols.
    Public Class LabelValueRenderer
        Inherits LabelRenderer
        Private mFieldName As String
        Private mValues As LabelValueCollection

        Public Sub New(ByVal fieldName As String, ByVal textFieldName As String, ByVal values As LabelValueCollection)
            mFieldName = fieldName : Me.TextFieldName = textFieldName : mValues = values
        End Sub

        Friend Overrides Function SymbolsFor(ByVal row As DataRow) As TextSymbolCollection
            Dim text As String = Convert.ToString(row(mFieldName))
            Dim match As LabelValue = mValues.FirstOrDefault(Function(v) v.Text = text)
            Return If(match Is Nothing, Nothing, match.TextSymbols)
        End Function

        Public Class LabelValue
            Friend Text As String
            Public TextSymbols As New TextSymbolCollection

            Public Sub New(ByVal value As String, ByVal textSymbol As TextSymbol)
                Text = value
                TextSymbols.Add(textSymbol)
            End Sub
        End Class
    End Class

    Public Class ThresholdCollection
        Inherits System.Collections.ObjectModel.Collection(Of Threshold)
    End Class

    Public Class SymbolRendererCollection
        Inherits System.Collections.ObjectModel.Collection(Of SymbolRenderer)
    End Class

    Public Class LabelRendererCollection
        Inherits System.Collections.ObjectModel.Collection(Of LabelRenderer)
    End Class

    Public Class SymbolValueCollection
        Inherits System.Collections.ObjectModel.Collection(Of SymbolValueRenderer.Value)
    End Class

    Public Class SymbolClassBreakCollection
        Inherits System.Collections.ObjectModel.Collection(Of SymbolClassBreakRenderer.ClassBreak)
    End Class

    Public Class LabelValueCollection
        Inherits System.Collections.ObjectModel.Collection(Of LabelValueRenderer.LabelValue)
    End Class
End Namespace
