Partial Class LayerDescriptionApp
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(LayerDescriptionApp))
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanelDMS = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelDD = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelCanvasCoordinate = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanelInfo = New System.Windows.Forms.StatusBarPanel
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.GroupBoxDescription = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblColumnCount = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ListBoxColumns = New System.Windows.Forms.ListBox
        Me.GroupBoxExtent = New System.Windows.Forms.GroupBox
        Me.lblMinY = New System.Windows.Forms.Label
        Me.lblMaxX = New System.Windows.Forms.Label
        Me.lblMaxY = New System.Windows.Forms.Label
        Me.lblMinX = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblRecordCount = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblPath = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboBoxLayers = New System.Windows.Forms.ComboBox
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDescription.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxExtent.SuspendLayout()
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
        Me.Map1.Location = New System.Drawing.Point(256, 32)
        Me.Map1.MapUnit = MapSuite.Geometry.MapLengthUnits.Decimaldegrees
        Me.Map1.Mode = MapSuite.Winforms.ModeType.None
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(664, 344)
        Me.Map1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
        Me.Map1.TabIndex = 19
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
        Me.ToolBar1.TabIndex = 17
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
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(256, 384)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Size = New System.Drawing.Size(664, 232)
        Me.DataGrid1.TabIndex = 21
        '
        'GroupBoxDescription
        '
        Me.GroupBoxDescription.Controls.Add(Me.GroupBox1)
        Me.GroupBoxDescription.Controls.Add(Me.GroupBoxExtent)
        Me.GroupBoxDescription.Controls.Add(Me.lblRecordCount)
        Me.GroupBoxDescription.Controls.Add(Me.Label3)
        Me.GroupBoxDescription.Controls.Add(Me.lblType)
        Me.GroupBoxDescription.Controls.Add(Me.Label4)
        Me.GroupBoxDescription.Controls.Add(Me.Label2)
        Me.GroupBoxDescription.Controls.Add(Me.lblPath)
        Me.GroupBoxDescription.Controls.Add(Me.lblName)
        Me.GroupBoxDescription.Controls.Add(Me.Label1)
        Me.GroupBoxDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDescription.Location = New System.Drawing.Point(16, 80)
        Me.GroupBoxDescription.Name = "GroupBoxDescription"
        Me.GroupBoxDescription.Size = New System.Drawing.Size(224, 528)
        Me.GroupBoxDescription.TabIndex = 22
        Me.GroupBoxDescription.TabStop = False
        Me.GroupBoxDescription.Text = "Description"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblColumnCount)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ListBoxColumns)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 352)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 160)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Attribute Description"
        '
        'lblColumnCount
        '
        Me.lblColumnCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColumnCount.Location = New System.Drawing.Point(104, 24)
        Me.lblColumnCount.Name = "lblColumnCount"
        Me.lblColumnCount.Size = New System.Drawing.Size(64, 16)
        Me.lblColumnCount.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 16)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Column Count:"
        '
        'ListBoxColumns
        '
        Me.ListBoxColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxColumns.Location = New System.Drawing.Point(8, 40)
        Me.ListBoxColumns.Name = "ListBoxColumns"
        Me.ListBoxColumns.Size = New System.Drawing.Size(184, 108)
        Me.ListBoxColumns.TabIndex = 10
        '
        'GroupBoxExtent
        '
        Me.GroupBoxExtent.Controls.Add(Me.lblMinY)
        Me.GroupBoxExtent.Controls.Add(Me.lblMaxX)
        Me.GroupBoxExtent.Controls.Add(Me.lblMaxY)
        Me.GroupBoxExtent.Controls.Add(Me.lblMinX)
        Me.GroupBoxExtent.Controls.Add(Me.Label8)
        Me.GroupBoxExtent.Controls.Add(Me.Label7)
        Me.GroupBoxExtent.Controls.Add(Me.Label6)
        Me.GroupBoxExtent.Controls.Add(Me.Label5)
        Me.GroupBoxExtent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxExtent.Location = New System.Drawing.Point(16, 208)
        Me.GroupBoxExtent.Name = "GroupBoxExtent"
        Me.GroupBoxExtent.Size = New System.Drawing.Size(200, 128)
        Me.GroupBoxExtent.TabIndex = 8
        Me.GroupBoxExtent.TabStop = False
        Me.GroupBoxExtent.Text = "Extent"
        '
        'lblMinY
        '
        Me.lblMinY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinY.Location = New System.Drawing.Point(56, 96)
        Me.lblMinY.Name = "lblMinY"
        Me.lblMinY.Size = New System.Drawing.Size(136, 16)
        Me.lblMinY.TabIndex = 12
        '
        'lblMaxX
        '
        Me.lblMaxX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxX.Location = New System.Drawing.Point(56, 72)
        Me.lblMaxX.Name = "lblMaxX"
        Me.lblMaxX.Size = New System.Drawing.Size(136, 16)
        Me.lblMaxX.TabIndex = 11
        '
        'lblMaxY
        '
        Me.lblMaxY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxY.Location = New System.Drawing.Point(56, 48)
        Me.lblMaxY.Name = "lblMaxY"
        Me.lblMaxY.Size = New System.Drawing.Size(136, 16)
        Me.lblMaxY.TabIndex = 10
        '
        'lblMinX
        '
        Me.lblMinX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinX.Location = New System.Drawing.Point(56, 24)
        Me.lblMinX.Name = "lblMinX"
        Me.lblMinX.Size = New System.Drawing.Size(136, 16)
        Me.lblMinX.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Min Y:"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Max X:"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Max Y:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Min X:"
        '
        'lblRecordCount
        '
        Me.lblRecordCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecordCount.Location = New System.Drawing.Point(64, 160)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(136, 16)
        Me.lblRecordCount.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 32)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Record Count:"
        '
        'lblType
        '
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.Location = New System.Drawing.Point(72, 128)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(136, 16)
        Me.lblType.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Type:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Path:"
        '
        'lblPath
        '
        Me.lblPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPath.Location = New System.Drawing.Point(64, 64)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(144, 48)
        Me.lblPath.TabIndex = 2
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(72, 32)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(136, 16)
        Me.lblName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name:"
        '
        'cboBoxLayers
        '
        Me.cboBoxLayers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBoxLayers.Location = New System.Drawing.Point(24, 48)
        Me.cboBoxLayers.Name = "cboBoxLayers"
        Me.cboBoxLayers.Size = New System.Drawing.Size(184, 21)
        Me.cboBoxLayers.TabIndex = 23
        '
        'LayerDescriptionApp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 645)
        Me.Controls.Add(Me.cboBoxLayers)
        Me.Controls.Add(Me.GroupBoxDescription)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Name = "LayerDescriptionApp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LayerDescriptionApp"
        CType(Me.StatusBarPanelDMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelDD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelCanvasCoordinate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanelInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDescription.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxExtent.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Map1 As MapSuite.Winforms.Map
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButtonZIT As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonZI As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonZO As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonFE As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonTE As System.Windows.Forms.ToolBarButton
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanelDMS As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ToolBarButtonPE As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPan As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanLeft As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanRight As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanUp As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPanDown As System.Windows.Forms.ToolBarButton
    Friend WithEvents StatusBarPanelDD As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelCanvasCoordinate As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanelInfo As System.Windows.Forms.StatusBarPanel
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBoxDescription As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblRecordCount As System.Windows.Forms.Label
    Friend WithEvents GroupBoxExtent As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblMinX As System.Windows.Forms.Label
    Friend WithEvents lblMaxY As System.Windows.Forms.Label
    Friend WithEvents lblMaxX As System.Windows.Forms.Label
    Friend WithEvents lblMinY As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBoxColumns As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblColumnCount As System.Windows.Forms.Label
    Friend WithEvents cboBoxLayers As System.Windows.Forms.ComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
