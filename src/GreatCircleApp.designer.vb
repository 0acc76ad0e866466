Option Strict Off
Option Explicit On
Partial Class GreatCircleApp
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GreatCircleApp))
		Me.RadioButton2 = New System.Windows.Forms.RadioButton
		Me.RadioButton1 = New System.Windows.Forms.RadioButton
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
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'RadioButton2
		'
		Me.RadioButton2.Checked = True
		Me.RadioButton2.Location = New System.Drawing.Point(8, 144)
		Me.RadioButton2.Name = "RadioButton2"
		Me.RadioButton2.Size = New System.Drawing.Size(64, 24)
		Me.RadioButton2.TabIndex = 9
		Me.RadioButton2.TabStop = True
		Me.RadioButton2.Text = "2"
		'
		'RadioButton1
		'
		Me.RadioButton1.Location = New System.Drawing.Point(8, 90)
		Me.RadioButton1.Name = "RadioButton1"
		Me.RadioButton1.Size = New System.Drawing.Size(64, 24)
		Me.RadioButton1.TabIndex = 8
		Me.RadioButton1.Text = "1"
		'
		'Map1
		'
		Me.Map1.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right)
		Me.Map1.BackgroundImage = CType(resources.GetObject("Map1.BackgroundImage"), System.Drawing.Image)
		Me.Map1.CanvasBrush = Nothing
		Me.Map1.CanvasColor = System.Drawing.Color.White
		Me.Map1.Location = New System.Drawing.Point(88, 48)
		Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Centimeters
		Me.Map1.Mode = MapSuite.Winforms.ModeType.None
		Me.Map1.Name = "Map1"
		Me.Map1.Size = New System.Drawing.Size(832, 568)
		Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
		Me.Map1.TabIndex = 7
		'
		'ToolBar1
		'
		Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonZIT, Me.ToolBarButtonZI, Me.ToolBarButtonZO, Me.ToolBarButtonFE, Me.ToolBarButtonTE, Me.ToolBarButtonPE, Me.ToolBarButtonPan, Me.ToolBarButtonPanLeft, Me.ToolBarButtonPanRight, Me.ToolBarButtonPanUp, Me.ToolBarButtonPanDown, Me.ToolBarButtonPoint, Me.ToolBarButtonLine, Me.ToolBarButtonPolygon, Me.ToolBarButtonRectangle, Me.ToolBarButtonCircle, Me.ToolBarButtonEllipse, Me.ToolBarButtonSelect})
		Me.ToolBar1.DropDownArrows = True
		Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
		Me.ToolBar1.Name = "ToolBar1"
		Me.ToolBar1.ShowToolTips = True
		Me.ToolBar1.Size = New System.Drawing.Size(928, 42)
		Me.ToolBar1.TabIndex = 5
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
		Me.StatusBar1.Location = New System.Drawing.Point(0, 621)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelDMS, Me.StatusBarPanelDD, Me.StatusBarPanelCanvasCoordinate, Me.StatusBarPanelInfo})
		Me.StatusBar1.ShowPanels = True
		Me.StatusBar1.Size = New System.Drawing.Size(928, 24)
		Me.StatusBar1.TabIndex = 6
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
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(16, 208)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(64, 32)
		Me.Button1.TabIndex = 10
		Me.Button1.Text = "Button1"
		'
		'Button2
		'
		Me.Button2.Location = New System.Drawing.Point(16, 248)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(64, 32)
		Me.Button2.TabIndex = 11
		Me.Button2.Text = "Button2"
		'
		'GreatCircleApp
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(928, 645)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.RadioButton2)
		Me.Controls.Add(Me.RadioButton1)
		Me.Controls.Add(Me.Map1)
		Me.Controls.Add(Me.ToolBar1)
		Me.Controls.Add(Me.StatusBar1)
		Me.Name = "GreatCircleApp"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "GreatCircleApp"
		CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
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
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
#End Region
End Class
