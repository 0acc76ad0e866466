Partial Class ClassBreakRenderersApp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents SymbolDisplayer4 As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayer3 As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayer2 As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents SymbolDisplayer1 As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SymbolDisplayer5 As MapSuite.Winforms.SymbolDisplayer
    Friend WithEvents ScaleBar1 As MapSuite.Winforms.ScaleBar
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ClassBreakRenderersApp))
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.SymbolDisplayer5 = New MapSuite.Winforms.SymbolDisplayer
        Me.lbl4 = New System.Windows.Forms.Label
        Me.lbl3 = New System.Windows.Forms.Label
        Me.lbl2 = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.SymbolDisplayer4 = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayer3 = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayer2 = New MapSuite.Winforms.SymbolDisplayer
        Me.SymbolDisplayer1 = New MapSuite.Winforms.SymbolDisplayer
        Me.ScaleBar1 = New MapSuite.Winforms.ScaleBar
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
        Me.Map1.Location = New System.Drawing.Point(200, 32)
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees
        Me.Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(720, 584)
        Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Map1.TabIndex = 12
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 621)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelDMS, Me.StatusBarPanelDD, Me.StatusBarPanelCanvasCoordinate, Me.StatusBarPanelInfo})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(928, 24)
        Me.StatusBar1.TabIndex = 11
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
        Me.ToolBar1.TabIndex = 10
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayer5)
        Me.GroupBox1.Controls.Add(Me.lbl4)
        Me.GroupBox1.Controls.Add(Me.lbl3)
        Me.GroupBox1.Controls.Add(Me.lbl2)
        Me.GroupBox1.Controls.Add(Me.lbl1)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayer4)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayer3)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayer2)
        Me.GroupBox1.Controls.Add(Me.SymbolDisplayer1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 232)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Legend"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 24)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "More than 60%"
        '
        'SymbolDisplayer5
        '
        Me.SymbolDisplayer5.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayer5.Location = New System.Drawing.Point(96, 184)
        Me.SymbolDisplayer5.Name = "SymbolDisplayer5"
        Me.SymbolDisplayer5.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayer5.Symbol = Nothing
        Me.SymbolDisplayer5.TabIndex = 26
        Me.SymbolDisplayer5.TextSymbol = Nothing
        '
        'lbl4
        '
        Me.lbl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Location = New System.Drawing.Point(8, 152)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(88, 24)
        Me.lbl4.TabIndex = 25
        Me.lbl4.Text = "45% to 60%"
        '
        'lbl3
        '
        Me.lbl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3.Location = New System.Drawing.Point(8, 112)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(88, 24)
        Me.lbl3.TabIndex = 24
        Me.lbl3.Text = "30% to 45%"
        '
        'lbl2
        '
        Me.lbl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2.Location = New System.Drawing.Point(8, 72)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(88, 24)
        Me.lbl2.TabIndex = 23
        Me.lbl2.Text = "15% to 30%"
        '
        'lbl1
        '
        Me.lbl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1.Location = New System.Drawing.Point(8, 32)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(88, 24)
        Me.lbl1.TabIndex = 22
        Me.lbl1.Text = "Less than 15%"
        '
        'SymbolDisplayer4
        '
        Me.SymbolDisplayer4.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayer4.Location = New System.Drawing.Point(96, 144)
        Me.SymbolDisplayer4.Name = "SymbolDisplayer4"
        Me.SymbolDisplayer4.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayer4.Symbol = Nothing
        Me.SymbolDisplayer4.TabIndex = 15
        Me.SymbolDisplayer4.TextSymbol = Nothing
        '
        'SymbolDisplayer3
        '
        Me.SymbolDisplayer3.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayer3.Location = New System.Drawing.Point(96, 104)
        Me.SymbolDisplayer3.Name = "SymbolDisplayer3"
        Me.SymbolDisplayer3.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayer3.Symbol = Nothing
        Me.SymbolDisplayer3.TabIndex = 14
        Me.SymbolDisplayer3.TextSymbol = Nothing
        '
        'SymbolDisplayer2
        '
        Me.SymbolDisplayer2.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayer2.Location = New System.Drawing.Point(96, 64)
        Me.SymbolDisplayer2.Name = "SymbolDisplayer2"
        Me.SymbolDisplayer2.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayer2.Symbol = Nothing
        Me.SymbolDisplayer2.TabIndex = 13
        Me.SymbolDisplayer2.TextSymbol = Nothing
        '
        'SymbolDisplayer1
        '
        Me.SymbolDisplayer1.CanvasColor = System.Drawing.Color.White
        Me.SymbolDisplayer1.Location = New System.Drawing.Point(96, 24)
        Me.SymbolDisplayer1.Name = "SymbolDisplayer1"
        Me.SymbolDisplayer1.Size = New System.Drawing.Size(72, 32)
        Me.SymbolDisplayer1.Symbol = Nothing
        Me.SymbolDisplayer1.TabIndex = 12
        Me.SymbolDisplayer1.TextSymbol = Nothing
        '
        'ScaleBar1
        '
        Me.ScaleBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScaleBar1.BackColor = System.Drawing.Color.White
        Me.ScaleBar1.BarColor = System.Drawing.Color.Black
        Me.ScaleBar1.Location = New System.Drawing.Point(512, 576)
        Me.ScaleBar1.Map = Me.Map1
        Me.ScaleBar1.Name = "ScaleBar1"
        Me.ScaleBar1.Size = New System.Drawing.Size(392, 32)
        Me.ScaleBar1.TabIndex = 14
        Me.ScaleBar1.UnitFamily = MapSuite.Geometry.UnitSystem.MetricSystem
        '
        'ClassBreakRenderersApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 645)
        Me.Controls.Add(Me.ScaleBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Name = "ClassBreakRenderersApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ClassBreakRenderersApp    Percentage of Hispanic by tract (Travis County)"
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
