Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DisplayModeSettingsRendered4 As devDept.Eyeshot.DisplayModeSettingsRendered = New devDept.Eyeshot.DisplayModeSettingsRendered(True, devDept.Eyeshot.edgeColorMethodType.SingleColor, System.Drawing.Color.Black, 1.0!, 2.0!, devDept.Eyeshot.silhouettesDrawingType.Always, False, devDept.Graphics.shadowType.Realistic, Nothing, True, False, 0.3!, devDept.Graphics.realisticShadowQualityType.High)
        Dim BackgroundSettings3 As devDept.Graphics.BackgroundSettings = New devDept.Graphics.BackgroundSettings(devDept.Graphics.backgroundStyleType.LinearGradient, System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer)), System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer)), 0.75, Nothing)
        Dim Camera7 As devDept.Eyeshot.Camera = New devDept.Eyeshot.Camera(New devDept.Geometry.Point3D(0.0R, 0.0R, 50.0R), 600.0R, New devDept.Geometry.Quaternion(0.08682408883346517R, 0.15038373318043533R, 0.492403876506104R, 0.8528685319524434R), devDept.Graphics.projectionType.Perspective, 50.0R, 5.3255815505981445R, False)
        Dim ZoomWindowToolBarButton1 As devDept.Eyeshot.ZoomWindowToolBarButton = New devDept.Eyeshot.ZoomWindowToolBarButton()
        Dim ZoomToolBarButton1 As devDept.Eyeshot.ZoomToolBarButton = New devDept.Eyeshot.ZoomToolBarButton()
        Dim PanToolBarButton1 As devDept.Eyeshot.PanToolBarButton = New devDept.Eyeshot.PanToolBarButton()
        Dim RotateToolBarButton1 As devDept.Eyeshot.RotateToolBarButton = New devDept.Eyeshot.RotateToolBarButton()
        Dim ZoomFitToolBarButton1 As devDept.Eyeshot.ZoomFitToolBarButton = New devDept.Eyeshot.ZoomFitToolBarButton()
        Dim ToolBar1 As devDept.Eyeshot.ToolBar = New devDept.Eyeshot.ToolBar(devDept.Eyeshot.toolBarPositionType.HorizontalTopCenter, True, New devDept.Eyeshot.ToolBarButton() {ZoomWindowToolBarButton1, ZoomToolBarButton1, PanToolBarButton1, RotateToolBarButton1, ZoomFitToolBarButton1})
        Dim Grid1 As devDept.Eyeshot.Grid = New devDept.Eyeshot.Grid(New devDept.Geometry.Point3D(-100.0R, -100.0R, 0.0R), New devDept.Geometry.Point3D(100.0R, 100.0R, 0.0R), 5.0R, New devDept.Geometry.Plane(New devDept.Geometry.Point3D(0.0R, 0.0R, 0.0R), New devDept.Geometry.Vector3D(0.0R, 0.0R, 1.0R)), System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer)), False, False, False, False, 10, 100, 5, System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer)), System.Drawing.Color.Transparent)
        Dim OriginSymbol1 As devDept.Eyeshot.OriginSymbol = New devDept.Eyeshot.OriginSymbol(10, devDept.Eyeshot.originSymbolStyleType.Ball, New System.Drawing.Font("Tahoma", 8.25!), System.Drawing.Color.Black, System.Drawing.Color.Red, System.Drawing.Color.Green, System.Drawing.Color.Blue, "Origin", "X", "Y", "Z", False)
        Dim RotateSettings2 As devDept.Eyeshot.RotateSettings = New devDept.Eyeshot.RotateSettings(New devDept.Eyeshot.MouseButton(devDept.Eyeshot.mouseButtonsZPR.Middle, devDept.Eyeshot.modifierKeys.None), 10.0R, True, 1.0R, devDept.Eyeshot.rotationType.Trackball, devDept.Eyeshot.rotationCenterType.Model, New devDept.Geometry.Point3D(0.0R, 0.0R, 0.0R))
        Dim ZoomSettings2 As devDept.Eyeshot.ZoomSettings = New devDept.Eyeshot.ZoomSettings(New devDept.Eyeshot.MouseButton(devDept.Eyeshot.mouseButtonsZPR.Middle, devDept.Eyeshot.modifierKeys.Shift), 25, True, devDept.Eyeshot.zoomStyleType.Default, False, 1.0R, System.Drawing.Color.DeepSkyBlue, devDept.Eyeshot.Camera.perspectiveFitType.Sphere, False, 10)
        Dim PanSettings1 As devDept.Eyeshot.PanSettings = New devDept.Eyeshot.PanSettings(New devDept.Eyeshot.MouseButton(devDept.Eyeshot.mouseButtonsZPR.Middle, devDept.Eyeshot.modifierKeys.Control), 25, True)
        Dim NavigationSettings2 As devDept.Eyeshot.NavigationSettings = New devDept.Eyeshot.NavigationSettings(devDept.Eyeshot.Camera.navigationType.Examine, New devDept.Eyeshot.MouseButton(devDept.Eyeshot.mouseButtonsZPR.Left, devDept.Eyeshot.modifierKeys.None), New devDept.Geometry.Point3D(-1000.0R, -1000.0R, -1000.0R), New devDept.Geometry.Point3D(1000.0R, 1000.0R, 1000.0R), 8.0R, 50.0R, 50.0R)
        Dim CoordinateSystemIcon2 As devDept.Eyeshot.CoordinateSystemIcon = New devDept.Eyeshot.CoordinateSystemIcon(New System.Drawing.Font("Tahoma", 8.25!), System.Drawing.Color.Black, System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer)), System.Drawing.Color.OrangeRed, "Origin", "X", "Y", "Z", True, devDept.Eyeshot.coordinateSystemPositionType.BottomLeft, 37)
        Dim ViewCubeIcon1 As devDept.Eyeshot.ViewCubeIcon = New devDept.Eyeshot.ViewCubeIcon(devDept.Eyeshot.coordinateSystemPositionType.TopRight, True, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(0, Byte), Integer)), True, 300, "FRONT", "BACK", "LEFT", "RIGHT", "TOP", "BOTTOM", System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer)), "S"c, "N"c, "W"c, "E"c, True, Nothing, System.Drawing.Color.White, System.Drawing.Color.Black, 120, True, True, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)
        Dim SavedViewsManager1 As devDept.Eyeshot.Viewport.SavedViewsManager = New devDept.Eyeshot.Viewport.SavedViewsManager(8)
        Dim Viewport14 As devDept.Eyeshot.Viewport = New devDept.Eyeshot.Viewport(New System.Drawing.Point(0, 0), New System.Drawing.Size(776, 458), BackgroundSettings3, Camera7, ToolBar1, New devDept.Eyeshot.Legend() {}, devDept.Eyeshot.displayType.Rendered, True, False, False, False, New devDept.Eyeshot.Grid() {Grid1}, OriginSymbol1, False, RotateSettings2, ZoomSettings2, PanSettings1, NavigationSettings2, CoordinateSystemIcon2, ViewCubeIcon1, SavedViewsManager1, devDept.Eyeshot.viewType.Trimetric)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRUSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JobInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.PipePropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalysisOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiveLoadsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReinforcementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ThreeEdgeBearingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibrariesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaterialAndLoadFactorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadDataAndParameterDefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReinforcingDefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResultsGraphsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DRenderingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QCDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutPipeCarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicensingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tbNewProject = New System.Windows.Forms.ToolStripButton()
        Me.tbOpenProject = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbSaveProject = New System.Windows.Forms.ToolStripButton()
        Me.tbPrintProject = New System.Windows.Forms.ToolStripButton()
        Me.tbPrintPreview = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbJobInformation = New System.Windows.Forms.ToolStripButton()
        Me.tbProjectSettings = New System.Windows.Forms.ToolStripButton()
        Me.tbPipeProps = New System.Windows.Forms.ToolStripButton()
        Me.tbDesignConditions = New System.Windows.Forms.ToolStripButton()
        Me.tbLiveLoads = New System.Windows.Forms.ToolStripButton()
        Me.tbReinforcement = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbThreeEdgeBearing = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeReportTypeFaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslUnits = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslCalcType = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslDesignCode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tcWork = New System.Windows.Forms.TabControl()
        Me.tpTextReport = New System.Windows.Forms.TabPage()
        Me.rtfView = New System.Windows.Forms.TextBox()
        Me.tp3DRendering = New System.Windows.Forms.TabPage()
        Me.es3DRendering = New devDept.Eyeshot.ViewportLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tcWork.SuspendLayout()
        Me.tpTextReport.SuspendLayout()
        Me.tp3DRendering.SuspendLayout()
        CType(Me.es3DRendering, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.InputToolStripMenuItem, Me.LibrariesToolStripMenuItem, Me.WindowToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripMenuItem1, Me.CloseProjectToolStripMenuItem, Me.ToolStripMenuItem2, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator3, Me.ToolStripMenuItem8, Me.ToolStripMenuItem3, Me.PrintMenuItem, Me.PrintPreviewMenuItem, Me.ToolStripMenuItem5, Me.mnuRecentFiles, Me.MRUSeparator, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 6)
        '
        'CloseProjectToolStripMenuItem
        '
        Me.CloseProjectToolStripMenuItem.Enabled = False
        Me.CloseProjectToolStripMenuItem.Name = "CloseProjectToolStripMenuItem"
        Me.CloseProjectToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.CloseProjectToolStripMenuItem.Text = "Close Project"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Enabled = False
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Enabled = False
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(140, 6)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(143, 22)
        Me.ToolStripMenuItem8.Text = "Options"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(140, 6)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.Enabled = False
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintMenuItem.Text = "&Print"
        '
        'PrintPreviewMenuItem
        '
        Me.PrintPreviewMenuItem.Enabled = False
        Me.PrintPreviewMenuItem.Name = "PrintPreviewMenuItem"
        Me.PrintPreviewMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PrintPreviewMenuItem.Text = "Print Preview"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(140, 6)
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Size = New System.Drawing.Size(143, 22)
        Me.mnuRecentFiles.Text = "Recent Files"
        Me.mnuRecentFiles.Visible = False
        '
        'MRUSeparator
        '
        Me.MRUSeparator.Name = "MRUSeparator"
        Me.MRUSeparator.Size = New System.Drawing.Size(140, 6)
        Me.MRUSeparator.Visible = False
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'InputToolStripMenuItem
        '
        Me.InputToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JobInformationToolStripMenuItem, Me.ProjectSettingsToolStripMenuItem, Me.ToolStripMenuItem6, Me.PipePropertiesToolStripMenuItem, Me.AnalysisOptionsToolStripMenuItem, Me.LiveLoadsToolStripMenuItem, Me.ReinforcementToolStripMenuItem, Me.ToolStripSeparator6, Me.ThreeEdgeBearingToolStripMenuItem})
        Me.InputToolStripMenuItem.Name = "InputToolStripMenuItem"
        Me.InputToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.InputToolStripMenuItem.Text = "&Input"
        '
        'JobInformationToolStripMenuItem
        '
        Me.JobInformationToolStripMenuItem.Enabled = False
        Me.JobInformationToolStripMenuItem.Name = "JobInformationToolStripMenuItem"
        Me.JobInformationToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.JobInformationToolStripMenuItem.Text = "&Job Information"
        '
        'ProjectSettingsToolStripMenuItem
        '
        Me.ProjectSettingsToolStripMenuItem.Enabled = False
        Me.ProjectSettingsToolStripMenuItem.Name = "ProjectSettingsToolStripMenuItem"
        Me.ProjectSettingsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ProjectSettingsToolStripMenuItem.Text = "&Project Settings"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(256, 6)
        Me.ToolStripMenuItem6.Visible = False
        '
        'PipePropertiesToolStripMenuItem
        '
        Me.PipePropertiesToolStripMenuItem.Enabled = False
        Me.PipePropertiesToolStripMenuItem.Name = "PipePropertiesToolStripMenuItem"
        Me.PipePropertiesToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.PipePropertiesToolStripMenuItem.Text = "P&ipe Properties"
        '
        'AnalysisOptionsToolStripMenuItem
        '
        Me.AnalysisOptionsToolStripMenuItem.Enabled = False
        Me.AnalysisOptionsToolStripMenuItem.Name = "AnalysisOptionsToolStripMenuItem"
        Me.AnalysisOptionsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.AnalysisOptionsToolStripMenuItem.Text = "&Design Code and Install Conditions"
        '
        'LiveLoadsToolStripMenuItem
        '
        Me.LiveLoadsToolStripMenuItem.Enabled = False
        Me.LiveLoadsToolStripMenuItem.Name = "LiveLoadsToolStripMenuItem"
        Me.LiveLoadsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.LiveLoadsToolStripMenuItem.Text = "&Live Loads"
        '
        'ReinforcementToolStripMenuItem
        '
        Me.ReinforcementToolStripMenuItem.Enabled = False
        Me.ReinforcementToolStripMenuItem.Name = "ReinforcementToolStripMenuItem"
        Me.ReinforcementToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ReinforcementToolStripMenuItem.Text = "&Reinforcement"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(256, 6)
        '
        'ThreeEdgeBearingToolStripMenuItem
        '
        Me.ThreeEdgeBearingToolStripMenuItem.Enabled = False
        Me.ThreeEdgeBearingToolStripMenuItem.Name = "ThreeEdgeBearingToolStripMenuItem"
        Me.ThreeEdgeBearingToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.ThreeEdgeBearingToolStripMenuItem.Text = "&Three Edge Bearing"
        '
        'LibrariesToolStripMenuItem
        '
        Me.LibrariesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MaterialAndLoadFactorsToolStripMenuItem, Me.LoadDataAndParameterDefaultsToolStripMenuItem, Me.ReinforcingDefaultsToolStripMenuItem})
        Me.LibrariesToolStripMenuItem.Name = "LibrariesToolStripMenuItem"
        Me.LibrariesToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.LibrariesToolStripMenuItem.Text = "Parameters"
        '
        'MaterialAndLoadFactorsToolStripMenuItem
        '
        Me.MaterialAndLoadFactorsToolStripMenuItem.Name = "MaterialAndLoadFactorsToolStripMenuItem"
        Me.MaterialAndLoadFactorsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.MaterialAndLoadFactorsToolStripMenuItem.Text = "Material and Load Factor Defaults"
        '
        'LoadDataAndParameterDefaultsToolStripMenuItem
        '
        Me.LoadDataAndParameterDefaultsToolStripMenuItem.Name = "LoadDataAndParameterDefaultsToolStripMenuItem"
        Me.LoadDataAndParameterDefaultsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.LoadDataAndParameterDefaultsToolStripMenuItem.Text = "Load Data and Parameter Defaults"
        '
        'ReinforcingDefaultsToolStripMenuItem
        '
        Me.ReinforcingDefaultsToolStripMenuItem.Name = "ReinforcingDefaultsToolStripMenuItem"
        Me.ReinforcingDefaultsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ReinforcingDefaultsToolStripMenuItem.Text = "Reinforcing Defaults"
        '
        'WindowToolStripMenuItem
        '
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MainViewToolStripMenuItem, Me.TestReportToolStripMenuItem, Me.ResultsGraphsToolStripMenuItem, Me.DRenderingToolStripMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.WindowToolStripMenuItem.Text = "&Window"
        Me.WindowToolStripMenuItem.Visible = False
        '
        'MainViewToolStripMenuItem
        '
        Me.MainViewToolStripMenuItem.Name = "MainViewToolStripMenuItem"
        Me.MainViewToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.MainViewToolStripMenuItem.Text = "&1 Main View"
        '
        'TestReportToolStripMenuItem
        '
        Me.TestReportToolStripMenuItem.Name = "TestReportToolStripMenuItem"
        Me.TestReportToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TestReportToolStripMenuItem.Text = "&2 Test Report"
        '
        'ResultsGraphsToolStripMenuItem
        '
        Me.ResultsGraphsToolStripMenuItem.Name = "ResultsGraphsToolStripMenuItem"
        Me.ResultsGraphsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ResultsGraphsToolStripMenuItem.Text = "&3 Results Graphs"
        '
        'DRenderingToolStripMenuItem
        '
        Me.DRenderingToolStripMenuItem.Name = "DRenderingToolStripMenuItem"
        Me.DRenderingToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DRenderingToolStripMenuItem.Text = "&4 3D Rendering"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TopicsToolStripMenuItem, Me.UserManualToolStripMenuItem, Me.QCDocumentToolStripMenuItem, Me.ToolStripMenuItem7, Me.AboutPipeCarToolStripMenuItem, Me.LicensingToolStripMenuItem, Me.CheckForUpdateToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'TopicsToolStripMenuItem
        '
        Me.TopicsToolStripMenuItem.Name = "TopicsToolStripMenuItem"
        Me.TopicsToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.TopicsToolStripMenuItem.Text = "&Topics"
        '
        'UserManualToolStripMenuItem
        '
        Me.UserManualToolStripMenuItem.Name = "UserManualToolStripMenuItem"
        Me.UserManualToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.UserManualToolStripMenuItem.Text = "&User Manual"
        '
        'QCDocumentToolStripMenuItem
        '
        Me.QCDocumentToolStripMenuItem.Name = "QCDocumentToolStripMenuItem"
        Me.QCDocumentToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.QCDocumentToolStripMenuItem.Text = "&QC Document"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(176, 6)
        '
        'AboutPipeCarToolStripMenuItem
        '
        Me.AboutPipeCarToolStripMenuItem.Name = "AboutPipeCarToolStripMenuItem"
        Me.AboutPipeCarToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AboutPipeCarToolStripMenuItem.Text = "&About Renledex Pipe"
        '
        'LicensingToolStripMenuItem
        '
        Me.LicensingToolStripMenuItem.Name = "LicensingToolStripMenuItem"
        Me.LicensingToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.LicensingToolStripMenuItem.Text = "&Licensing"
        '
        'CheckForUpdateToolStripMenuItem
        '
        Me.CheckForUpdateToolStripMenuItem.Name = "CheckForUpdateToolStripMenuItem"
        Me.CheckForUpdateToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CheckForUpdateToolStripMenuItem.Text = "&Check For Update"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbNewProject, Me.tbOpenProject, Me.ToolStripSeparator1, Me.tbSaveProject, Me.tbPrintProject, Me.tbPrintPreview, Me.ToolStripSeparator2, Me.tbJobInformation, Me.tbProjectSettings, Me.tbPipeProps, Me.tbDesignConditions, Me.tbLiveLoads, Me.tbReinforcement, Me.ToolStripSeparator5, Me.tbThreeEdgeBearing, Me.ToolStripSeparator4, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tbNewProject
        '
        Me.tbNewProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbNewProject.Image = CType(resources.GetObject("tbNewProject.Image"), System.Drawing.Image)
        Me.tbNewProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbNewProject.Name = "tbNewProject"
        Me.tbNewProject.Size = New System.Drawing.Size(23, 22)
        Me.tbNewProject.ToolTipText = "Start a New Project"
        '
        'tbOpenProject
        '
        Me.tbOpenProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbOpenProject.Image = CType(resources.GetObject("tbOpenProject.Image"), System.Drawing.Image)
        Me.tbOpenProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbOpenProject.Name = "tbOpenProject"
        Me.tbOpenProject.Size = New System.Drawing.Size(23, 22)
        Me.tbOpenProject.Text = "ToolStripButton2"
        Me.tbOpenProject.ToolTipText = "Open a Project"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tbSaveProject
        '
        Me.tbSaveProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbSaveProject.Enabled = False
        Me.tbSaveProject.Image = CType(resources.GetObject("tbSaveProject.Image"), System.Drawing.Image)
        Me.tbSaveProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbSaveProject.Name = "tbSaveProject"
        Me.tbSaveProject.Size = New System.Drawing.Size(23, 22)
        Me.tbSaveProject.Text = "ToolStripButton3"
        Me.tbSaveProject.ToolTipText = "Save the Current Project"
        '
        'tbPrintProject
        '
        Me.tbPrintProject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrintProject.Enabled = False
        Me.tbPrintProject.Image = CType(resources.GetObject("tbPrintProject.Image"), System.Drawing.Image)
        Me.tbPrintProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrintProject.Name = "tbPrintProject"
        Me.tbPrintProject.Size = New System.Drawing.Size(23, 22)
        Me.tbPrintProject.Text = "ToolStripButton4"
        Me.tbPrintProject.ToolTipText = "Print the Current Project"
        '
        'tbPrintPreview
        '
        Me.tbPrintPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPrintPreview.Enabled = False
        Me.tbPrintPreview.Image = CType(resources.GetObject("tbPrintPreview.Image"), System.Drawing.Image)
        Me.tbPrintPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPrintPreview.Name = "tbPrintPreview"
        Me.tbPrintPreview.Size = New System.Drawing.Size(23, 22)
        Me.tbPrintPreview.Text = "ToolStripButton5"
        Me.tbPrintPreview.ToolTipText = "Preview the Report"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbJobInformation
        '
        Me.tbJobInformation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbJobInformation.Enabled = False
        Me.tbJobInformation.Image = CType(resources.GetObject("tbJobInformation.Image"), System.Drawing.Image)
        Me.tbJobInformation.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbJobInformation.Name = "tbJobInformation"
        Me.tbJobInformation.Size = New System.Drawing.Size(23, 22)
        Me.tbJobInformation.Text = "ToolStripButton6"
        Me.tbJobInformation.ToolTipText = "Job Information"
        '
        'tbProjectSettings
        '
        Me.tbProjectSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbProjectSettings.Enabled = False
        Me.tbProjectSettings.Image = CType(resources.GetObject("tbProjectSettings.Image"), System.Drawing.Image)
        Me.tbProjectSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbProjectSettings.Name = "tbProjectSettings"
        Me.tbProjectSettings.Size = New System.Drawing.Size(23, 22)
        Me.tbProjectSettings.Text = "Project Settings"
        '
        'tbPipeProps
        '
        Me.tbPipeProps.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbPipeProps.Enabled = False
        Me.tbPipeProps.Image = My.Resources.Resources.PropertyIcon_24
        Me.tbPipeProps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbPipeProps.Name = "tbPipeProps"
        Me.tbPipeProps.Size = New System.Drawing.Size(23, 22)
        Me.tbPipeProps.Text = "ToolStripButton1"
        Me.tbPipeProps.ToolTipText = "Pipe Properties"
        '
        'tbDesignConditions
        '
        Me.tbDesignConditions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbDesignConditions.Enabled = False
        Me.tbDesignConditions.Image = CType(resources.GetObject("tbDesignConditions.Image"), System.Drawing.Image)
        Me.tbDesignConditions.ImageTransparentColor = System.Drawing.Color.Black
        Me.tbDesignConditions.Name = "tbDesignConditions"
        Me.tbDesignConditions.Size = New System.Drawing.Size(23, 22)
        Me.tbDesignConditions.Text = "ToolStripButton2"
        Me.tbDesignConditions.ToolTipText = "Design Conditions and Install Conditions"
        '
        'tbLiveLoads
        '
        Me.tbLiveLoads.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbLiveLoads.Enabled = False
        Me.tbLiveLoads.Image = CType(resources.GetObject("tbLiveLoads.Image"), System.Drawing.Image)
        Me.tbLiveLoads.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbLiveLoads.Name = "tbLiveLoads"
        Me.tbLiveLoads.Size = New System.Drawing.Size(23, 22)
        Me.tbLiveLoads.Text = "ToolStripButton3"
        Me.tbLiveLoads.ToolTipText = "Live Loads"
        '
        'tbReinforcement
        '
        Me.tbReinforcement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbReinforcement.Enabled = False
        Me.tbReinforcement.Image = My.Resources.Resources.Assembly_6212_32
        Me.tbReinforcement.ImageTransparentColor = System.Drawing.Color.Black
        Me.tbReinforcement.Name = "tbReinforcement"
        Me.tbReinforcement.Size = New System.Drawing.Size(23, 22)
        Me.tbReinforcement.Text = "ToolStripButton4"
        Me.tbReinforcement.ToolTipText = "Reinforcement"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tbThreeEdgeBearing
        '
        Me.tbThreeEdgeBearing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbThreeEdgeBearing.Enabled = False
        Me.tbThreeEdgeBearing.Image = My.Resources.Resources._3EB
        Me.tbThreeEdgeBearing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbThreeEdgeBearing.Name = "tbThreeEdgeBearing"
        Me.tbThreeEdgeBearing.Size = New System.Drawing.Size(23, 22)
        Me.tbThreeEdgeBearing.Text = "Three Edge Bearing"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Help"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeReportTypeFaceToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(209, 26)
        '
        'ChangeReportTypeFaceToolStripMenuItem
        '
        Me.ChangeReportTypeFaceToolStripMenuItem.Name = "ChangeReportTypeFaceToolStripMenuItem"
        Me.ChangeReportTypeFaceToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ChangeReportTypeFaceToolStripMenuItem.Text = "Change Report Type Face"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.Silver
        Me.ToolTip1.ShowAlways = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslUnits, Me.tslCalcType, Me.tslDesignCode})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 536)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 25)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tslUnits
        '
        Me.tslUnits.AutoSize = False
        Me.tslUnits.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslUnits.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslUnits.Name = "tslUnits"
        Me.tslUnits.Size = New System.Drawing.Size(130, 20)
        Me.tslUnits.Text = "Units"
        '
        'tslCalcType
        '
        Me.tslCalcType.AutoSize = False
        Me.tslCalcType.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslCalcType.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslCalcType.Name = "tslCalcType"
        Me.tslCalcType.Size = New System.Drawing.Size(150, 20)
        Me.tslCalcType.Text = "Calculation Type"
        '
        'tslDesignCode
        '
        Me.tslDesignCode.AutoSize = False
        Me.tslDesignCode.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tslDesignCode.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenInner
        Me.tslDesignCode.Name = "tslDesignCode"
        Me.tslDesignCode.Size = New System.Drawing.Size(130, 20)
        Me.tslDesignCode.Text = "Design Code"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tcWork)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 49)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 487)
        Me.Panel1.TabIndex = 4
        '
        'tcWork
        '
        Me.tcWork.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tcWork.Controls.Add(Me.tpTextReport)
        Me.tcWork.Controls.Add(Me.tp3DRendering)
        Me.tcWork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcWork.Location = New System.Drawing.Point(0, 0)
        Me.tcWork.Margin = New System.Windows.Forms.Padding(5)
        Me.tcWork.Name = "tcWork"
        Me.tcWork.SelectedIndex = 0
        Me.tcWork.Size = New System.Drawing.Size(784, 487)
        Me.tcWork.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tcWork.TabIndex = 3
        '
        'tpTextReport
        '
        Me.tpTextReport.Controls.Add(Me.rtfView)
        Me.tpTextReport.Location = New System.Drawing.Point(4, 25)
        Me.tpTextReport.Name = "tpTextReport"
        Me.tpTextReport.Padding = New System.Windows.Forms.Padding(3)
        Me.tpTextReport.Size = New System.Drawing.Size(776, 458)
        Me.tpTextReport.TabIndex = 1
        Me.tpTextReport.Text = "Text Report"
        Me.tpTextReport.UseVisualStyleBackColor = True
        '
        'rtfView
        '
        Me.rtfView.ContextMenuStrip = Me.ContextMenuStrip1
        Me.rtfView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfView.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfView.Location = New System.Drawing.Point(3, 3)
        Me.rtfView.Multiline = True
        Me.rtfView.Name = "rtfView"
        Me.rtfView.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.rtfView.ShortcutsEnabled = False
        Me.rtfView.Size = New System.Drawing.Size(770, 452)
        Me.rtfView.TabIndex = 0
        '
        'tp3DRendering
        '
        Me.tp3DRendering.Controls.Add(Me.es3DRendering)
        Me.tp3DRendering.Location = New System.Drawing.Point(4, 25)
        Me.tp3DRendering.Name = "tp3DRendering"
        Me.tp3DRendering.Size = New System.Drawing.Size(776, 458)
        Me.tp3DRendering.TabIndex = 2
        Me.tp3DRendering.Text = "3D Rendering"
        Me.tp3DRendering.UseVisualStyleBackColor = True
        '
        'es3DRendering
        '
        Me.es3DRendering.Cursor = System.Windows.Forms.Cursors.Default
        Me.es3DRendering.Dock = System.Windows.Forms.DockStyle.Fill
        Me.es3DRendering.Location = New System.Drawing.Point(0, 0)
        Me.es3DRendering.Name = "es3DRendering"
        Me.es3DRendering.Rendered = DisplayModeSettingsRendered4
        Me.es3DRendering.Size = New System.Drawing.Size(776, 458)
        Me.es3DRendering.TabIndex = 0
        Me.es3DRendering.Text = "ViewportLayout1"
        Me.es3DRendering.Viewports.Add(Viewport14)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Renledex Pipecar"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.tcWork.ResumeLayout(False)
        Me.tpTextReport.ResumeLayout(False)
        Me.tpTextReport.PerformLayout()
        Me.tp3DRendering.ResumeLayout(False)
        CType(Me.es3DRendering, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
