<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShapeDistancesApp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Map1 As MapSuite.Winforms.Map
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelDMS As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelDD As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelCanvasCoordinate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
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
    Friend WithEvents ToolBarButtonPoint As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonLine As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPolygon As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonRectangle As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonCircle As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonEllipse As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonSelect As System.Windows.Forms.ToolBarButton
    Friend WithEvents ListBoxDistances As System.Windows.Forms.ListBox
    Friend WithEvents RadioBtnShortest As System.Windows.Forms.RadioButton
    Friend WithEvents RadioBtnLongest As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBoxLengthUnits As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxShapes As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxUnitSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ScaleBar1 As MapSuite.Winforms.ScaleBar
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ShapeDistancesApp))
        Me.ListBoxDistances = New System.Windows.Forms.ListBox()
        Me.Map1 = New MapSuite.Winforms.Map()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanelDMS = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelDD = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelCanvasCoordinate = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelInfo = New System.Windows.Forms.StatusBarPanel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButtonZIT = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonZI = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonZO = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonFE = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonTE = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPE = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPan = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPanLeft = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPanRight = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPanUp = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPanDown = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPoint = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonLine = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPolygon = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonRectangle = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonCircle = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonEllipse = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonSelect = New System.Windows.Forms.ToolBarButton()
        Me.RadioBtnShortest = New System.Windows.Forms.RadioButton()
        Me.RadioBtnLongest = New System.Windows.Forms.RadioButton()
        Me.ComboBoxLengthUnits = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxShapes = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxUnitSystem = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ScaleBar1 = New MapSuite.Winforms.ScaleBar()
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBoxDistances
        '
        Me.ListBoxDistances.Location = New System.Drawing.Point(16, 240)
        Me.ListBoxDistances.Name = "ListBoxDistances"
        Me.ListBoxDistances.Size = New System.Drawing.Size(192, 251)
        Me.ListBoxDistances.TabIndex = 58
        '
        'Map1
        '
        Me.Map1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Map1.BackgroundImage = CType(resources.GetObject("Map1.BackgroundImage"), System.Drawing.Image)
        Me.Map1.CanvasBrush = Nothing
        Me.Map1.CanvasColor = System.Drawing.Color.White
        Me.Map1.Location = New System.Drawing.Point(216, 32)
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Inches
        Me.Map1.Mode = MapSuite.Winforms.ModeType.None
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(704, 584)
        Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Map1.TabIndex = 57
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 621)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelDMS, Me.StatusBarPanelDD, Me.StatusBarPanelCanvasCoordinate, Me.StatusBarPanelInfo})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(928, 24)
        Me.StatusBar1.TabIndex = 55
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
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonZIT, Me.ToolBarButtonZI, Me.ToolBarButtonZO, Me.ToolBarButtonFE, Me.ToolBarButtonTE, Me.ToolBarButtonPE, Me.ToolBarButtonPan, Me.ToolBarButtonPanLeft, Me.ToolBarButtonPanRight, Me.ToolBarButtonPanUp, Me.ToolBarButtonPanDown, Me.ToolBarButtonPoint, Me.ToolBarButtonLine, Me.ToolBarButtonPolygon, Me.ToolBarButtonRectangle, Me.ToolBarButtonCircle, Me.ToolBarButtonEllipse, Me.ToolBarButtonSelect})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(16, 16)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(928, 28)
        Me.ToolBar1.TabIndex = 59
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
        'ToolBarButtonPoint
        '
        Me.ToolBarButtonPoint.ImageIndex = 9
        Me.ToolBarButtonPoint.Text = "Point"
        Me.ToolBarButtonPoint.ToolTipText = "Point"
        '
        'ToolBarButtonLine
        '
        Me.ToolBarButtonLine.ImageIndex = 10
        Me.ToolBarButtonLine.Text = "Line"
        Me.ToolBarButtonLine.ToolTipText = "LIne"
        '
        'ToolBarButtonPolygon
        '
        Me.ToolBarButtonPolygon.ImageIndex = 15
        Me.ToolBarButtonPolygon.Text = "Polygon"
        Me.ToolBarButtonPolygon.ToolTipText = "Polygon"
        '
        'ToolBarButtonRectangle
        '
        Me.ToolBarButtonRectangle.ImageIndex = 14
        Me.ToolBarButtonRectangle.Text = "Rectangle"
        Me.ToolBarButtonRectangle.ToolTipText = "Rectangle"
        '
        'ToolBarButtonCircle
        '
        Me.ToolBarButtonCircle.ImageIndex = 12
        Me.ToolBarButtonCircle.Text = "Circle"
        Me.ToolBarButtonCircle.ToolTipText = "Circle"
        '
        'ToolBarButtonEllipse
        '
        Me.ToolBarButtonEllipse.ImageIndex = 13
        Me.ToolBarButtonEllipse.Text = "Ellipse"
        Me.ToolBarButtonEllipse.ToolTipText = "Ellipse"
        '
        'ToolBarButtonSelect
        '
        Me.ToolBarButtonSelect.ImageIndex = 11
        Me.ToolBarButtonSelect.Pushed = True
        Me.ToolBarButtonSelect.Text = "Select"
        Me.ToolBarButtonSelect.ToolTipText = "Select"
        '
        'RadioBtnShortest
        '
        Me.RadioBtnShortest.Checked = True
        Me.RadioBtnShortest.Location = New System.Drawing.Point(24, 40)
        Me.RadioBtnShortest.Name = "RadioBtnShortest"
        Me.RadioBtnShortest.Size = New System.Drawing.Size(112, 16)
        Me.RadioBtnShortest.TabIndex = 60
        Me.RadioBtnShortest.TabStop = True
        Me.RadioBtnShortest.Text = "Shortest Distance"
        '
        'RadioBtnLongest
        '
        Me.RadioBtnLongest.Location = New System.Drawing.Point(24, 64)
        Me.RadioBtnLongest.Name = "RadioBtnLongest"
        Me.RadioBtnLongest.Size = New System.Drawing.Size(112, 16)
        Me.RadioBtnLongest.TabIndex = 61
        Me.RadioBtnLongest.Text = "Longest Distance"
        '
        'ComboBoxLengthUnits
        '
        Me.ComboBoxLengthUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLengthUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxLengthUnits.Items.AddRange(New Object() {"inches", "feet", "yards", "centimetres", "miles", "metres", "kilometres", ""})
        Me.ComboBoxLengthUnits.Location = New System.Drawing.Point(32, 120)
        Me.ComboBoxLengthUnits.Name = "ComboBoxLengthUnits"
        Me.ComboBoxLengthUnits.Size = New System.Drawing.Size(112, 21)
        Me.ComboBoxLengthUnits.TabIndex = 63
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Show Distance in:"
        '
        'ComboBoxShapes
        '
        Me.ComboBoxShapes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxShapes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxShapes.Location = New System.Drawing.Point(32, 192)
        Me.ComboBoxShapes.Name = "ComboBoxShapes"
        Me.ComboBoxShapes.Size = New System.Drawing.Size(112, 21)
        Me.ComboBoxShapes.TabIndex = 65
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "Show Distance from:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBoxUnitSystem)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 512)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 104)
        Me.GroupBox2.TabIndex = 67
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Scale Bar"
        '
        'ComboBoxUnitSystem
        '
        Me.ComboBoxUnitSystem.DisplayMember = "1"
        Me.ComboBoxUnitSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxUnitSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxUnitSystem.Items.AddRange(New Object() {"Imperial", "Metric"})
        Me.ComboBoxUnitSystem.Location = New System.Drawing.Point(8, 64)
        Me.ComboBoxUnitSystem.Name = "ComboBoxUnitSystem"
        Me.ComboBoxUnitSystem.Size = New System.Drawing.Size(144, 21)
        Me.ComboBoxUnitSystem.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Show  in:"
        '
        'ScaleBar1
        '
        Me.ScaleBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScaleBar1.BarColor = System.Drawing.Color.Empty
        Me.ScaleBar1.Location = New System.Drawing.Point(520, 576)
        Me.ScaleBar1.Map = Nothing
        Me.ScaleBar1.Name = "ScaleBar1"
        Me.ScaleBar1.Size = New System.Drawing.Size(392, 32)
        Me.ScaleBar1.TabIndex = 66
        Me.ScaleBar1.UnitFamily = MapSuite.Geometry.UnitSystem.MetricSystem
        '
        'ShapeDistancesApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 645)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ScaleBar1)
        Me.Controls.Add(Me.ComboBoxShapes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxLengthUnits)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioBtnLongest)
        Me.Controls.Add(Me.RadioBtnShortest)
        Me.Controls.Add(Me.ListBoxDistances)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Name = "ShapeDistancesApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ShapeDistancesApp                Texas Counties"
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
