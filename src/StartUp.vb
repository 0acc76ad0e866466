''' <summary>
''' Start-up menu for the sample programs. Each link handler builds a new sample form and shows it
''' modally, so nothing carries over from one run of a sample to the next.
''' </summary>
Public Class StartUp

    ' This class is the start up form for the sample apps

    Public Sub New()
        ' InitializeComponent assigns the WithEvents link fields, which attaches the Handles-bound
        ' handlers below. No control may be touched before it runs.
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Form Events"

    Private Sub btnGeometricFunctionsApp_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Builds the same GeometricFunctionsApp form that the Union link handler builds, so both
        ' entry points lead to one sample and each click starts it from a new instance.
        Dim frmGeometricFunctionsApp As New GeometricFunctionsApp
        ' The DialogResult returned by ShowDialog is discarded, so the menu behaves the same
        ' whether the sample is closed by OK, Cancel or its close box.
        frmGeometricFunctionsApp.ShowDialog()
        ' ShowDialog returns only after the sample has closed, so by this point the sample window
        ' is gone and control goes back to the menu's message loop.
        Return
    End Sub

#End Region

    ''' <summary>
    ''' Each handler is bound by its Handles clause to a WithEvents field declared in the designer
    ''' file. If a link is renamed, the clause must be renamed too or the project will not compile.
    ''' </summary>
    Private Sub lnkValueRenderer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkValueRenderer.LinkClicked
        ' The new form is held only in this local variable, and no field of the menu refers to it,
        ' so once the handler ends the menu has no way to reach that instance again.
        Dim frmValueRenderer As New ValueRenderersApp
        ' ShowDialog blocks this menu until the sample closes, so only one sample is open at a
        ' time and the menu cannot be clicked meanwhile.
        frmValueRenderer.ShowDialog()
        ' An explicit Return at the end of a Sub has the same effect as reaching End Sub, and each
        ' form-opening handler in this class ends this way.
        Return
    End Sub

    Private Sub lnkClassBreakRenderer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClassBreakRenderer.LinkClicked
        ' Neither sender nor the event arguments are read, so clicking any part of the link label
        ' opens the same sample, whichever link region was hit.
        Dim frmClassBreakRenderer As New ClassBreakRenderersApp
        frmClassBreakRenderer.ShowDialog()
        Return
    End Sub

    Private Sub lnkLabelValueRenderer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLabelValueRenderer.LinkClicked
        ' Label value renderers have their own form, separate from the plain value renderer sample
        ' behind lnkValueRenderer, so a change to one sample does not reach the other.
        Dim frmLabelValueRenderer As New LabelValueRenderersApp
        frmLabelValueRenderer.ShowDialog()
        Return
    End Sub

    Private Sub lnkSymbolCollections_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSymbolCollections.LinkClicked
        Dim frmSymbolCollection As New SymbolCollectionApp
        frmSymbolCollection.ShowDialog()
        Return
    End Sub

    Private Sub lnkCustomRenderer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCustomRenderer.LinkClicked
        Dim frmCustomSymbols As New CustomSymbolsApp
        frmCustomSymbols.ShowDialog()
        Return
    End Sub

    Private Sub lnkMultipleRenderers_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMultipleRenderers.LinkClicked
        ' Form type names here do not share one pattern: some end in App and some, such as
        ' MultipleRenderers, ShapesFromTable, ComboQuery and MapEvents, do not, so the link name
        ' is the reliable key to which sample opens.
        Dim frmMultipleRenderers As New MultipleRenderers
        frmMultipleRenderers.ShowDialog()
        Return
    End Sub


    Private Sub lnkCrossings_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCrossings.LinkClicked
        ' The crossings sample pairs with lnkCrossingMovie_LinkClicked near the end of the class,
        ' whose page is named for intersections rather than crossings.
        Dim frmCrossingsApp As New CrossingsApp
        frmCrossingsApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkTransformation_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTransformation.LinkClicked
        Dim frmShapesTransformationApp As New ShapesTransformationApp
        frmShapesTransformationApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkRelationships_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRelationships.LinkClicked
        ' Relationships, information and distances are three separate samples, and each of these
        ' three links constructs its own form type.
        Dim frmShapesRelationshipApp As New ShapesRelationshipApp
        frmShapesRelationshipApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkInformation_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkInformation.LinkClicked
        Dim frmShapesInfoApp As New ShapesInfoApp
        frmShapesInfoApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkDistance_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDistance.LinkClicked
        ' This distance link opens ShapeDistancesApp, which is a different form from
        ' DistanceQueriesApp behind lnkDistanceQuery, so take care not to swap the two when
        ' editing either handler.
        Dim frmShapeDistances As New ShapeDistancesApp
        frmShapeDistances.ShowDialog()
        Return
    End Sub

    Private Sub lnkLayerInformation_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLayerInformation.LinkClicked
        ' Layer information and layer description are separate samples: lnkLayerInformation opens
        ' LayerInfoApp and lnkLayerDescription opens LayerDescriptionApp.
        Dim frmLayerInfoApp As New LayerInfoApp
        frmLayerInfoApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkSelected_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelected.LinkClicked
        Dim frmSelectedInfoApp As New SelectedInfoApp
        frmSelectedInfoApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkLayerDescription_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLayerDescription.LinkClicked
        Dim frmLayerDescriptionApp As New LayerDescriptionApp
        frmLayerDescriptionApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkShapesFromLayer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkShapesFromLayer.LinkClicked
        Dim frmShapesFromLayersApp As New ShapesFromLayersApp
        frmShapesFromLayersApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkShapesFromTable_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkShapesFromTable.LinkClicked
        ' Shapes taken from a table open ShapesFromTable, while shapes taken from layers open
        ' ShapesFromLayersApp in the handler just above.
        Dim frmShapesFromTable As New ShapesFromTable
        frmShapesFromTable.ShowDialog()
        Return
    End Sub

    Private Sub lnkXMLShapes_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkXMLShapes.LinkClicked
        Dim frmXMLShapes As New XMLShapesApp
        frmXMLShapes.ShowDialog()
        Return
    End Sub

    Private Sub lnkTrackShapes_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTrackShapes.LinkClicked
        Dim frmTrackShapes As New TrackShapesApp
        frmTrackShapes.ShowDialog()
        Return
    End Sub

    Private Sub lnkSpatialQuery_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSpatialQuery.LinkClicked
        ' The four query samples (spatial, distance, SQL and combination) each also have a
        ' matching Movie link handler further down the class.
        Dim frmSpatialQueries As New SpatialQueriesApp
        frmSpatialQueries.ShowDialog()
        Return
    End Sub

    Private Sub lnkDistanceQuery_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDistanceQuery.LinkClicked
        Dim frmDistanceQueries As New DistanceQueriesApp
        frmDistanceQueries.ShowDialog()
        Return
    End Sub

    Private Sub lnkSQLQuery_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSQLQuery.LinkClicked
        Dim frmSQL As New SQLApp
        frmSQL.ShowDialog()
        Return
    End Sub

    Private Sub lnkCombinationQuery_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCombinationQuery.LinkClicked
        ' ComboQuery is the form behind the combination query link; its type name does not follow
        ' the link's wording.
        Dim frmComboQuery As New ComboQuery
        frmComboQuery.ShowDialog()
        Return
    End Sub

    ''' <summary>
    ''' The Thresholds link opens BaseSampleApp directly rather than a form named after thresholds.
    ''' </summary>
    Private Sub lnkThresholds_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkThresholds.LinkClicked
        Dim frmBaseSampleApp As New BaseSampleApp
        frmBaseSampleApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkMapEvents_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMapEvents.LinkClicked
        Dim frmMapEvents As New MapEvents
        frmMapEvents.ShowDialog()
        Return
    End Sub

    Private Sub lnkMapLocator_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMapLocator.LinkClicked
        ' The map locator sample also has a Movie link, handled by lnkMapLocatorMovie_LinkClicked
        ' near the end of the class.
        Dim frmMapLocatorApp As New MapLocatorApp
        frmMapLocatorApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkStreetMap_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkStreetMap.LinkClicked
        Dim frmStreetMapApp As New StreetMapApp
        frmStreetMapApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkImageLayer_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkImageLayer.LinkClicked
        ' The image layer sample has no Movie handler in this class, so this link is its only
        ' entry point from the menu.
        Dim frmImageApp As New ImageApp
        frmImageApp.ShowDialog()
        Return
    End Sub

    ''' <summary>
    ''' The Union link opens GeometricFunctionsApp. The designer sets this link to Visible = False,
    ''' so it only responds once it is made visible.
    ''' </summary>
    Private Sub lnkUnion_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUnion.LinkClicked
        Dim frmGeometricFunctionsApp As New GeometricFunctionsApp
        frmGeometricFunctionsApp.ShowDialog()
        Return
    End Sub

    Private Sub lnkGreatCircle_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGreatCircle.LinkClicked
        ' Great circle also has no Movie handler here, so the sample is reached only through this
        ' link.
        Dim frmGreatCircleApp As New GreatCircleApp
        frmGreatCircleApp.ShowDialog()
        Return
    End Sub

    ''' <summary>
    ''' While a sample dialog is open this button cannot be reached, so closing the menu never
    ''' leaves a sample window behind.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' The class keeps no fields of its own between clicks, so Close is the only step this
        ' button needs and nothing has to be saved first.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Movie links open a web page instead of a form. Process.Start hands the address to the shell,
    ''' which opens it in the default browser and returns without waiting. Only some Movie links
    ''' have handlers, and several are hidden in the designer, so adding a visible Movie link also
    ''' needs a matching handler here.
    ''' </summary>
    Private Sub lnkSpatialQueryMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSpatialQueryMovie.LinkClicked
        ' No Try block surrounds the call and its returned Process is dropped, so a failure to
        ' launch the page surfaces as an unhandled exception from this click.
        System.Diagnostics.Process.Start("http://samples.example/movies/SpatialQuery.htm")
    End Sub

    Private Sub lnkDistanceQueryMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDistanceQueryMovie.LinkClicked
        ' This page belongs to the distance query sample, not the shape distance sample, whose
        ' page is opened by lnkDistanceMovie_LinkClicked.
        System.Diagnostics.Process.Start("http://samples.example/movies/DistanceQuery.htm")
    End Sub

    Private Sub lnkSQLQueryMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSQLQueryMovie.LinkClicked
        System.Diagnostics.Process.Start("http://samples.example/movies/SQLQuery.htm")
    End Sub

    Private Sub lnkCombinationQueryMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCombinationQueryMovie.LinkClicked
        ' The combination query page matches the ComboQuery form opened by lnkCombinationQuery,
        ' even though the form's type name differs.
        System.Diagnostics.Process.Start("http://samples.example/movies/CombinationQuery.htm")
    End Sub

    Private Sub lnkXMLShapesMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkXMLShapesMovie.LinkClicked
        System.Diagnostics.Process.Start("http://samples.example/movies/XMLShapes.htm")
    End Sub

    Private Sub lnkCrossingMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCrossingMovie.LinkClicked
        ' The crossing link opens a page named for intersections, so if either the link or the
        ' page is renamed, the pairing has to be kept by hand.
        System.Diagnostics.Process.Start("http://samples.example/movies/Intersections.htm")
    End Sub

    Private Sub lnkTransformationMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTransformationMovie.LinkClicked
        ' The transformation page goes with ShapesTransformationApp, opened by lnkTransformation
        ' earlier in the class.
        System.Diagnostics.Process.Start("http://samples.example/movies/Transformation.htm")
    End Sub

    Private Sub lnkRelationshipsMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkRelationshipsMovie.LinkClicked
        System.Diagnostics.Process.Start("http://samples.example/movies/Relationships.htm")
    End Sub

    Private Sub lnkDistanceMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDistanceMovie.LinkClicked
        ' The shape distance page belongs to the lnkDistance sample and is a different page from
        ' the distance query page opened above.
        System.Diagnostics.Process.Start("http://samples.example/movies/ShapeDistance.htm")
    End Sub

    Private Sub lnkMapLocatorMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMapLocatorMovie.LinkClicked
        System.Diagnostics.Process.Start("http://samples.example/movies/MapLocator.htm")
    End Sub

    Private Sub lnkLayerInformationMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLayerInformationMovie.LinkClicked
        ' The layer information page pairs with LayerInfoApp; the layer description sample has no
        ' Movie handler in this class.
        System.Diagnostics.Process.Start("http://samples.example/movies/LayerInfo.htm")
    End Sub

    Private Sub lnkSelectedMovie_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSelectedMovie.LinkClicked
        ' The selected shapes page pairs with SelectedInfoApp, opened by lnkSelected; like every
        ' Movie handler here, it ends at End Sub without an explicit Return.
        System.Diagnostics.Process.Start("http://samples.example/movies/SelectedShapes.htm")
    End Sub

End Class
