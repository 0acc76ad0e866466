Partial Class ShapesTransformationApp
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

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDegree1 As System.Windows.Forms.TextBox
    Friend WithEvents btnRotate1 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtScaleDown1 As System.Windows.Forms.TextBox
    Friend WithEvents btnScaleDown1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtScaleUp1 As System.Windows.Forms.TextBox
    Friend WithEvents btnScaleUp As System.Windows.Forms.Button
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
    Friend WithEvents ToolBarButtonSelect As System.Windows.Forms.ToolBarButton
    Friend WithEvents ComboBoxShape1 As System.Windows.Forms.ComboBox
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelDMS As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelDD As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelCanvasCoordinate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Map1 As MapSuite.Winforms.Map
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnMove As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHorizontalDistance As System.Windows.Forms.TextBox
    Friend WithEvents txtVerticalDistance As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ShapesTransformationApp))
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDegree1 = New System.Windows.Forms.TextBox()
        Me.btnRotate1 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtScaleDown1 = New System.Windows.Forms.TextBox()
        Me.btnScaleDown1 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtScaleUp1 = New System.Windows.Forms.TextBox()
        Me.btnScaleUp = New System.Windows.Forms.Button()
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
        Me.ToolBarButtonSelect = New System.Windows.Forms.ToolBarButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ComboBoxShape1 = New System.Windows.Forms.ComboBox()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanelDMS = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelDD = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelCanvasCoordinate = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelInfo = New System.Windows.Forms.StatusBarPanel()
        Me.Map1 = New MapSuite.Winforms.Map()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.txtHorizontalDistance = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVerticalDistance = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(136, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 16)
        Me.Label14.TabIndex = 49
        Me.Label14.Text = "deg"
        '
        'txtDegree1
        '
        Me.txtDegree1.Location = New System.Drawing.Point(104, 152)
        Me.txtDegree1.Name = "txtDegree1"
        Me.txtDegree1.Size = New System.Drawing.Size(32, 20)
        Me.txtDegree1.TabIndex = 48
        Me.txtDegree1.Text = "-45"
        '
        'btnRotate1
        '
        Me.btnRotate1.Location = New System.Drawing.Point(8, 152)
        Me.btnRotate1.Name = "btnRotate1"
        Me.btnRotate1.Size = New System.Drawing.Size(80, 24)
        Me.btnRotate1.TabIndex = 47
        Me.btnRotate1.Text = "Rotate"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(136, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 16)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "%"
        '
        'txtScaleDown1
        '
        Me.txtScaleDown1.Location = New System.Drawing.Point(104, 120)
        Me.txtScaleDown1.Name = "txtScaleDown1"
        Me.txtScaleDown1.Size = New System.Drawing.Size(32, 20)
        Me.txtScaleDown1.TabIndex = 45
        Me.txtScaleDown1.Text = "10"
        '
        'btnScaleDown1
        '
        Me.btnScaleDown1.Location = New System.Drawing.Point(8, 120)
        Me.btnScaleDown1.Name = "btnScaleDown1"
        Me.btnScaleDown1.Size = New System.Drawing.Size(80, 24)
        Me.btnScaleDown1.TabIndex = 44
        Me.btnScaleDown1.Text = "Scale Down"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(136, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "%"
        '
        'txtScaleUp1
        '
        Me.txtScaleUp1.Location = New System.Drawing.Point(104, 88)
        Me.txtScaleUp1.Name = "txtScaleUp1"
        Me.txtScaleUp1.Size = New System.Drawing.Size(32, 20)
        Me.txtScaleUp1.TabIndex = 42
        Me.txtScaleUp1.Text = "15"
        '
        'btnScaleUp
        '
        Me.btnScaleUp.Location = New System.Drawing.Point(8, 88)
        Me.btnScaleUp.Name = "btnScaleUp"
        Me.btnScaleUp.Size = New System.Drawing.Size(80, 24)
        Me.btnScaleUp.TabIndex = 41
        Me.btnScaleUp.Text = "Scale Up"
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonZIT, Me.ToolBarButtonZI, Me.ToolBarButtonZO, Me.ToolBarButtonFE, Me.ToolBarButtonTE, Me.ToolBarButtonPE, Me.ToolBarButtonPan, Me.ToolBarButtonPanLeft, Me.ToolBarButtonPanRight, Me.ToolBarButtonPanUp, Me.ToolBarButtonPanDown, Me.ToolBarButtonSelect})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(16, 16)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(928, 28)
        Me.ToolBar1.TabIndex = 39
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
        'ToolBarButtonSelect
        '
        Me.ToolBarButtonSelect.ImageIndex = 11
        Me.ToolBarButtonSelect.Pushed = True
        Me.ToolBarButtonSelect.Text = "Select"
        Me.ToolBarButtonSelect.ToolTipText = "Select"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ComboBoxShape1
        '
        Me.ComboBoxShape1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxShape1.Location = New System.Drawing.Point(8, 40)
        Me.ComboBoxShape1.Name = "ComboBoxShape1"
        Me.ComboBoxShape1.Size = New System.Drawing.Size(136, 21)
        Me.ComboBoxShape1.TabIndex = 40
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 621)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelDMS, Me.StatusBarPanelDD, Me.StatusBarPanelCanvasCoordinate, Me.StatusBarPanelInfo})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(928, 24)
        Me.StatusBar1.TabIndex = 38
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
        'Map1
        '
        Me.Map1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Map1.BackgroundImage = CType(resources.GetObject("Map1.BackgroundImage"), System.Drawing.Image)
        Me.Map1.CanvasBrush = Nothing
        Me.Map1.CanvasColor = System.Drawing.Color.White
        Me.Map1.Location = New System.Drawing.Point(160, 32)
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.DecimalDegrees
        Me.Map1.Mode = MapSuite.Winforms.ModeType.None
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(760, 584)
        Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Map1.TabIndex = 50
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(8, 320)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(80, 24)
        Me.btnReset.TabIndex = 51
        Me.btnReset.Text = "Reset"
        '
        'btnMove
        '
        Me.btnMove.Location = New System.Drawing.Point(8, 272)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(80, 24)
        Me.btnMove.TabIndex = 52
        Me.btnMove.Text = "Move"
        '
        'txtHorizontalDistance
        '
        Me.txtHorizontalDistance.Location = New System.Drawing.Point(8, 200)
        Me.txtHorizontalDistance.Name = "txtHorizontalDistance"
        Me.txtHorizontalDistance.Size = New System.Drawing.Size(40, 20)
        Me.txtHorizontalDistance.TabIndex = 53
        Me.txtHorizontalDistance.Text = "-45"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(56, 200)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 24)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Horizontal Distance (mi)"
        '
        'txtVerticalDistance
        '
        Me.txtVerticalDistance.Location = New System.Drawing.Point(8, 240)
        Me.txtVerticalDistance.Name = "txtVerticalDistance"
        Me.txtVerticalDistance.Size = New System.Drawing.Size(40, 20)
        Me.txtVerticalDistance.TabIndex = 55
        Me.txtVerticalDistance.Text = "60"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(56, 240)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 24)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Vertical Distance (mi)"
        '
        'ShapesTransformationApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 645)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtVerticalDistance)
        Me.Controls.Add(Me.txtHorizontalDistance)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.txtDegree1)
        Me.Controls.Add(Me.txtScaleDown1)
        Me.Controls.Add(Me.txtScaleUp1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnMove)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnRotate1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnScaleDown1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.btnScaleUp)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.ComboBoxShape1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Name = "ShapesTransformationApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ShapesTransformationApp          Texas Counties"
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
