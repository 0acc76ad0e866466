Partial Public Class ValueRenderersApp
    Inherits System.Windows.Forms.Form

    Friend WithEvents Map1 As MapSuite.Winforms.Map
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelDMS As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelDD As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelCanvasCoordinate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButtonZIT As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonZI As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonZO As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonFE As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonTE As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPE As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPan As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanLeft As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanRight As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanUp As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanDown As System.Windows.Forms.ToolBarButton
    Friend WithEvents ScaleBar1 As MapSuite.Winforms.ScaleBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SymbolDisplayerLake As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerLakeIntermittent As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerLakeDry As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerReservoir As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerReservoirIntermittent As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerStream As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerStreamIntermittent As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerCanal As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerDam As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayerUrban As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents lblLake As System.Windows.Forms.Label
    Friend WithEvents lblLakeIntermittent As System.Windows.Forms.Label
    Friend WithEvents lblLakeDry As System.Windows.Forms.Label
    Friend WithEvents lblReservoir As System.Windows.Forms.Label
    Friend WithEvents lblReservoirIntermittent As System.Windows.Forms.Label
    Friend WithEvents lblStream As System.Windows.Forms.Label
    Friend WithEvents lblStreamIntermittent As System.Windows.Forms.Label
    Friend WithEvents lblCanal As System.Windows.Forms.Label
    Friend WithEvents lblDam As System.Windows.Forms.Label
    Friend WithEvents lblUrban As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ValueRenderersApp))
        Me.Map1 = New MapSuite.Winforms.Map
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanelDMS = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelDD = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelCanvasCoordinate = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelInfo = New System.Windows.Forms.StatusBarPanel
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButtonZIT = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonZI = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonZO = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonFE = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonTE = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonPE = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonPan = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonPanLeft = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonPanRight = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonPanUp = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonPanDown = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ScaleBar1 = New MapSuite.Winforms.ScaleBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblUrban = New System.Windows.Forms.Label
        Me.lblDam = New System.Windows.Forms.Label
        Me.lblCanal = New System.Windows.Forms.Label
        Me.lblStreamIntermittent = New System.Windows.Forms.Label
        Me.lblStream = New System.Windows.Forms.Label
        Me.lblReservoirIntermittent = New System.Windows.Forms.Label
        Me.lblReservoir = New System.Windows.Forms.Label
        Me.lblLakeDry = New System.Windows.Forms.Label
        Me.lblLakeIntermittent = New System.Windows.Forms.Label
        Me.lblLake = New System.Windows.Forms.Label
        Me.SymbolDisplayerUrban = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerDam = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerCanal = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerStreamIntermittent = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerStream = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerReservoirIntermittent = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerReservoir = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerLakeDry = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerLakeIntermittent = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayerLake = New MapSuite.Winforms.SymbolDisplayer
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Map1
        '
        Me.Map1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Map1.BackgroundImage = CType(resources.GetObject("Map1.BackgroundImage"), System.Drawing.Image)
        Me.Map1.CanvasBrush = Nothing
        Me.Map1.CanvasColor = System.Drawing.Color.White
        Me.Map1.Location = New System.Drawing.Point(208, 32)
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees
        Me.Map1.Mode = MapSuite.Winforms.ModeType.None
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(712, 584)
        Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Map1.TabIndex = 9
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 621)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelDMS, Me.StatusBarPanelDD, Me.StatusBarPanelCanvasCoordinate, Me.StatusBarPanelInfo})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(928, 24)
        Me.StatusBar1.TabIndex = 8
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanelDMS
        '
        Me.StatusBarPanelDMS.Text = "1"
        Me.StatusBarPanelDMS.Width = 150
        '
        'StatusBarPanelDD
        '
        Me.StatusBarPanelDD.Text = "2"
        Me.StatusBarPanelDD.Width = 230
        '
        'StatusBarPanelInfo
        '
        Me.StatusBarPanelInfo.Width = 400
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonZIT, Me.ToolBarButtonZI, Me.ToolBarButtonZO, Me.ToolBarButtonFE, Me.ToolBarButtonTE, Me.ToolBarButtonPE, Me.ToolBarButtonPan, Me.ToolBarButtonPanLeft, Me.ToolBarButtonPanRight, Me.ToolBarButtonPanUp, Me.ToolBarButtonPanDown})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(16, 16)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(928, 28)
        Me.ToolBar1.TabIndex = 7
        '
        'ToolBarButtonZIT
        '
        Me.ToolBarButtonZIT.ImageIndex = 8
        Me.ToolBarButtonZIT.Text = "ZIT"
        Me.ToolBarButtonZIT.ToolTipText = "Track Zoom In"
        '
        'ToolBarButtonZI
        '
        Me.ToolBarButtonZI.ImageIndex = 0
        Me.ToolBarButtonZI.Text = "ZI"
        Me.ToolBarButtonZI.ToolTipText = "Zoom In"
        '
        'ToolBarButtonZO
        '
        Me.ToolBarButtonZO.ImageIndex = 1
        Me.ToolBarButtonZO.Text = "ZO"
        Me.ToolBarButtonZO.ToolTipText = "Zoom Out"
        '
        'ToolBarButtonFE
        '
        Me.ToolBarButtonFE.ImageIndex = 16
        Me.ToolBarButtonFE.Text = "FE"
        Me.ToolBarButtonFE.ToolTipText = "Full Extent"
        '
        'ToolBarButtonTE
        '
        Me.ToolBarButtonTE.Text = "TE"
        Me.ToolBarButtonTE.ToolTipText = "Toggle Extent"
        '
        'ToolBarButtonPE
        '
        Me.ToolBarButtonPE.ImageIndex = 3
        Me.ToolBarButtonPE.Text = "PE"
        Me.ToolBarButtonPE.ToolTipText = "Previous Extent"
        '
        'ToolBarButtonPan
        '
        Me.ToolBarButtonPan.ImageIndex = 2
        Me.ToolBarButtonPan.Text = "PAN"
        Me.ToolBarButtonPan.ToolTipText = "Pan"
        '
        'ToolBarButtonPanLeft
        '
        Me.ToolBarButtonPanLeft.ImageIndex = 6
        Me.ToolBarButtonPanLeft.Text = "P Left"
        Me.ToolBarButtonPanLeft.ToolTipText = "Pan Left"
        '
        'ToolBarButtonPanRight
        '
        Me.ToolBarButtonPanRight.ImageIndex = 7
        Me.ToolBarButtonPanRight.Text = "P Right"
        Me.ToolBarButtonPanRight.ToolTipText = "Pan Right"
        '
        'ToolBarButtonPanUp
        '
        Me.ToolBarButtonPanUp.ImageIndex = 4
        Me.ToolBarButtonPanUp.Text = "P Up"
        Me.ToolBarButtonPanUp.ToolTipText = "Pan Up"
        '
        'ToolBarButtonPanDown
        '
        Me.ToolBarButtonPanDown.ImageIndex = 5
        Me.ToolBarButtonPanDown.Text = "P Down"
        Me.ToolBarButtonPanDown.ToolTipText = "Pan Down"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ScaleBar1
        '
        Me.ScaleBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScaleBar1.BackColor = System.Drawing.Color.White
        Me.ScaleBar1.BarColor = System.Drawing.Color.Black
        Me.ScaleBar1.Location = New System.Drawing.Point(528, 584)
        Me.ScaleBar1.Map = Me.Map1
        Me.ScaleBar1.Name = "ScaleBar1"
        Me.ScaleBar1.Size = New System.Drawing.Size(392, 32)
        Me.ScaleBar1.TabIndex = 11
        Me.ScaleBar1.UnitFamily = MapSuite.Geometry.UnitSystem.MetricSystem
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblUrban)
        Me.GroupBox1.Controls.Add(Me.lblDam)
        Me.GroupBox1.Controls.Add(Me.lblCanal)
        Me.GroupBox1.Controls.Add(Me.lblStreamIntermittent)
        Me.GroupBox1.Controls.Add(Me.lblStream)
        Me.GroupBox1.Controls.Add(Me.lblReservoirIntermittent)
        Me.GroupBox1.Controls.Add(Me.lblReservoir)
        Me.GroupBox1.Controls.Add(Me.lblLakeDry)
        Me.GroupBox1.Controls.Add(Me.lblLakeIntermittent)
        Me.GroupBox1.Controls.Add(Me.lblLake)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerUrban)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerDam)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerCanal)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerStreamIntermittent)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerStream)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerReservoirIntermittent)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerReservoir)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerLakeDry)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerLakeIntermittent)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayerLake)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(192, 456)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Legend"
        '
        'lblUrban
        '
        Me.lblUrban.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUrban.Location = New System.Drawing.Point(8, 400)
        Me.lblUrban.Name = "lblUrban"
        Me.lblUrban.Size = New System.Drawing.Size(88, 24)
        Me.lblUrban.TabIndex = 31
        Me.lblUrban.Text = "Urbanized Area"
        '
        'lblDam
        '
        Me.lblDam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDam.Location = New System.Drawing.Point(8, 352)
        Me.lblDam.Name = "lblDam"
        Me.lblDam.Size = New System.Drawing.Size(88, 24)
        Me.lblDam.TabIndex = 30
        Me.lblDam.Text = "Dam"
        '
        'lblCanal
        '
        Me.lblCanal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCanal.Location = New System.Drawing.Point(8, 312)
        Me.lblCanal.Name = "lblCanal"
        Me.lblCanal.Size = New System.Drawing.Size(88, 24)
        Me.lblCanal.TabIndex = 29
        Me.lblCanal.Text = "Canal"
        '
        'lblStreamIntermittent
        '
        Me.lblStreamIntermittent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreamIntermittent.Location = New System.Drawing.Point(8, 272)
        Me.lblStreamIntermittent.Name = "lblStreamIntermittent"
        Me.lblStreamIntermittent.Size = New System.Drawing.Size(88, 32)
        Me.lblStreamIntermittent.TabIndex = 28
        Me.lblStreamIntermittent.Text = "Intermittent Stream"
        '
        'lblStream
        '
        Me.lblStream.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStream.Location = New System.Drawing.Point(8, 240)
        Me.lblStream.Name = "lblStream"
        Me.lblStream.Size = New System.Drawing.Size(88, 24)
        Me.lblStream.TabIndex = 27
        Me.lblStream.Text = "Stream"
        '
        'lblReservoirIntermittent
        '
        Me.lblReservoirIntermittent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReservoirIntermittent.Location = New System.Drawing.Point(8, 192)
        Me.lblReservoirIntermittent.Name = "lblReservoirIntermittent"
        Me.lblReservoirIntermittent.Size = New System.Drawing.Size(88, 32)
        Me.lblReservoirIntermittent.TabIndex = 26
        Me.lblReservoirIntermittent.Text = "Intermittent Reservoir"
        '
        'lblReservoir
        '
        Me.lblReservoir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReservoir.Location = New System.Drawing.Point(8, 152)
        Me.lblReservoir.Name = "lblReservoir"
        Me.lblReservoir.Size = New System.Drawing.Size(88, 24)
        Me.lblReservoir.TabIndex = 25
        Me.lblReservoir.Text = "Reservoir"
        '
        'lblLakeDry
        '
        Me.lblLakeDry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLakeDry.Location = New System.Drawing.Point(8, 112)
        Me.lblLakeDry.Name = "lblLakeDry"
        Me.lblLakeDry.Size = New System.Drawing.Size(88, 24)
        Me.lblLakeDry.TabIndex = 24
        Me.lblLakeDry.Text = "Dry Lake"
        '
        'lblLakeIntermittent
        '
        Me.lblLakeIntermittent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLakeIntermittent.Location = New System.Drawing.Point(8, 72)
        Me.lblLakeIntermittent.Name = "lblLakeIntermittent"
        Me.lblLakeIntermittent.Size = New System.Drawing.Size(88, 24)
        Me.lblLakeIntermittent.TabIndex = 23
        Me.lblLakeIntermittent.Text = "Intermittent Lake"
        '
        'lblLake
        '
        Me.lblLake.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLake.Location = New System.Drawing.Point(8, 32)
        Me.lblLake.Name = "lblLake"
        Me.lblLake.Size = New System.Drawing.Size(88, 24)
        Me.lblLake.TabIndex = 22
        Me.lblLake.Text = "Lake"
        '
        'SymbolDisplayerUrban
        '
        Me.SymbolDisplayerUrban.BackColor = System.Drawing.SystemColors.ControlLight
        Me.SymbolDisplayerUrban.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerUrban.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerUrban.Location = New System.Drawing.Point(96, 392)
        Me.SymbolDisplayerUrban.Name = "SymbolDisplayerUrban"
        Me.SymbolDisplayerUrban.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerUrban.Symbol = Nothing
        Me.SymbolDisplayerUrban.TabIndex = 21
        Me.SymbolDisplayerUrban.TextSymbol = Nothing
        '
        'SymbolDisplayerDam
        '
        Me.SymbolDisplayerDam.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerDam.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerDam.Location = New System.Drawing.Point(96, 344)
        Me.SymbolDisplayerDam.Name = "SymbolDisplayerDam"
        Me.SymbolDisplayerDam.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerDam.Symbol = Nothing
        Me.SymbolDisplayerDam.TabIndex = 20
        Me.SymbolDisplayerDam.TextSymbol = Nothing
        '
        'SymbolDisplayerCanal
        '
        Me.SymbolDisplayerCanal.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerCanal.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerCanal.Location = New System.Drawing.Point(96, 304)
        Me.SymbolDisplayerCanal.Name = "SymbolDisplayerCanal"
        Me.SymbolDisplayerCanal.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerCanal.Symbol = Nothing
        Me.SymbolDisplayerCanal.TabIndex = 19
        Me.SymbolDisplayerCanal.TextSymbol = Nothing
        '
        'SymbolDisplayerStreamIntermittent
        '
        Me.SymbolDisplayerStreamIntermittent.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerStreamIntermittent.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerStreamIntermittent.Location = New System.Drawing.Point(96, 264)
        Me.SymbolDisplayerStreamIntermittent.Name = "SymbolDisplayerStreamIntermittent"
        Me.SymbolDisplayerStreamIntermittent.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerStreamIntermittent.Symbol = Nothing
        Me.SymbolDisplayerStreamIntermittent.TabIndex = 18
        Me.SymbolDisplayerStreamIntermittent.TextSymbol = Nothing
        '
        'SymbolDisplayerStream
        '
        Me.SymbolDisplayerStream.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerStream.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerStream.Location = New System.Drawing.Point(96, 224)
        Me.SymbolDisplayerStream.Name = "SymbolDisplayerStream"
        Me.SymbolDisplayerStream.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerStream.Symbol = Nothing
        Me.SymbolDisplayerStream.TabIndex = 17
        Me.SymbolDisplayerStream.TextSymbol = Nothing
        '
        'SymbolDisplayerReservoirIntermittent
        '
        Me.SymbolDisplayerReservoirIntermittent.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerReservoirIntermittent.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerReservoirIntermittent.Location = New System.Drawing.Point(96, 184)
        Me.SymbolDisplayerReservoirIntermittent.Name = "SymbolDisplayerReservoirIntermittent"
        Me.SymbolDisplayerReservoirIntermittent.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerReservoirIntermittent.Symbol = Nothing
        Me.SymbolDisplayerReservoirIntermittent.TabIndex = 16
        Me.SymbolDisplayerReservoirIntermittent.TextSymbol = Nothing
        '
        'SymbolDisplayerReservoir
        '
        Me.SymbolDisplayerReservoir.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerReservoir.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerReservoir.Location = New System.Drawing.Point(96, 144)
        Me.SymbolDisplayerReservoir.Name = "SymbolDisplayerReservoir"
        Me.SymbolDisplayerReservoir.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerReservoir.Symbol = Nothing
        Me.SymbolDisplayerReservoir.TabIndex = 15
        Me.SymbolDisplayerReservoir.TextSymbol = Nothing
        '
        'SymbolDisplayerLakeDry
        '
        Me.SymbolDisplayerLakeDry.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerLakeDry.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerLakeDry.Location = New System.Drawing.Point(96, 104)
        Me.SymbolDisplayerLakeDry.Name = "SymbolDisplayerLakeDry"
        Me.SymbolDisplayerLakeDry.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerLakeDry.Symbol = Nothing
        Me.SymbolDisplayerLakeDry.TabIndex = 14
        Me.SymbolDisplayerLakeDry.TextSymbol = Nothing
        '
        'SymbolDisplayerLakeIntermittent
        '
        Me.SymbolDisplayerLakeIntermittent.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerLakeIntermittent.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerLakeIntermittent.Location = New System.Drawing.Point(96, 64)
        Me.SymbolDisplayerLakeIntermittent.Name = "SymbolDisplayerLakeIntermittent"
        Me.SymbolDisplayerLakeIntermittent.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerLakeIntermittent.Symbol = Nothing
        Me.SymbolDisplayerLakeIntermittent.TabIndex = 13
        Me.SymbolDisplayerLakeIntermittent.TextSymbol = Nothing
        '
        'SymbolDisplayerLake
        '
        Me.SymbolDisplayerLake.Border = MapSuite.Winforms.SymbolDisplayer.BorderStyle.None
        Me.SymbolDisplayerLake.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayerLake.Location = New System.Drawing.Point(96, 24)
        Me.SymbolDisplayerLake.Name = "SymbolDisplayerLake"
        Me.SymbolDisplayerLake.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayerLake.Symbol = Nothing
        Me.SymbolDisplayerLake.TabIndex = 12
        Me.SymbolDisplayerLake.TextSymbol = Nothing
        '
        'ValueRenderersApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 645)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ScaleBar1)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Name = "ValueRenderersApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ValueRenderers  Utah Hydrology"
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
