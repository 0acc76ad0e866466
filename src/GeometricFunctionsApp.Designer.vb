<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeometricFunctionsApp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Map1 As MapSuite.Winforms.Map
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
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelDMS As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelDD As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelCanvasCoordinate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents btnUnion As System.Windows.Forms.Button
    Friend WithEvents btnOverlap As System.Windows.Forms.Button
    Friend WithEvents btnDifference As System.Windows.Forms.Button
    Friend WithEvents btnXOr As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnBuffer As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnClear1 As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GeometricFunctionsApp))
        Me.Map1 = New MapSuite.Winforms.Map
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
        Me.ToolBarButtonPoint = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonLine = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonPolygon = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonRectangle = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonCircle = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonEllipse = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButtonSelect = New System.Windows.Forms.ToolBarButton
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanelDMS = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelDD = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelCanvasCoordinate = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelInfo = New System.Windows.Forms.StatusBarPanel
        Me.btnUnion = New System.Windows.Forms.Button
        Me.btnOverlap = New System.Windows.Forms.Button
        Me.btnDifference = New System.Windows.Forms.Button
        Me.btnXOr = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnBuffer = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnLoad = New System.Windows.Forms.Button
        Me.btnClear1 = New System.Windows.Forms.Button
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Map1
        '
        Me.Map1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Map1.BackgroundImage = CType(resources.GetObject("Map1.BackgroundImage"), System.Drawing.Image)
        Me.Map1.CanvasBrush = Nothing
        Me.Map1.CanvasColor = System.Drawing.Color.White
        Me.Map1.Location = New System.Drawing.Point(120, 56)
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Meters
        Me.Map1.Mode = MapSuite.Winforms.ModeType.None
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(744, 520)
        Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Map1.TabIndex = 8
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonZIT, Me.ToolBarButtonZI, Me.ToolBarButtonZO, Me.ToolBarButtonFE, Me.ToolBarButtonTE, Me.ToolBarButtonPE, Me.ToolBarButtonPan, Me.ToolBarButtonPanLeft, Me.ToolBarButtonPanRight, Me.ToolBarButtonPanUp, Me.ToolBarButtonPanDown, Me.ToolBarButtonPoint, Me.ToolBarButtonLine, Me.ToolBarButtonPolygon, Me.ToolBarButtonRectangle, Me.ToolBarButtonCircle, Me.ToolBarButtonEllipse, Me.ToolBarButtonSelect})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(872, 42)
        Me.ToolBar1.TabIndex = 6
        '
        'ToolBarButtonZIT
        '
        Me.ToolBarButtonZIT.Text = "ZIT"
        Me.ToolBarButtonZIT.ToolTipText = "Track Zoom In"
        '
        'ToolBarButtonZI
        '
        Me.ToolBarButtonZI.Text = "ZI"
        Me.ToolBarButtonZI.ToolTipText = "Zoom In"
        '
        'ToolBarButtonZO
        '
        Me.ToolBarButtonZO.Text = "ZO"
        Me.ToolBarButtonZO.ToolTipText = "Zoom Out"
        '
        'ToolBarButtonFE
        '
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
        Me.ToolBarButtonPE.Text = "PE"
        Me.ToolBarButtonPE.ToolTipText = "Previous Extent"
        '
        'ToolBarButtonPan
        '
        Me.ToolBarButtonPan.Text = "PAN"
        Me.ToolBarButtonPan.ToolTipText = "Pan"
        '
        'ToolBarButtonPanLeft
        '
        Me.ToolBarButtonPanLeft.Text = "P Left"
        Me.ToolBarButtonPanLeft.ToolTipText = "Pan Left"
        '
        'ToolBarButtonPanRight
        '
        Me.ToolBarButtonPanRight.Text = "P Right"
        Me.ToolBarButtonPanRight.ToolTipText = "Pan Right"
        '
        'ToolBarButtonPanUp
        '
        Me.ToolBarButtonPanUp.Text = "P Up"
        Me.ToolBarButtonPanUp.ToolTipText = "Pan Up"
        '
        'ToolBarButtonPanDown
        '
        Me.ToolBarButtonPanDown.Text = "P Down"
        Me.ToolBarButtonPanDown.ToolTipText = "Pan Down"
        '
        'ToolBarButtonPoint
        '
        Me.ToolBarButtonPoint.Text = "Point"
        Me.ToolBarButtonPoint.ToolTipText = "Point"
        '
        'ToolBarButtonLine
        '
        Me.ToolBarButtonLine.Text = "Line"
        Me.ToolBarButtonLine.ToolTipText = "LIne"
        '
        'ToolBarButtonPolygon
        '
        Me.ToolBarButtonPolygon.Text = "Polygon"
        Me.ToolBarButtonPolygon.ToolTipText = "Polygon"
        '
        'ToolBarButtonRectangle
        '
        Me.ToolBarButtonRectangle.Text = "Rectangle"
        Me.ToolBarButtonRectangle.ToolTipText = "Rectangle"
        '
        'ToolBarButtonCircle
        '
        Me.ToolBarButtonCircle.Text = "Circle"
        Me.ToolBarButtonCircle.ToolTipText = "Circle"
        '
        'ToolBarButtonEllipse
        '
        Me.ToolBarButtonEllipse.Text = "Ellipse"
        Me.ToolBarButtonEllipse.ToolTipText = "Ellipse"
        '
        'ToolBarButtonSelect
        '
        Me.ToolBarButtonSelect.Text = "Select"
        Me.ToolBarButtonSelect.ToolTipText = "Select"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 581)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelDMS, Me.StatusBarPanelDD, Me.StatusBarPanelCanvasCoordinate, Me.StatusBarPanelInfo})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(872, 24)
        Me.StatusBar1.TabIndex = 7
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
        'btnUnion
        '
        Me.btnUnion.Location = New System.Drawing.Point(16, 88)
        Me.btnUnion.Name = "btnUnion"
        Me.btnUnion.Size = New System.Drawing.Size(72, 32)
        Me.btnUnion.TabIndex = 9
        Me.btnUnion.Text = "Union"
        '
        'btnOverlap
        '
        Me.btnOverlap.Location = New System.Drawing.Point(16, 136)
        Me.btnOverlap.Name = "btnOverlap"
        Me.btnOverlap.Size = New System.Drawing.Size(72, 32)
        Me.btnOverlap.TabIndex = 10
        Me.btnOverlap.Text = "Overlap"
        '
        'btnDifference
        '
        Me.btnDifference.Location = New System.Drawing.Point(16, 184)
        Me.btnDifference.Name = "btnDifference"
        Me.btnDifference.Size = New System.Drawing.Size(72, 32)
        Me.btnDifference.TabIndex = 11
        Me.btnDifference.Text = "Difference"
        '
        'btnXOr
        '
        Me.btnXOr.Location = New System.Drawing.Point(16, 232)
        Me.btnXOr.Name = "btnXOr"
        Me.btnXOr.Size = New System.Drawing.Size(72, 32)
        Me.btnXOr.TabIndex = 12
        Me.btnXOr.Text = "XOr"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(24, 520)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(72, 32)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "Clear"
        '
        'btnBuffer
        '
        Me.btnBuffer.Location = New System.Drawing.Point(16, 288)
        Me.btnBuffer.Name = "btnBuffer"
        Me.btnBuffer.Size = New System.Drawing.Size(72, 32)
        Me.btnBuffer.TabIndex = 14
        Me.btnBuffer.Text = "Buffer"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(24, 432)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "Delete"
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(24, 400)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.TabIndex = 16
        Me.btnLoad.Text = "Load"
        '
        'btnClear1
        '
        Me.btnClear1.Location = New System.Drawing.Point(24, 368)
        Me.btnClear1.Name = "btnClear1"
        Me.btnClear1.TabIndex = 15
        Me.btnClear1.Text = "Clear"
        '
        'GeometricFunctionsApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(872, 605)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnClear1)
        Me.Controls.Add(Me.btnBuffer)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnXOr)
        Me.Controls.Add(Me.btnDifference)
        Me.Controls.Add(Me.btnOverlap)
        Me.Controls.Add(Me.btnUnion)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Name = "GeometricFunctionsApp"
        Me.Text = "GeometricFunctionsApp"
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
