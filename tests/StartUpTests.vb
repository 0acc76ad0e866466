' The menu opens and its links open their windows.
Public Class StartUpTests
    ' Each visible link, clicked, shows its window as a modal dialog (closed again by a timer once shown); Close closes the menu.
    <Fact>
    Public Sub EachVisibleLinkOpensItsWindowModallyAndCloseClosesTheMenu()
        ' Each entry is a link's exact text and the type name of the window it opens, joined by a
        ' colon; entries are separated by bars.
        Dim expected As String = "Value Renderer:ValueRenderersApp|Class Break Renderer:ClassBreakRenderersApp|Label Value Renderer:LabelValueRenderersApp|" &
            "Symbol Collections:SymbolCollectionApp|Custom Renderer:CustomSymbolsApp|Multiple Renderers:MultipleRenderers|Crossings:CrossingsApp|" &
            "Transformation:ShapesTransformationApp|Relationships:ShapesRelationshipApp|Information:ShapesInfoApp|Distance:ShapeDistancesApp|" &
            "Great Circle:GreatCircleApp|Layer Information:LayerInfoApp|Selected:SelectedInfoApp|Layer Description:LayerDescriptionApp|" &
            "Shapes From Layer:ShapesFromLayersApp|Shapes From Table:ShapesFromTable|Image Layer:ImageApp|Spatial Query:SpatialQueriesApp|" &
            "Distance Query:DistanceQueriesApp|SQL Query:SQLApp|Combination  Query:ComboQuery|XML Shapes:XMLShapesApp|Thresholds:BaseSampleApp|" &
            "Map Events:MapEvents|Map Locator:MapLocatorApp|Street Map:StreetMapApp|Track Shapes:TrackShapesApp"
        Dim menu As StartUp = Open(Of StartUp)()
        Dim opened As String = Nothing
        ' The window is shown modally, so the click below blocks; the timer still ticks inside the
        ' dialog's message loop, records the window and closes it.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   ' Ticks before the dialog is visible do nothing and wait for
                                   ' the next one.
                                   If dialog Is Nothing Then Return
                                   opened = dialog.GetType().Name
                                   dialog.Close()
                               End Sub
        timer.Start()
        ' Links are looked for one level down, inside the menu's containers; hidden links and the
        ' Movie link are left out.
        Dim links As LinkLabel() = menu.Controls.Cast(Of Control)().SelectMany(Function(g) g.Controls.OfType(Of LinkLabel)()).Where(Function(l) l.Visible AndAlso l.Text <> "Movie").ToArray()
        Dim seen As New List(Of String)
        For Each link As LinkLabel In links
            ' Reset for each link, so a link that opens no window is recorded as "text:" and fails
            ' the comparison.
            opened = Nothing
            ' Raises LinkClicked through the protected method, as a real click would, with the
            ' first link area; it returns once the dialog has closed.
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
            seen.Add(link.Text & ":" & opened)
        Next
        timer.Stop()
        ' Both lists are sorted, so the order of the controls doesn't matter, but every entry must
        ' appear exactly as often as expected.
        Assert.Equal(expected.Split("|"c).OrderBy(Function(s) s), seen.OrderBy(Function(s) s))
        menu.cmdClose.PerformClick()
        Assert.True(menu.IsDisposed OrElse Not menu.Visible)
    End Sub
End Class
