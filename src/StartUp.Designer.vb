Partial Class StartUp
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpRendering = New System.Windows.Forms.GroupBox()
        Me.lnkLabelValueRendererMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkMultipleRenderersMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkSymbolCollectionsMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkCustomRendererMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkClassBreakRendererMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkValueRendererMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkLabelValueRenderer = New System.Windows.Forms.LinkLabel()
        Me.lnkMultipleRenderers = New System.Windows.Forms.LinkLabel()
        Me.lnkSymbolCollections = New System.Windows.Forms.LinkLabel()
        Me.lnkCustomRenderer = New System.Windows.Forms.LinkLabel()
        Me.lnkClassBreakRenderer = New System.Windows.Forms.LinkLabel()
        Me.lnkValueRenderer = New System.Windows.Forms.LinkLabel()
        Me.grpGeometry = New System.Windows.Forms.GroupBox()
        Me.lnkUnionMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkDistanceMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkInformationMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkRelationshipsMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkTransformationMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkCrossingMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkUnion = New System.Windows.Forms.LinkLabel()
        Me.lnkGreatCircle = New System.Windows.Forms.LinkLabel()
        Me.lnkDistance = New System.Windows.Forms.LinkLabel()
        Me.lnkInformation = New System.Windows.Forms.LinkLabel()
        Me.lnkRelationships = New System.Windows.Forms.LinkLabel()
        Me.lnkTransformation = New System.Windows.Forms.LinkLabel()
        Me.lnkCrossings = New System.Windows.Forms.LinkLabel()
        Me.grpLayer = New System.Windows.Forms.GroupBox()
        Me.lnkImageLayerMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkShapesFromTableMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkShapesFromLayerMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkLayerDescriptionMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkSelectedMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkLayerInformationMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkImageLayer = New System.Windows.Forms.LinkLabel()
        Me.lnkShapesFromTable = New System.Windows.Forms.LinkLabel()
        Me.lnkShapesFromLayer = New System.Windows.Forms.LinkLabel()
        Me.lnkLayerDescription = New System.Windows.Forms.LinkLabel()
        Me.lnkSelected = New System.Windows.Forms.LinkLabel()
        Me.lnkLayerInformation = New System.Windows.Forms.LinkLabel()
        Me.grpQuerying = New System.Windows.Forms.GroupBox()
        Me.lnkXMLShapesMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkCombinationQueryMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkSQLQueryMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkDistanceQueryMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkSpatialQueryMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkCombinationQuery = New System.Windows.Forms.LinkLabel()
        Me.lnkXMLShapes = New System.Windows.Forms.LinkLabel()
        Me.lnkSQLQuery = New System.Windows.Forms.LinkLabel()
        Me.lnkDistanceQuery = New System.Windows.Forms.LinkLabel()
        Me.lnkSpatialQuery = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lnkTrackShapesMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkStreetMapMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkMapLocatorMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkMapEventsMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkThresholdsMovie = New System.Windows.Forms.LinkLabel()
        Me.lnkTrackShapes = New System.Windows.Forms.LinkLabel()
        Me.lnkStreetMap = New System.Windows.Forms.LinkLabel()
        Me.lnkMapLocator = New System.Windows.Forms.LinkLabel()
        Me.lnkMapEvents = New System.Windows.Forms.LinkLabel()
        Me.lnkThresholds = New System.Windows.Forms.LinkLabel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.grpRendering.SuspendLayout()
        Me.grpGeometry.SuspendLayout()
        Me.grpLayer.SuspendLayout()
        Me.grpQuerying.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpRendering
        '
        Me.grpRendering.Controls.Add(Me.lnkLabelValueRendererMovie)
        Me.grpRendering.Controls.Add(Me.lnkMultipleRenderersMovie)
        Me.grpRendering.Controls.Add(Me.lnkSymbolCollectionsMovie)
        Me.grpRendering.Controls.Add(Me.lnkCustomRendererMovie)
        Me.grpRendering.Controls.Add(Me.lnkClassBreakRendererMovie)
        Me.grpRendering.Controls.Add(Me.lnkValueRendererMovie)
        Me.grpRendering.Controls.Add(Me.lnkLabelValueRenderer)
        Me.grpRendering.Controls.Add(Me.lnkMultipleRenderers)
        Me.grpRendering.Controls.Add(Me.lnkSymbolCollections)
        Me.grpRendering.Controls.Add(Me.lnkCustomRenderer)
        Me.grpRendering.Controls.Add(Me.lnkClassBreakRenderer)
        Me.grpRendering.Controls.Add(Me.lnkValueRenderer)
        Me.grpRendering.Location = New System.Drawing.Point(8, 8)
        Me.grpRendering.Name = "grpRendering"
        Me.grpRendering.Size = New System.Drawing.Size(208, 176)
        Me.grpRendering.TabIndex = 35
        Me.grpRendering.TabStop = False
        Me.grpRendering.Text = "Rendering"
        '
        'lnkLabelValueRendererMovie
        '
        Me.lnkLabelValueRendererMovie.Location = New System.Drawing.Point(160, 144)
        Me.lnkLabelValueRendererMovie.Name = "lnkLabelValueRendererMovie"
        Me.lnkLabelValueRendererMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkLabelValueRendererMovie.TabIndex = 46
        Me.lnkLabelValueRendererMovie.TabStop = True
        Me.lnkLabelValueRendererMovie.Text = "Movie"
        Me.lnkLabelValueRendererMovie.Visible = False
        '
        'lnkMultipleRenderersMovie
        '
        Me.lnkMultipleRenderersMovie.Location = New System.Drawing.Point(160, 120)
        Me.lnkMultipleRenderersMovie.Name = "lnkMultipleRenderersMovie"
        Me.lnkMultipleRenderersMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkMultipleRenderersMovie.TabIndex = 45
        Me.lnkMultipleRenderersMovie.TabStop = True
        Me.lnkMultipleRenderersMovie.Text = "Movie"
        Me.lnkMultipleRenderersMovie.Visible = False
        '
        'lnkSymbolCollectionsMovie
        '
        Me.lnkSymbolCollectionsMovie.Location = New System.Drawing.Point(160, 96)
        Me.lnkSymbolCollectionsMovie.Name = "lnkSymbolCollectionsMovie"
        Me.lnkSymbolCollectionsMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkSymbolCollectionsMovie.TabIndex = 44
        Me.lnkSymbolCollectionsMovie.TabStop = True
        Me.lnkSymbolCollectionsMovie.Text = "Movie"
        Me.lnkSymbolCollectionsMovie.Visible = False
        '
        'lnkCustomRendererMovie
        '
        Me.lnkCustomRendererMovie.Location = New System.Drawing.Point(160, 72)
        Me.lnkCustomRendererMovie.Name = "lnkCustomRendererMovie"
        Me.lnkCustomRendererMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkCustomRendererMovie.TabIndex = 43
        Me.lnkCustomRendererMovie.TabStop = True
        Me.lnkCustomRendererMovie.Text = "Movie"
        Me.lnkCustomRendererMovie.Visible = False
        '
        'lnkClassBreakRendererMovie
        '
        Me.lnkClassBreakRendererMovie.Location = New System.Drawing.Point(160, 48)
        Me.lnkClassBreakRendererMovie.Name = "lnkClassBreakRendererMovie"
        Me.lnkClassBreakRendererMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkClassBreakRendererMovie.TabIndex = 42
        Me.lnkClassBreakRendererMovie.TabStop = True
        Me.lnkClassBreakRendererMovie.Text = "Movie"
        Me.lnkClassBreakRendererMovie.Visible = False
        '
        'lnkValueRendererMovie
        '
        Me.lnkValueRendererMovie.Location = New System.Drawing.Point(160, 24)
        Me.lnkValueRendererMovie.Name = "lnkValueRendererMovie"
        Me.lnkValueRendererMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkValueRendererMovie.TabIndex = 41
        Me.lnkValueRendererMovie.TabStop = True
        Me.lnkValueRendererMovie.Text = "Movie"
        Me.lnkValueRendererMovie.Visible = False
        '
        'lnkLabelValueRenderer
        '
        Me.lnkLabelValueRenderer.Location = New System.Drawing.Point(8, 144)
        Me.lnkLabelValueRenderer.Name = "lnkLabelValueRenderer"
        Me.lnkLabelValueRenderer.Size = New System.Drawing.Size(128, 16)
        Me.lnkLabelValueRenderer.TabIndex = 40
        Me.lnkLabelValueRenderer.TabStop = True
        Me.lnkLabelValueRenderer.Text = "Label Value Renderer"
        '
        'lnkMultipleRenderers
        '
        Me.lnkMultipleRenderers.Location = New System.Drawing.Point(8, 120)
        Me.lnkMultipleRenderers.Name = "lnkMultipleRenderers"
        Me.lnkMultipleRenderers.Size = New System.Drawing.Size(128, 16)
        Me.lnkMultipleRenderers.TabIndex = 39
        Me.lnkMultipleRenderers.TabStop = True
        Me.lnkMultipleRenderers.Text = "Multiple Renderers"
        '
        'lnkSymbolCollections
        '
        Me.lnkSymbolCollections.Location = New System.Drawing.Point(8, 96)
        Me.lnkSymbolCollections.Name = "lnkSymbolCollections"
        Me.lnkSymbolCollections.Size = New System.Drawing.Size(128, 16)
        Me.lnkSymbolCollections.TabIndex = 38
        Me.lnkSymbolCollections.TabStop = True
        Me.lnkSymbolCollections.Text = "Symbol Collections"
        '
        'lnkCustomRenderer
        '
        Me.lnkCustomRenderer.Location = New System.Drawing.Point(8, 72)
        Me.lnkCustomRenderer.Name = "lnkCustomRenderer"
        Me.lnkCustomRenderer.Size = New System.Drawing.Size(128, 16)
        Me.lnkCustomRenderer.TabIndex = 37
        Me.lnkCustomRenderer.TabStop = True
        Me.lnkCustomRenderer.Text = "Custom Renderer"
        '
        'lnkClassBreakRenderer
        '
        Me.lnkClassBreakRenderer.Location = New System.Drawing.Point(8, 48)
        Me.lnkClassBreakRenderer.Name = "lnkClassBreakRenderer"
        Me.lnkClassBreakRenderer.Size = New System.Drawing.Size(128, 16)
        Me.lnkClassBreakRenderer.TabIndex = 36
        Me.lnkClassBreakRenderer.TabStop = True
        Me.lnkClassBreakRenderer.Text = "Class Break Renderer"
        '
        'lnkValueRenderer
        '
        Me.lnkValueRenderer.Location = New System.Drawing.Point(8, 24)
        Me.lnkValueRenderer.Name = "lnkValueRenderer"
        Me.lnkValueRenderer.Size = New System.Drawing.Size(128, 16)
        Me.lnkValueRenderer.TabIndex = 35
        Me.lnkValueRenderer.TabStop = True
        Me.lnkValueRenderer.Text = "Value Renderer"
        '
        'grpGeometry
        '
        Me.grpGeometry.Controls.Add(Me.lnkUnionMovie)
        Me.grpGeometry.Controls.Add(Me.lnkDistanceMovie)
        Me.grpGeometry.Controls.Add(Me.lnkInformationMovie)
        Me.grpGeometry.Controls.Add(Me.lnkRelationshipsMovie)
        Me.grpGeometry.Controls.Add(Me.lnkTransformationMovie)
        Me.grpGeometry.Controls.Add(Me.lnkCrossingMovie)
        Me.grpGeometry.Controls.Add(Me.lnkUnion)
        Me.grpGeometry.Controls.Add(Me.lnkGreatCircle)
        Me.grpGeometry.Controls.Add(Me.lnkDistance)
        Me.grpGeometry.Controls.Add(Me.lnkInformation)
        Me.grpGeometry.Controls.Add(Me.lnkRelationships)
        Me.grpGeometry.Controls.Add(Me.lnkTransformation)
        Me.grpGeometry.Controls.Add(Me.lnkCrossings)
        Me.grpGeometry.Location = New System.Drawing.Point(224, 8)
        Me.grpGeometry.Name = "grpGeometry"
        Me.grpGeometry.Size = New System.Drawing.Size(208, 176)
        Me.grpGeometry.TabIndex = 36
        Me.grpGeometry.TabStop = False
        Me.grpGeometry.Text = "Geometry"
        '
        'lnkUnionMovie
        '
        Me.lnkUnionMovie.Location = New System.Drawing.Point(160, 144)
        Me.lnkUnionMovie.Name = "lnkUnionMovie"
        Me.lnkUnionMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkUnionMovie.TabIndex = 47
        Me.lnkUnionMovie.TabStop = True
        Me.lnkUnionMovie.Text = "Movie"
        Me.lnkUnionMovie.Visible = False
        '
        'lnkDistanceMovie
        '
        Me.lnkDistanceMovie.Location = New System.Drawing.Point(160, 120)
        Me.lnkDistanceMovie.Name = "lnkDistanceMovie"
        Me.lnkDistanceMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkDistanceMovie.TabIndex = 46
        Me.lnkDistanceMovie.TabStop = True
        Me.lnkDistanceMovie.Text = "Movie"
        '
        'lnkInformationMovie
        '
        Me.lnkInformationMovie.Location = New System.Drawing.Point(160, 96)
        Me.lnkInformationMovie.Name = "lnkInformationMovie"
        Me.lnkInformationMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkInformationMovie.TabIndex = 45
        Me.lnkInformationMovie.TabStop = True
        Me.lnkInformationMovie.Text = "Movie"
        Me.lnkInformationMovie.Visible = False
        '
        'lnkRelationshipsMovie
        '
        Me.lnkRelationshipsMovie.Location = New System.Drawing.Point(160, 72)
        Me.lnkRelationshipsMovie.Name = "lnkRelationshipsMovie"
        Me.lnkRelationshipsMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkRelationshipsMovie.TabIndex = 44
        Me.lnkRelationshipsMovie.TabStop = True
        Me.lnkRelationshipsMovie.Text = "Movie"
        '
        'lnkTransformationMovie
        '
        Me.lnkTransformationMovie.Location = New System.Drawing.Point(160, 48)
        Me.lnkTransformationMovie.Name = "lnkTransformationMovie"
        Me.lnkTransformationMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkTransformationMovie.TabIndex = 43
        Me.lnkTransformationMovie.TabStop = True
        Me.lnkTransformationMovie.Text = "Movie"
        '
        'lnkCrossingMovie
        '
        Me.lnkCrossingMovie.Location = New System.Drawing.Point(160, 24)
        Me.lnkCrossingMovie.Name = "lnkCrossingMovie"
        Me.lnkCrossingMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkCrossingMovie.TabIndex = 42
        Me.lnkCrossingMovie.TabStop = True
        Me.lnkCrossingMovie.Text = "Movie"
        '
        'lnkUnion
        '
        Me.lnkUnion.Location = New System.Drawing.Point(8, 144)
        Me.lnkUnion.Name = "lnkUnion"
        Me.lnkUnion.Size = New System.Drawing.Size(104, 16)
        Me.lnkUnion.TabIndex = 40
        Me.lnkUnion.TabStop = True
        Me.lnkUnion.Text = "Union"
        Me.lnkUnion.Visible = False
        '
        'lnkGreatCircle
        '
        Me.lnkGreatCircle.Location = New System.Drawing.Point(8, 144)
        Me.lnkGreatCircle.Name = "lnkGreatCircle"
        Me.lnkGreatCircle.Size = New System.Drawing.Size(104, 16)
        Me.lnkGreatCircle.TabIndex = 41
        Me.lnkGreatCircle.TabStop = True
        Me.lnkGreatCircle.Text = "Great Circle"
        '
        'lnkDistance
        '
        Me.lnkDistance.Location = New System.Drawing.Point(8, 120)
        Me.lnkDistance.Name = "lnkDistance"
        Me.lnkDistance.Size = New System.Drawing.Size(104, 16)
        Me.lnkDistance.TabIndex = 39
        Me.lnkDistance.TabStop = True
        Me.lnkDistance.Text = "Distance"
        '
        'lnkInformation
        '
        Me.lnkInformation.Location = New System.Drawing.Point(8, 96)
        Me.lnkInformation.Name = "lnkInformation"
        Me.lnkInformation.Size = New System.Drawing.Size(104, 16)
        Me.lnkInformation.TabIndex = 38
        Me.lnkInformation.TabStop = True
        Me.lnkInformation.Text = "Information"
        '
        'lnkRelationships
        '
        Me.lnkRelationships.Location = New System.Drawing.Point(8, 72)
        Me.lnkRelationships.Name = "lnkRelationships"
        Me.lnkRelationships.Size = New System.Drawing.Size(104, 16)
        Me.lnkRelationships.TabIndex = 37
        Me.lnkRelationships.TabStop = True
        Me.lnkRelationships.Text = "Relationships"
        '
        'lnkTransformation
        '
        Me.lnkTransformation.Location = New System.Drawing.Point(8, 48)
        Me.lnkTransformation.Name = "lnkTransformation"
        Me.lnkTransformation.Size = New System.Drawing.Size(104, 16)
        Me.lnkTransformation.TabIndex = 36
        Me.lnkTransformation.TabStop = True
        Me.lnkTransformation.Text = "Transformation"
        '
        'lnkCrossings
        '
        Me.lnkCrossings.Location = New System.Drawing.Point(8, 24)
        Me.lnkCrossings.Name = "lnkCrossings"
        Me.lnkCrossings.Size = New System.Drawing.Size(104, 16)
        Me.lnkCrossings.TabIndex = 35
        Me.lnkCrossings.TabStop = True
        Me.lnkCrossings.Text = "Crossings"
        '
        'grpLayer
        '
        Me.grpLayer.Controls.Add(Me.lnkImageLayerMovie)
        Me.grpLayer.Controls.Add(Me.lnkShapesFromTableMovie)
        Me.grpLayer.Controls.Add(Me.lnkShapesFromLayerMovie)
        Me.grpLayer.Controls.Add(Me.lnkLayerDescriptionMovie)
        Me.grpLayer.Controls.Add(Me.lnkSelectedMovie)
        Me.grpLayer.Controls.Add(Me.lnkLayerInformationMovie)
        Me.grpLayer.Controls.Add(Me.lnkImageLayer)
        Me.grpLayer.Controls.Add(Me.lnkShapesFromTable)
        Me.grpLayer.Controls.Add(Me.lnkShapesFromLayer)
        Me.grpLayer.Controls.Add(Me.lnkLayerDescription)
        Me.grpLayer.Controls.Add(Me.lnkSelected)
        Me.grpLayer.Controls.Add(Me.lnkLayerInformation)
        Me.grpLayer.Location = New System.Drawing.Point(440, 8)
        Me.grpLayer.Name = "grpLayer"
        Me.grpLayer.Size = New System.Drawing.Size(208, 176)
        Me.grpLayer.TabIndex = 37
        Me.grpLayer.TabStop = False
        Me.grpLayer.Text = "Layer"
        '
        'lnkImageLayerMovie
        '
        Me.lnkImageLayerMovie.Location = New System.Drawing.Point(152, 144)
        Me.lnkImageLayerMovie.Name = "lnkImageLayerMovie"
        Me.lnkImageLayerMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkImageLayerMovie.TabIndex = 47
        Me.lnkImageLayerMovie.TabStop = True
        Me.lnkImageLayerMovie.Text = "Movie"
        Me.lnkImageLayerMovie.Visible = False
        '
        'lnkShapesFromTableMovie
        '
        Me.lnkShapesFromTableMovie.Location = New System.Drawing.Point(152, 120)
        Me.lnkShapesFromTableMovie.Name = "lnkShapesFromTableMovie"
        Me.lnkShapesFromTableMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkShapesFromTableMovie.TabIndex = 46
        Me.lnkShapesFromTableMovie.TabStop = True
        Me.lnkShapesFromTableMovie.Text = "Movie"
        Me.lnkShapesFromTableMovie.Visible = False
        '
        'lnkShapesFromLayerMovie
        '
        Me.lnkShapesFromLayerMovie.Location = New System.Drawing.Point(152, 96)
        Me.lnkShapesFromLayerMovie.Name = "lnkShapesFromLayerMovie"
        Me.lnkShapesFromLayerMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkShapesFromLayerMovie.TabIndex = 45
        Me.lnkShapesFromLayerMovie.TabStop = True
        Me.lnkShapesFromLayerMovie.Text = "Movie"
        Me.lnkShapesFromLayerMovie.Visible = False
        '
        'lnkLayerDescriptionMovie
        '
        Me.lnkLayerDescriptionMovie.Location = New System.Drawing.Point(152, 72)
        Me.lnkLayerDescriptionMovie.Name = "lnkLayerDescriptionMovie"
        Me.lnkLayerDescriptionMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkLayerDescriptionMovie.TabIndex = 44
        Me.lnkLayerDescriptionMovie.TabStop = True
        Me.lnkLayerDescriptionMovie.Text = "Movie"
        Me.lnkLayerDescriptionMovie.Visible = False
        '
        'lnkSelectedMovie
        '
        Me.lnkSelectedMovie.Location = New System.Drawing.Point(152, 48)
        Me.lnkSelectedMovie.Name = "lnkSelectedMovie"
        Me.lnkSelectedMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkSelectedMovie.TabIndex = 43
        Me.lnkSelectedMovie.TabStop = True
        Me.lnkSelectedMovie.Text = "Movie"
        '
        'lnkLayerInformationMovie
        '
        Me.lnkLayerInformationMovie.Location = New System.Drawing.Point(152, 24)
        Me.lnkLayerInformationMovie.Name = "lnkLayerInformationMovie"
        Me.lnkLayerInformationMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkLayerInformationMovie.TabIndex = 42
        Me.lnkLayerInformationMovie.TabStop = True
        Me.lnkLayerInformationMovie.Text = "Movie"
        '
        'lnkImageLayer
        '
        Me.lnkImageLayer.Location = New System.Drawing.Point(8, 144)
        Me.lnkImageLayer.Name = "lnkImageLayer"
        Me.lnkImageLayer.Size = New System.Drawing.Size(112, 16)
        Me.lnkImageLayer.TabIndex = 40
        Me.lnkImageLayer.TabStop = True
        Me.lnkImageLayer.Text = "Image Layer"
        '
        'lnkShapesFromTable
        '
        Me.lnkShapesFromTable.Location = New System.Drawing.Point(8, 120)
        Me.lnkShapesFromTable.Name = "lnkShapesFromTable"
        Me.lnkShapesFromTable.Size = New System.Drawing.Size(112, 16)
        Me.lnkShapesFromTable.TabIndex = 39
        Me.lnkShapesFromTable.TabStop = True
        Me.lnkShapesFromTable.Text = "Shapes From Table"
        '
        'lnkShapesFromLayer
        '
        Me.lnkShapesFromLayer.Location = New System.Drawing.Point(8, 96)
        Me.lnkShapesFromLayer.Name = "lnkShapesFromLayer"
        Me.lnkShapesFromLayer.Size = New System.Drawing.Size(112, 16)
        Me.lnkShapesFromLayer.TabIndex = 38
        Me.lnkShapesFromLayer.TabStop = True
        Me.lnkShapesFromLayer.Text = "Shapes From Layer"
        '
        'lnkLayerDescription
        '
        Me.lnkLayerDescription.Location = New System.Drawing.Point(8, 72)
        Me.lnkLayerDescription.Name = "lnkLayerDescription"
        Me.lnkLayerDescription.Size = New System.Drawing.Size(112, 16)
        Me.lnkLayerDescription.TabIndex = 37
        Me.lnkLayerDescription.TabStop = True
        Me.lnkLayerDescription.Text = "Layer Description"
        '
        'lnkSelected
        '
        Me.lnkSelected.Location = New System.Drawing.Point(8, 48)
        Me.lnkSelected.Name = "lnkSelected"
        Me.lnkSelected.Size = New System.Drawing.Size(112, 16)
        Me.lnkSelected.TabIndex = 36
        Me.lnkSelected.TabStop = True
        Me.lnkSelected.Text = "Selected"
        '
        'lnkLayerInformation
        '
        Me.lnkLayerInformation.Location = New System.Drawing.Point(8, 24)
        Me.lnkLayerInformation.Name = "lnkLayerInformation"
        Me.lnkLayerInformation.Size = New System.Drawing.Size(112, 16)
        Me.lnkLayerInformation.TabIndex = 35
        Me.lnkLayerInformation.TabStop = True
        Me.lnkLayerInformation.Text = "Layer Information"
        '
        'grpQuerying
        '
        Me.grpQuerying.Controls.Add(Me.lnkXMLShapesMovie)
        Me.grpQuerying.Controls.Add(Me.lnkCombinationQueryMovie)
        Me.grpQuerying.Controls.Add(Me.lnkSQLQueryMovie)
        Me.grpQuerying.Controls.Add(Me.lnkDistanceQueryMovie)
        Me.grpQuerying.Controls.Add(Me.lnkSpatialQueryMovie)
        Me.grpQuerying.Controls.Add(Me.lnkCombinationQuery)
        Me.grpQuerying.Controls.Add(Me.lnkXMLShapes)
        Me.grpQuerying.Controls.Add(Me.lnkSQLQuery)
        Me.grpQuerying.Controls.Add(Me.lnkDistanceQuery)
        Me.grpQuerying.Controls.Add(Me.lnkSpatialQuery)
        Me.grpQuerying.Location = New System.Drawing.Point(8, 192)
        Me.grpQuerying.Name = "grpQuerying"
        Me.grpQuerying.Size = New System.Drawing.Size(208, 176)
        Me.grpQuerying.TabIndex = 38
        Me.grpQuerying.TabStop = False
        Me.grpQuerying.Text = "Querying"
        '
        'lnkXMLShapesMovie
        '
        Me.lnkXMLShapesMovie.Location = New System.Drawing.Point(160, 120)
        Me.lnkXMLShapesMovie.Name = "lnkXMLShapesMovie"
        Me.lnkXMLShapesMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkXMLShapesMovie.TabIndex = 46
        Me.lnkXMLShapesMovie.TabStop = True
        Me.lnkXMLShapesMovie.Text = "Movie"
        '
        'lnkCombinationQueryMovie
        '
        Me.lnkCombinationQueryMovie.Location = New System.Drawing.Point(160, 96)
        Me.lnkCombinationQueryMovie.Name = "lnkCombinationQueryMovie"
        Me.lnkCombinationQueryMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkCombinationQueryMovie.TabIndex = 45
        Me.lnkCombinationQueryMovie.TabStop = True
        Me.lnkCombinationQueryMovie.Text = "Movie"
        '
        'lnkSQLQueryMovie
        '
        Me.lnkSQLQueryMovie.Location = New System.Drawing.Point(160, 72)
        Me.lnkSQLQueryMovie.Name = "lnkSQLQueryMovie"
        Me.lnkSQLQueryMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkSQLQueryMovie.TabIndex = 44
        Me.lnkSQLQueryMovie.TabStop = True
        Me.lnkSQLQueryMovie.Text = "Movie"
        '
        'lnkDistanceQueryMovie
        '
        Me.lnkDistanceQueryMovie.Location = New System.Drawing.Point(160, 48)
        Me.lnkDistanceQueryMovie.Name = "lnkDistanceQueryMovie"
        Me.lnkDistanceQueryMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkDistanceQueryMovie.TabIndex = 43
        Me.lnkDistanceQueryMovie.TabStop = True
        Me.lnkDistanceQueryMovie.Text = "Movie"
        '
        'lnkSpatialQueryMovie
        '
        Me.lnkSpatialQueryMovie.Location = New System.Drawing.Point(160, 24)
        Me.lnkSpatialQueryMovie.Name = "lnkSpatialQueryMovie"
        Me.lnkSpatialQueryMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkSpatialQueryMovie.TabIndex = 42
        Me.lnkSpatialQueryMovie.TabStop = True
        Me.lnkSpatialQueryMovie.Text = "Movie"
        '
        'lnkCombinationQuery
        '
        Me.lnkCombinationQuery.Location = New System.Drawing.Point(8, 96)
        Me.lnkCombinationQuery.Name = "lnkCombinationQuery"
        Me.lnkCombinationQuery.Size = New System.Drawing.Size(120, 16)
        Me.lnkCombinationQuery.TabIndex = 39
        Me.lnkCombinationQuery.TabStop = True
        Me.lnkCombinationQuery.Text = "Combination  Query"
        '
        'lnkXMLShapes
        '
        Me.lnkXMLShapes.Location = New System.Drawing.Point(8, 120)
        Me.lnkXMLShapes.Name = "lnkXMLShapes"
        Me.lnkXMLShapes.Size = New System.Drawing.Size(120, 16)
        Me.lnkXMLShapes.TabIndex = 38
        Me.lnkXMLShapes.TabStop = True
        Me.lnkXMLShapes.Text = "XML Shapes"
        '
        'lnkSQLQuery
        '
        Me.lnkSQLQuery.Location = New System.Drawing.Point(8, 72)
        Me.lnkSQLQuery.Name = "lnkSQLQuery"
        Me.lnkSQLQuery.Size = New System.Drawing.Size(120, 16)
        Me.lnkSQLQuery.TabIndex = 37
        Me.lnkSQLQuery.TabStop = True
        Me.lnkSQLQuery.Text = "SQL Query"
        '
        'lnkDistanceQuery
        '
        Me.lnkDistanceQuery.Location = New System.Drawing.Point(8, 48)
        Me.lnkDistanceQuery.Name = "lnkDistanceQuery"
        Me.lnkDistanceQuery.Size = New System.Drawing.Size(120, 16)
        Me.lnkDistanceQuery.TabIndex = 36
        Me.lnkDistanceQuery.TabStop = True
        Me.lnkDistanceQuery.Text = "Distance Query"
        '
        'lnkSpatialQuery
        '
        Me.lnkSpatialQuery.Location = New System.Drawing.Point(8, 24)
        Me.lnkSpatialQuery.Name = "lnkSpatialQuery"
        Me.lnkSpatialQuery.Size = New System.Drawing.Size(120, 16)
        Me.lnkSpatialQuery.TabIndex = 35
        Me.lnkSpatialQuery.TabStop = True
        Me.lnkSpatialQuery.Text = "Spatial Query"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lnkTrackShapesMovie)
        Me.GroupBox1.Controls.Add(Me.lnkStreetMapMovie)
        Me.GroupBox1.Controls.Add(Me.lnkMapLocatorMovie)
        Me.GroupBox1.Controls.Add(Me.lnkMapEventsMovie)
        Me.GroupBox1.Controls.Add(Me.lnkThresholdsMovie)
        Me.GroupBox1.Controls.Add(Me.lnkTrackShapes)
        Me.GroupBox1.Controls.Add(Me.lnkStreetMap)
        Me.GroupBox1.Controls.Add(Me.lnkMapLocator)
        Me.GroupBox1.Controls.Add(Me.lnkMapEvents)
        Me.GroupBox1.Controls.Add(Me.lnkThresholds)
        Me.GroupBox1.Location = New System.Drawing.Point(224, 192)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 176)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Misc"
        '
        'lnkTrackShapesMovie
        '
        Me.lnkTrackShapesMovie.Location = New System.Drawing.Point(160, 120)
        Me.lnkTrackShapesMovie.Name = "lnkTrackShapesMovie"
        Me.lnkTrackShapesMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkTrackShapesMovie.TabIndex = 46
        Me.lnkTrackShapesMovie.TabStop = True
        Me.lnkTrackShapesMovie.Text = "Movie"
        Me.lnkTrackShapesMovie.Visible = False
        '
        'lnkStreetMapMovie
        '
        Me.lnkStreetMapMovie.Location = New System.Drawing.Point(160, 96)
        Me.lnkStreetMapMovie.Name = "lnkStreetMapMovie"
        Me.lnkStreetMapMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkStreetMapMovie.TabIndex = 45
        Me.lnkStreetMapMovie.TabStop = True
        Me.lnkStreetMapMovie.Text = "Movie"
        Me.lnkStreetMapMovie.Visible = False
        '
        'lnkMapLocatorMovie
        '
        Me.lnkMapLocatorMovie.Location = New System.Drawing.Point(160, 72)
        Me.lnkMapLocatorMovie.Name = "lnkMapLocatorMovie"
        Me.lnkMapLocatorMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkMapLocatorMovie.TabIndex = 44
        Me.lnkMapLocatorMovie.TabStop = True
        Me.lnkMapLocatorMovie.Text = "Movie"
        '
        'lnkMapEventsMovie
        '
        Me.lnkMapEventsMovie.Location = New System.Drawing.Point(160, 48)
        Me.lnkMapEventsMovie.Name = "lnkMapEventsMovie"
        Me.lnkMapEventsMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkMapEventsMovie.TabIndex = 43
        Me.lnkMapEventsMovie.TabStop = True
        Me.lnkMapEventsMovie.Text = "Movie"
        Me.lnkMapEventsMovie.Visible = False
        '
        'lnkThresholdsMovie
        '
        Me.lnkThresholdsMovie.Location = New System.Drawing.Point(160, 24)
        Me.lnkThresholdsMovie.Name = "lnkThresholdsMovie"
        Me.lnkThresholdsMovie.Size = New System.Drawing.Size(40, 16)
        Me.lnkThresholdsMovie.TabIndex = 42
        Me.lnkThresholdsMovie.TabStop = True
        Me.lnkThresholdsMovie.Text = "Movie"
        Me.lnkThresholdsMovie.Visible = False
        '
        'lnkTrackShapes
        '
        Me.lnkTrackShapes.Location = New System.Drawing.Point(8, 120)
        Me.lnkTrackShapes.Name = "lnkTrackShapes"
        Me.lnkTrackShapes.Size = New System.Drawing.Size(104, 16)
        Me.lnkTrackShapes.TabIndex = 40
        Me.lnkTrackShapes.TabStop = True
        Me.lnkTrackShapes.Text = "Track Shapes"
        '
        'lnkStreetMap
        '
        Me.lnkStreetMap.Location = New System.Drawing.Point(8, 96)
        Me.lnkStreetMap.Name = "lnkStreetMap"
        Me.lnkStreetMap.Size = New System.Drawing.Size(104, 16)
        Me.lnkStreetMap.TabIndex = 38
        Me.lnkStreetMap.TabStop = True
        Me.lnkStreetMap.Text = "Street Map"
        '
        'lnkMapLocator
        '
        Me.lnkMapLocator.Location = New System.Drawing.Point(8, 72)
        Me.lnkMapLocator.Name = "lnkMapLocator"
        Me.lnkMapLocator.Size = New System.Drawing.Size(104, 16)
        Me.lnkMapLocator.TabIndex = 37
        Me.lnkMapLocator.TabStop = True
        Me.lnkMapLocator.Text = "Map Locator"
        '
        'lnkMapEvents
        '
        Me.lnkMapEvents.Location = New System.Drawing.Point(8, 48)
        Me.lnkMapEvents.Name = "lnkMapEvents"
        Me.lnkMapEvents.Size = New System.Drawing.Size(104, 16)
        Me.lnkMapEvents.TabIndex = 36
        Me.lnkMapEvents.TabStop = True
        Me.lnkMapEvents.Text = "Map Events"
        '
        'lnkThresholds
        '
        Me.lnkThresholds.Location = New System.Drawing.Point(8, 24)
        Me.lnkThresholds.Name = "lnkThresholds"
        Me.lnkThresholds.Size = New System.Drawing.Size(104, 16)
        Me.lnkThresholds.TabIndex = 35
        Me.lnkThresholds.TabStop = True
        Me.lnkThresholds.Text = "Thresholds"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(568, 344)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 40
        Me.cmdClose.Text = "&Close"
        '
        'StartUp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(658, 375)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpQuerying)
        Me.Controls.Add(Me.grpLayer)
        Me.Controls.Add(Me.grpGeometry)
        Me.Controls.Add(Me.grpRendering)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "StartUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sample Applications"
        Me.grpRendering.ResumeLayout(False)
        Me.grpGeometry.ResumeLayout(False)
        Me.grpLayer.ResumeLayout(False)
        Me.grpQuerying.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region " Declarations"
    Friend WithEvents grpRendering As System.Windows.Forms.GroupBox
    Friend WithEvents lnkMultipleRenderers As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSymbolCollections As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCustomRenderer As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClassBreakRenderer As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkValueRenderer As System.Windows.Forms.LinkLabel
    Friend WithEvents grpGeometry As System.Windows.Forms.GroupBox
    Friend WithEvents lnkDistance As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkInformation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkRelationships As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTransformation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCrossings As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLabelValueRenderer As System.Windows.Forms.LinkLabel
    Friend WithEvents grpLayer As System.Windows.Forms.GroupBox
    Friend WithEvents lnkShapesFromTable As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkShapesFromLayer As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLayerDescription As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSelected As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLayerInformation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMultipleRenderersMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents grpQuerying As System.Windows.Forms.GroupBox
    Friend WithEvents lnkXMLShapes As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSQLQuery As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDistanceQuery As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSpatialQuery As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lnkTrackShapes As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkStreetMap As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMapLocator As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkXMLShapesMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMapEvents As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkThresholds As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkImageLayer As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSymbolCollectionsMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCombinationQuery As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkUnion As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkGreatCircle As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lnkValueRendererMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkClassBreakRendererMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCustomRendererMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLabelValueRendererMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCrossingMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTransformationMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkRelationshipsMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkInformationMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDistanceMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkUnionMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLayerInformationMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSelectedMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkLayerDescriptionMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkShapesFromLayerMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkShapesFromTableMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkImageLayerMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSpatialQueryMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkDistanceQueryMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSQLQueryMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCombinationQueryMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkThresholdsMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMapEventsMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkMapLocatorMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkStreetMapMovie As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTrackShapesMovie As System.Windows.Forms.LinkLabel
#End Region

End Class
