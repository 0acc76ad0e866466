Partial Public Class SQLApp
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
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelDMS As System.Windows.Forms.StatusBarPanel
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
    Friend WithEvents cmdExecute As System.Windows.Forms.Button
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents cmbQuery As System.Windows.Forms.ComboBox
    Friend WithEvents StatusBarPanelDD As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelCanvasCoordinate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SQLApp))
        Me.Map1 = New MapSuite.Winforms.Map()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanelDMS = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelDD = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelCanvasCoordinate = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanelInfo = New System.Windows.Forms.StatusBarPanel()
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
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.cmdExecute = New System.Windows.Forms.Button()
        Me.cmbQuery = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Feet
        Me.Map1.Mode = MapSuite.Winforms.ModeType.TrackZoomIn
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(712, 304)
        Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Map1.TabIndex = 22
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 344)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(912, 264)
        Me.DataGrid1.TabIndex = 21
        ' Mono's DataGrid throws when it loses the focus before it has a data source, so it starts without it.
        Me.DataGrid1.TabStop = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 621)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanelDMS, Me.StatusBarPanelDD, Me.StatusBarPanelCanvasCoordinate, Me.StatusBarPanelInfo})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(928, 24)
        Me.StatusBar1.TabIndex = 20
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
        Me.ToolBar1.TabIndex = 23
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
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(8, 80)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(192, 144)
        Me.txtSQL.TabIndex = 24
        Me.txtSQL.Text = "Select * from texascounties"
        '
        'cmdExecute
        '
        Me.cmdExecute.Location = New System.Drawing.Point(8, 232)
        Me.cmdExecute.Name = "cmdExecute"
        Me.cmdExecute.TabIndex = 25
        Me.cmdExecute.Text = "Execute"
        '
        'cmbQuery
        '
        Me.cmbQuery.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuery.ItemHeight = 13
        Me.cmbQuery.Items.AddRange(New Object() {"All Records", "Population Between", "Average Sale Greater Than", "Select One County"})
        Me.cmbQuery.Location = New System.Drawing.Point(8, 40)
        Me.cmbQuery.Name = "cmbQuery"
        Me.cmbQuery.Size = New System.Drawing.Size(192, 21)
        Me.cmbQuery.TabIndex = 26
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'SQLApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 645)
        Me.Controls.Add(Me.cmbQuery)
        Me.Controls.Add(Me.cmdExecute)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Name = "SQLApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SQLApp"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
