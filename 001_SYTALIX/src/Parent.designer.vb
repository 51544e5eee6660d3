Partial Class Parent
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Parent))
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Opendes0ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportDesignDataToRevitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetupMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PLPostManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DisclaimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolbarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemMain = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemView = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDraw = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemAction = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileVlMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TileHorizontallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinimizeAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MaxmizeAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReactionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LegendMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsmMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SlabMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SlabRFTMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeamMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeamRFTMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowHidePasms = New System.Windows.Forms.ToolStripMenuItem
        Me.actioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManageMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PathsManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectCaseMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AssembliesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PLCTRLMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeamsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DesignCodesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DesignSlabsManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DesignBeamsManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeflectionStripsManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PunchingCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DetailingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartDetailingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.SummaryStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.PointsStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.NodesStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ElementsStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.IntPtsStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.CellsStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ColumnsStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.SurfacesStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.AddIntPtsStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.CaseStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.CurrentEnvLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.EnvStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.SpringStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusProgressBar = New System.Windows.Forms.ToolStripProgressBar
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuMain = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuView = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuDraw = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuAction = New System.Windows.Forms.ToolStripMenuItem
        Me.DrawToolsold = New System.Windows.Forms.ToolStrip
        Me.DrawIntPtsButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPanel2 = New System.Windows.Forms.ToolStripPanel
        Me.ToolStripPanel3 = New System.Windows.Forms.ToolStripPanel
        Me.ToolStripPanel4 = New System.Windows.Forms.ToolStripPanel
        Me.myPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.myPrintDialog = New System.Windows.Forms.PrintDialog
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.ViewTools = New System.Windows.Forms.ToolStrip
        Me.RefreshButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.GridButton = New System.Windows.Forms.ToolStripButton
        Me.AxesButton = New System.Windows.Forms.ToolStripButton
        Me.NodesButton = New System.Windows.Forms.ToolStripButton
        Me.PointsButton = New System.Windows.Forms.ToolStripButton
        Me.ElementsButton = New System.Windows.Forms.ToolStripButton
        Me.ColumnsButton = New System.Windows.Forms.ToolStripButton
        Me.CellsButton = New System.Windows.Forms.ToolStripButton
        Me.InternalPointsButton = New System.Windows.Forms.ToolStripButton
        Me.AdditionalInternalPointsButton = New System.Windows.Forms.ToolStripButton
        Me.NodesNosButton = New System.Windows.Forms.ToolStripButton
        Me.PointsNosButton = New System.Windows.Forms.ToolStripButton
        Me.ElementsNosButton = New System.Windows.Forms.ToolStripButton
        Me.IntPtsNosButton = New System.Windows.Forms.ToolStripButton
        Me.AddIntPtsNosButton = New System.Windows.Forms.ToolStripButton
        Me.ElementsDirButton = New System.Windows.Forms.ToolStripButton
        Me.ElementsNorButton = New System.Windows.Forms.ToolStripButton
        Me.BCButton = New System.Windows.Forms.ToolStripButton
        Me.CellsInfoButton = New System.Windows.Forms.ToolStripButton
        Me.BCLegendButton = New System.Windows.Forms.ToolStripButton
        Me.ColumnsInfoButton = New System.Windows.Forms.ToolStripButton
        Me.ReactionButton = New System.Windows.Forms.ToolStripButton
        Me.AsmButton = New System.Windows.Forms.ToolStripButton
        Me.Legend = New System.Windows.Forms.ToolStripButton
        Me.SlabsShowButton = New System.Windows.Forms.ToolStripButton
        Me.SlabRFT = New System.Windows.Forms.ToolStripButton
        Me.BeamsShowButton = New System.Windows.Forms.ToolStripButton
        Me.BeamRFT = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.PreprocessorTools = New System.Windows.Forms.ToolStrip
        Me.InputTablesButton = New System.Windows.Forms.ToolStripButton
        Me.CheckButton = New System.Windows.Forms.ToolStripButton
        Me.MainTools = New System.Windows.Forms.ToolStrip
        Me.ImportButton = New System.Windows.Forms.ToolStripButton
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenDes = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintPreviewButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPanel1 = New System.Windows.Forms.ToolStripPanel
        Me.ActionTools = New System.Windows.Forms.ToolStrip
        Me.ManageButton = New System.Windows.Forms.ToolStripButton
        Me.CaseButton = New System.Windows.Forms.ToolStripButton
        Me.BeamsButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.DesignCodeButton = New System.Windows.Forms.ToolStripButton
        Me.DesignSlabButton = New System.Windows.Forms.ToolStripButton
        Me.DesigBeamsButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.DeflectionStripsButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.DesignToolbar = New System.Windows.Forms.ToolStrip
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.DrawToolsold.SuspendLayout()
        Me.ViewTools.SuspendLayout()
        Me.PreprocessorTools.SuspendLayout()
        Me.MainTools.SuspendLayout()
        Me.ActionTools.SuspendLayout()
        Me.DesignToolbar.SuspendLayout()
        Me.SuspendLayout()
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "sytalix"
        Me.SaveFileDialog.Filter = "Design results (*.des0)|*.des0"
        Me.SaveFileDialog.Title = "Save Design results file"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "sytalix"
        Me.OpenFileDialog.Filter = "Results (*.res)|*.res"
        Me.OpenFileDialog.Title = "Open Results file"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "sytalix"
        Me.OpenFileDialog2.Filter = "Design results (*.des0)|*.des0"
        Me.OpenFileDialog2.Title = "Open Design results file"
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.MaximumSize = New System.Drawing.Size(100, 100)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(100, 100)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.Size = New System.Drawing.Size(728, 417)
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripMenuItem, Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.Opendes0ToolStripMenuItem, Me.toolStripSeparator, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.toolStripSeparator1, Me.ExportDesignDataToRevitToolStripMenuItem, Me.ToolStripSeparator3, Me.PageSetupMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.toolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ImportToolStripMenuItem.Text = "&Import LC"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.NewToolStripMenuItem.Text = "&New"
        Me.NewToolStripMenuItem.Visible = False
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.OpenToolStripMenuItem.Text = "&Open (.res)"
        '
        'Opendes0ToolStripMenuItem
        '
        Me.Opendes0ToolStripMenuItem.Name = "Opendes0ToolStripMenuItem"
        Me.Opendes0ToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.Opendes0ToolStripMenuItem.Text = "Open (.des0)"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(172, 6)
        Me.toolStripSeparator.Visible = False
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.SaveToolStripMenuItem.Text = "&Save "
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save &As"
        Me.SaveAsToolStripMenuItem.Visible = False
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(172, 6)
        '
        'ExportDesignDataToRevitToolStripMenuItem
        '
        Me.ExportDesignDataToRevitToolStripMenuItem.Name = "ExportDesignDataToRevitToolStripMenuItem"
        Me.ExportDesignDataToRevitToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ExportDesignDataToRevitToolStripMenuItem.Text = "Export design data"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(172, 6)
        '
        'PageSetupMenuItem
        '
        Me.PageSetupMenuItem.Name = "PageSetupMenuItem"
        Me.PageSetupMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.PageSetupMenuItem.Text = "Pa&ge Setup"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'toolStripSeparator2
        '
        Me.toolStripSeparator2.Name = "toolStripSeparator2"
        Me.toolStripSeparator2.Size = New System.Drawing.Size(172, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.PLPostManualToolStripMenuItem, Me.DisclaimerToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(166, 22)
        Me.ToolStripMenuItem1.Text = "First read manual"
        '
        'PLPostManualToolStripMenuItem
        '
        Me.PLPostManualToolStripMenuItem.Name = "PLPostManualToolStripMenuItem"
        Me.PLPostManualToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.PLPostManualToolStripMenuItem.Text = "PLDesign manual"
        '
        'DisclaimerToolStripMenuItem
        '
        Me.DisclaimerToolStripMenuItem.Name = "DisclaimerToolStripMenuItem"
        Me.DisclaimerToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DisclaimerToolStripMenuItem.Text = "Disclaimer"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.AboutToolStripMenuItem.Text = "&About..."
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.actioneToolStripMenuItem, Me.DesignToolStripMenuItem, Me.DetailingToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1276, 24)
        Me.MenuStrip.TabIndex = 1
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolbarsToolStripMenuItem, Me.WindowsMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ReactionsMenuItem, Me.LegendMenuItem, Me.AsmMenuItem, Me.SlabMenuItem, Me.SlabRFTMenuItem, Me.BeamMenuItem, Me.BeamRFTMenuItem, Me.ShowHidePasms})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ToolbarsToolStripMenuItem
        '
        Me.ToolbarsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemMain, Me.ToolStripMenuItemView, Me.ToolStripMenuItemDraw, Me.ToolStripMenuItemAction})
        Me.ToolbarsToolStripMenuItem.Name = "ToolbarsToolStripMenuItem"
        Me.ToolbarsToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ToolbarsToolStripMenuItem.Text = "&Toolbar"
        '
        'ToolStripMenuItemMain
        '
        Me.ToolStripMenuItemMain.Checked = True
        Me.ToolStripMenuItemMain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItemMain.Name = "ToolStripMenuItemMain"
        Me.ToolStripMenuItemMain.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItemMain.Text = "Main"
        '
        'ToolStripMenuItemView
        '
        Me.ToolStripMenuItemView.Checked = True
        Me.ToolStripMenuItemView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItemView.Name = "ToolStripMenuItemView"
        Me.ToolStripMenuItemView.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItemView.Text = "View"
        '
        'ToolStripMenuItemDraw
        '
        Me.ToolStripMenuItemDraw.Checked = True
        Me.ToolStripMenuItemDraw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItemDraw.Name = "ToolStripMenuItemDraw"
        Me.ToolStripMenuItemDraw.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItemDraw.Text = "Draw"
        '
        'ToolStripMenuItemAction
        '
        Me.ToolStripMenuItemAction.Checked = True
        Me.ToolStripMenuItemAction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItemAction.Name = "ToolStripMenuItemAction"
        Me.ToolStripMenuItemAction.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItemAction.Text = "Action"
        '
        'WindowsMenuItem
        '
        Me.WindowsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TileVlMenuItem, Me.TileHorizontallyToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.MinimizeAllToolStripMenuItem, Me.MaxmizeAllToolStripMenuItem})
        Me.WindowsMenuItem.Name = "WindowsMenuItem"
        Me.WindowsMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.WindowsMenuItem.Text = "&Windows"
        '
        'TileVlMenuItem
        '
        Me.TileVlMenuItem.Name = "TileVlMenuItem"
        Me.TileVlMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.TileVlMenuItem.Text = "Tile &Vertically"
        '
        'TileHorizontallyToolStripMenuItem
        '
        Me.TileHorizontallyToolStripMenuItem.Name = "TileHorizontallyToolStripMenuItem"
        Me.TileHorizontallyToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.TileHorizontallyToolStripMenuItem.Text = "Tile &Horizontally"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'MinimizeAllToolStripMenuItem
        '
        Me.MinimizeAllToolStripMenuItem.Name = "MinimizeAllToolStripMenuItem"
        Me.MinimizeAllToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.MinimizeAllToolStripMenuItem.Text = "Mi&nimize All"
        '
        'MaxmizeAllToolStripMenuItem
        '
        Me.MaxmizeAllToolStripMenuItem.Name = "MaxmizeAllToolStripMenuItem"
        Me.MaxmizeAllToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.MaxmizeAllToolStripMenuItem.Text = "Ma&xmize All"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(271, 22)
        Me.ToolStripMenuItem3.Text = "&View Options"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(271, 22)
        Me.ToolStripMenuItem4.Text = "&Fonts"
        '
        'ReactionsMenuItem
        '
        Me.ReactionsMenuItem.Name = "ReactionsMenuItem"
        Me.ReactionsMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ReactionsMenuItem.Text = "Show/Hide Reactions"
        '
        'LegendMenuItem
        '
        Me.LegendMenuItem.Name = "LegendMenuItem"
        Me.LegendMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.LegendMenuItem.Text = "Show/Hide Legend"
        '
        'AsmMenuItem
        '
        Me.AsmMenuItem.Name = "AsmMenuItem"
        Me.AsmMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.AsmMenuItem.Text = "Show/Hide Assemblies"
        '
        'SlabMenuItem
        '
        Me.SlabMenuItem.Name = "SlabMenuItem"
        Me.SlabMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.SlabMenuItem.Text = "Show/Hide Slabs"
        '
        'SlabRFTMenuItem
        '
        Me.SlabRFTMenuItem.Name = "SlabRFTMenuItem"
        Me.SlabRFTMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.SlabRFTMenuItem.Text = "Show/Hide Slabs RFT"
        '
        'BeamMenuItem
        '
        Me.BeamMenuItem.Name = "BeamMenuItem"
        Me.BeamMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.BeamMenuItem.Text = "Show/Hide Beams"
        '
        'BeamRFTMenuItem
        '
        Me.BeamRFTMenuItem.Name = "BeamRFTMenuItem"
        Me.BeamRFTMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.BeamRFTMenuItem.Text = "Show/Hide Beams RFT"
        '
        'ShowHidePasms
        '
        Me.ShowHidePasms.Name = "ShowHidePasms"
        Me.ShowHidePasms.Size = New System.Drawing.Size(271, 22)
        Me.ShowHidePasms.Text = "Show/Hide Punching critical sections"
        '
        'actioneToolStripMenuItem
        '
        Me.actioneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManageMenuItem, Me.PathsManagerToolStripMenuItem, Me.SelectCaseMenuItem, Me.AssembliesMenuItem, Me.PLCTRLMenuItem, Me.BeamsMenuItem})
        Me.actioneToolStripMenuItem.Name = "actioneToolStripMenuItem"
        Me.actioneToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.actioneToolStripMenuItem.Text = "&Action"
        '
        'ManageMenuItem
        '
        Me.ManageMenuItem.Name = "ManageMenuItem"
        Me.ManageMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.ManageMenuItem.Text = "Results Manager"
        '
        'PathsManagerToolStripMenuItem
        '
        Me.PathsManagerToolStripMenuItem.Name = "PathsManagerToolStripMenuItem"
        Me.PathsManagerToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.PathsManagerToolStripMenuItem.Text = "Paths Manager"
        '
        'SelectCaseMenuItem
        '
        Me.SelectCaseMenuItem.Name = "SelectCaseMenuItem"
        Me.SelectCaseMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SelectCaseMenuItem.Text = "Select Case"
        '
        'AssembliesMenuItem
        '
        Me.AssembliesMenuItem.Name = "AssembliesMenuItem"
        Me.AssembliesMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AssembliesMenuItem.Text = "Assemblies"
        '
        'PLCTRLMenuItem
        '
        Me.PLCTRLMenuItem.Name = "PLCTRLMenuItem"
        Me.PLCTRLMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.PLCTRLMenuItem.Text = "PL Controls"
        '
        'BeamsMenuItem
        '
        Me.BeamsMenuItem.Name = "BeamsMenuItem"
        Me.BeamsMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.BeamsMenuItem.Text = "Beams"
        '
        'DesignToolStripMenuItem
        '
        Me.DesignToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesignCodesToolStripMenuItem, Me.DesignSlabsManagerToolStripMenuItem, Me.DesignBeamsManagerToolStripMenuItem, Me.DeflectionStripsManagerToolStripMenuItem, Me.PunchingCheckToolStripMenuItem})
        Me.DesignToolStripMenuItem.Name = "DesignToolStripMenuItem"
        Me.DesignToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.DesignToolStripMenuItem.Text = "&Design"
        '
        'DesignCodesToolStripMenuItem
        '
        Me.DesignCodesToolStripMenuItem.Name = "DesignCodesToolStripMenuItem"
        Me.DesignCodesToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DesignCodesToolStripMenuItem.Text = "Define model details"
        '
        'DesignSlabsManagerToolStripMenuItem
        '
        Me.DesignSlabsManagerToolStripMenuItem.Name = "DesignSlabsManagerToolStripMenuItem"
        Me.DesignSlabsManagerToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DesignSlabsManagerToolStripMenuItem.Text = "Design Slabs Manager"
        '
        'DesignBeamsManagerToolStripMenuItem
        '
        Me.DesignBeamsManagerToolStripMenuItem.Name = "DesignBeamsManagerToolStripMenuItem"
        Me.DesignBeamsManagerToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DesignBeamsManagerToolStripMenuItem.Text = "Design Beams Manager"
        '
        'DeflectionStripsManagerToolStripMenuItem
        '
        Me.DeflectionStripsManagerToolStripMenuItem.Name = "DeflectionStripsManagerToolStripMenuItem"
        Me.DeflectionStripsManagerToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.DeflectionStripsManagerToolStripMenuItem.Text = "Deflection Strips Manager"
        '
        'PunchingCheckToolStripMenuItem
        '
        Me.PunchingCheckToolStripMenuItem.Name = "PunchingCheckToolStripMenuItem"
        Me.PunchingCheckToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.PunchingCheckToolStripMenuItem.Text = "Punching check"
        '
        'DetailingToolStripMenuItem
        '
        Me.DetailingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartDetailingToolStripMenuItem})
        Me.DetailingToolStripMenuItem.Name = "DetailingToolStripMenuItem"
        Me.DetailingToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.DetailingToolStripMenuItem.Text = "D&etailing"
        '
        'StartDetailingToolStripMenuItem
        '
        Me.StartDetailingToolStripMenuItem.Name = "StartDetailingToolStripMenuItem"
        Me.StartDetailingToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.StartDetailingToolStripMenuItem.Text = "Start detailing"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SummaryStatusLabel, Me.PointsStatusLabel, Me.NodesStatusLabel, Me.ElementsStatusLabel, Me.IntPtsStatusLabel, Me.CellsStatusLabel, Me.ColumnsStatusLabel, Me.SurfacesStatusLabel, Me.ToolStripStatusLabel1, Me.AddIntPtsStatusLabel, Me.CaseStatusLabel, Me.CurrentEnvLabel, Me.EnvStatusLabel, Me.SpringStatusLabel, Me.StatusProgressBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 395)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1276, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SummaryStatusLabel
        '
        Me.SummaryStatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SummaryStatusLabel.Name = "SummaryStatusLabel"
        Me.SummaryStatusLabel.Size = New System.Drawing.Size(102, 19)
        Me.SummaryStatusLabel.Text = " Model Summary"
        Me.SummaryStatusLabel.Visible = False
        '
        'PointsStatusLabel
        '
        Me.PointsStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.PointsStatusLabel.DoubleClickEnabled = True
        Me.PointsStatusLabel.Name = "PointsStatusLabel"
        Me.PointsStatusLabel.Size = New System.Drawing.Size(53, 19)
        Me.PointsStatusLabel.Text = "0 Points"
        Me.PointsStatusLabel.Visible = False
        '
        'NodesStatusLabel
        '
        Me.NodesStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.NodesStatusLabel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NodesStatusLabel.DoubleClickEnabled = True
        Me.NodesStatusLabel.Name = "NodesStatusLabel"
        Me.NodesStatusLabel.Size = New System.Drawing.Size(54, 19)
        Me.NodesStatusLabel.Text = "0 Nodes"
        Me.NodesStatusLabel.ToolTipText = "Number of Nodes"
        Me.NodesStatusLabel.Visible = False
        '
        'ElementsStatusLabel
        '
        Me.ElementsStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ElementsStatusLabel.DoubleClickEnabled = True
        Me.ElementsStatusLabel.Name = "ElementsStatusLabel"
        Me.ElementsStatusLabel.Size = New System.Drawing.Size(68, 19)
        Me.ElementsStatusLabel.Text = "0 Elements"
        Me.ElementsStatusLabel.Visible = False
        '
        'IntPtsStatusLabel
        '
        Me.IntPtsStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.IntPtsStatusLabel.DoubleClickEnabled = True
        Me.IntPtsStatusLabel.Name = "IntPtsStatusLabel"
        Me.IntPtsStatusLabel.Size = New System.Drawing.Size(96, 19)
        Me.IntPtsStatusLabel.Text = "0 Internal Points"
        Me.IntPtsStatusLabel.Visible = False
        '
        'CellsStatusLabel
        '
        Me.CellsStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.CellsStatusLabel.DoubleClickEnabled = True
        Me.CellsStatusLabel.Name = "CellsStatusLabel"
        Me.CellsStatusLabel.Size = New System.Drawing.Size(45, 19)
        Me.CellsStatusLabel.Text = "0 Cells"
        Me.CellsStatusLabel.Visible = False
        '
        'ColumnsStatusLabel
        '
        Me.ColumnsStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ColumnsStatusLabel.DoubleClickEnabled = True
        Me.ColumnsStatusLabel.Name = "ColumnsStatusLabel"
        Me.ColumnsStatusLabel.Size = New System.Drawing.Size(68, 19)
        Me.ColumnsStatusLabel.Text = "0 Columns"
        Me.ColumnsStatusLabel.Visible = False
        '
        'SurfacesStatusLabel
        '
        Me.SurfacesStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.SurfacesStatusLabel.DoubleClickEnabled = True
        Me.SurfacesStatusLabel.Name = "SurfacesStatusLabel"
        Me.SurfacesStatusLabel.Size = New System.Drawing.Size(135, 19)
        Me.SurfacesStatusLabel.Text = "0 Surfaces (0 Openings)"
        Me.SurfacesStatusLabel.Visible = False
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.DoubleClickEnabled = True
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(113, 17)
        Me.ToolStripStatusLabel1.Text = "Current Load Case:"
        '
        'AddIntPtsStatusLabel
        '
        Me.AddIntPtsStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.AddIntPtsStatusLabel.DoubleClickEnabled = True
        Me.AddIntPtsStatusLabel.Name = "AddIntPtsStatusLabel"
        Me.AddIntPtsStatusLabel.Size = New System.Drawing.Size(124, 19)
        Me.AddIntPtsStatusLabel.Text = "0 Add. Internal Points"
        Me.AddIntPtsStatusLabel.Visible = False
        '
        'CaseStatusLabel
        '
        Me.CaseStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.CaseStatusLabel.DoubleClickEnabled = True
        Me.CaseStatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaseStatusLabel.Name = "CaseStatusLabel"
        Me.CaseStatusLabel.Size = New System.Drawing.Size(74, 17)
        Me.CaseStatusLabel.Text = "Loadcase 1"
        '
        'CurrentEnvLabel
        '
        Me.CurrentEnvLabel.DoubleClickEnabled = True
        Me.CurrentEnvLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentEnvLabel.Name = "CurrentEnvLabel"
        Me.CurrentEnvLabel.Size = New System.Drawing.Size(137, 17)
        Me.CurrentEnvLabel.Text = "Current Load Envelope:"
        '
        'EnvStatusLabel
        '
        Me.EnvStatusLabel.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.EnvStatusLabel.DoubleClickEnabled = True
        Me.EnvStatusLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnvStatusLabel.Name = "EnvStatusLabel"
        Me.EnvStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.EnvStatusLabel.Text = "None"
        '
        'SpringStatusLabel
        '
        Me.SpringStatusLabel.Name = "SpringStatusLabel"
        Me.SpringStatusLabel.Size = New System.Drawing.Size(898, 17)
        Me.SpringStatusLabel.Spring = True
        '
        'StatusProgressBar
        '
        Me.StatusProgressBar.Name = "StatusProgressBar"
        Me.StatusProgressBar.Size = New System.Drawing.Size(100, 18)
        Me.StatusProgressBar.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuMain, Me.ToolStripMenuView, Me.ToolStripMenuDraw, Me.ToolStripMenuAction})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(132, 92)
        '
        'ToolStripMenuMain
        '
        Me.ToolStripMenuMain.Checked = True
        Me.ToolStripMenuMain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuMain.Name = "ToolStripMenuMain"
        Me.ToolStripMenuMain.Size = New System.Drawing.Size(131, 22)
        Me.ToolStripMenuMain.Text = "Main Tools"
        '
        'ToolStripMenuView
        '
        Me.ToolStripMenuView.Checked = True
        Me.ToolStripMenuView.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuView.Name = "ToolStripMenuView"
        Me.ToolStripMenuView.Size = New System.Drawing.Size(131, 22)
        Me.ToolStripMenuView.Text = "View Tools"
        '
        'ToolStripMenuDraw
        '
        Me.ToolStripMenuDraw.Checked = True
        Me.ToolStripMenuDraw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuDraw.Name = "ToolStripMenuDraw"
        Me.ToolStripMenuDraw.Size = New System.Drawing.Size(131, 22)
        Me.ToolStripMenuDraw.Text = "Draw"
        '
        'ToolStripMenuAction
        '
        Me.ToolStripMenuAction.Checked = True
        Me.ToolStripMenuAction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuAction.Name = "ToolStripMenuAction"
        Me.ToolStripMenuAction.Size = New System.Drawing.Size(131, 22)
        Me.ToolStripMenuAction.Text = "Action"
        '
        'DrawToolsold
        '
        Me.DrawToolsold.Dock = System.Windows.Forms.DockStyle.None
        Me.DrawToolsold.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrawIntPtsButton})
        Me.DrawToolsold.Location = New System.Drawing.Point(648, 86)
        Me.DrawToolsold.Name = "DrawToolsold"
        Me.DrawToolsold.Size = New System.Drawing.Size(35, 25)
        Me.DrawToolsold.TabIndex = 3
        Me.DrawToolsold.Visible = False
        '
        'DrawIntPtsButton
        '
        Me.DrawIntPtsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.DrawIntPtsButton.Image = CType(resources.GetObject("DrawIntPtsButton.Image"), System.Drawing.Image)
        Me.DrawIntPtsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DrawIntPtsButton.Name = "DrawIntPtsButton"
        Me.DrawIntPtsButton.Size = New System.Drawing.Size(23, 22)
        Me.DrawIntPtsButton.Text = "Add Internal Points"
        '
        'ToolStripPanel2
        '
        Me.ToolStripPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.ToolStripPanel2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripPanel2.Name = "ToolStripPanel2"
        Me.ToolStripPanel2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.ToolStripPanel2.RowMargin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ToolStripPanel2.Size = New System.Drawing.Size(0, 371)
        '
        'ToolStripPanel3
        '
        Me.ToolStripPanel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripPanel3.Location = New System.Drawing.Point(0, 395)
        Me.ToolStripPanel3.Name = "ToolStripPanel3"
        Me.ToolStripPanel3.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.ToolStripPanel3.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ToolStripPanel3.Size = New System.Drawing.Size(1276, 0)
        '
        'ToolStripPanel4
        '
        Me.ToolStripPanel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStripPanel4.Location = New System.Drawing.Point(1276, 24)
        Me.ToolStripPanel4.Name = "ToolStripPanel4"
        Me.ToolStripPanel4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.ToolStripPanel4.RowMargin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.ToolStripPanel4.Size = New System.Drawing.Size(0, 371)
        '
        'myPrintDialog
        '
        Me.myPrintDialog.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'ViewTools
        '
        Me.ViewTools.Dock = System.Windows.Forms.DockStyle.None
        Me.ViewTools.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ViewTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshButton, Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4, Me.GridButton, Me.AxesButton, Me.NodesButton, Me.PointsButton, Me.ElementsButton, Me.ColumnsButton, Me.CellsButton, Me.InternalPointsButton, Me.AdditionalInternalPointsButton, Me.NodesNosButton, Me.PointsNosButton, Me.ElementsNosButton, Me.IntPtsNosButton, Me.AddIntPtsNosButton, Me.ElementsDirButton, Me.ElementsNorButton, Me.BCButton, Me.CellsInfoButton, Me.BCLegendButton, Me.ColumnsInfoButton, Me.ReactionButton, Me.AsmButton, Me.Legend, Me.SlabsShowButton, Me.SlabRFT, Me.BeamsShowButton, Me.BeamRFT, Me.ToolStripButton7})
        Me.ViewTools.Location = New System.Drawing.Point(0, 35)
        Me.ViewTools.Name = "ViewTools"
        Me.ViewTools.Size = New System.Drawing.Size(1037, 25)
        Me.ViewTools.TabIndex = 1
        '
        'RefreshButton
        '
        Me.RefreshButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.RefreshButton.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RefreshButton.Image = CType(resources.GetObject("RefreshButton.Image"), System.Drawing.Image)
        Me.RefreshButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(32, 22)
        Me.RefreshButton.Text = "Re"
        Me.RefreshButton.ToolTipText = "Refresh"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Zoom extents"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Zoom window"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Pan"
        '
        'GridButton
        '
        Me.GridButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GridButton.Image = CType(resources.GetObject("GridButton.Image"), System.Drawing.Image)
        Me.GridButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GridButton.Name = "GridButton"
        Me.GridButton.Size = New System.Drawing.Size(23, 22)
        Me.GridButton.Text = "Show/Hide Grid"
        '
        'AxesButton
        '
        Me.AxesButton.Checked = True
        Me.AxesButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AxesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AxesButton.Image = CType(resources.GetObject("AxesButton.Image"), System.Drawing.Image)
        Me.AxesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AxesButton.Name = "AxesButton"
        Me.AxesButton.Size = New System.Drawing.Size(23, 22)
        Me.AxesButton.Text = "Show/Hide Axes"
        '
        'NodesButton
        '
        Me.NodesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NodesButton.Image = CType(resources.GetObject("NodesButton.Image"), System.Drawing.Image)
        Me.NodesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NodesButton.Name = "NodesButton"
        Me.NodesButton.Size = New System.Drawing.Size(23, 22)
        Me.NodesButton.Text = "Show/Hide Nodes"
        '
        'PointsButton
        '
        Me.PointsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PointsButton.Image = CType(resources.GetObject("PointsButton.Image"), System.Drawing.Image)
        Me.PointsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PointsButton.Name = "PointsButton"
        Me.PointsButton.Size = New System.Drawing.Size(23, 22)
        Me.PointsButton.Text = "Show/Hide Points"
        '
        'ElementsButton
        '
        Me.ElementsButton.Checked = True
        Me.ElementsButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ElementsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ElementsButton.Image = CType(resources.GetObject("ElementsButton.Image"), System.Drawing.Image)
        Me.ElementsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ElementsButton.Name = "ElementsButton"
        Me.ElementsButton.Size = New System.Drawing.Size(23, 22)
        Me.ElementsButton.Text = "Show/Hide Elements"
        '
        'ColumnsButton
        '
        Me.ColumnsButton.Checked = True
        Me.ColumnsButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ColumnsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ColumnsButton.Image = CType(resources.GetObject("ColumnsButton.Image"), System.Drawing.Image)
        Me.ColumnsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ColumnsButton.Name = "ColumnsButton"
        Me.ColumnsButton.Size = New System.Drawing.Size(23, 22)
        Me.ColumnsButton.Text = "Show/Hide Columns"
        '
        'CellsButton
        '
        Me.CellsButton.Checked = True
        Me.CellsButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CellsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CellsButton.Image = CType(resources.GetObject("CellsButton.Image"), System.Drawing.Image)
        Me.CellsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CellsButton.Name = "CellsButton"
        Me.CellsButton.Size = New System.Drawing.Size(23, 22)
        Me.CellsButton.Text = "Show/Hide Cells"
        '
        'InternalPointsButton
        '
        Me.InternalPointsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.InternalPointsButton.Image = CType(resources.GetObject("InternalPointsButton.Image"), System.Drawing.Image)
        Me.InternalPointsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InternalPointsButton.Name = "InternalPointsButton"
        Me.InternalPointsButton.Size = New System.Drawing.Size(23, 22)
        Me.InternalPointsButton.Text = "Show/Hide Internal Points"
        Me.InternalPointsButton.Visible = False
        '
        'AdditionalInternalPointsButton
        '
        Me.AdditionalInternalPointsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AdditionalInternalPointsButton.Image = CType(resources.GetObject("AdditionalInternalPointsButton.Image"), System.Drawing.Image)
        Me.AdditionalInternalPointsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AdditionalInternalPointsButton.Name = "AdditionalInternalPointsButton"
        Me.AdditionalInternalPointsButton.Size = New System.Drawing.Size(23, 22)
        Me.AdditionalInternalPointsButton.Text = "Show/Hide Additional Internal Points"
        Me.AdditionalInternalPointsButton.Visible = False
        '
        'NodesNosButton
        '
        Me.NodesNosButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NodesNosButton.Image = CType(resources.GetObject("NodesNosButton.Image"), System.Drawing.Image)
        Me.NodesNosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NodesNosButton.Name = "NodesNosButton"
        Me.NodesNosButton.Size = New System.Drawing.Size(23, 22)
        Me.NodesNosButton.Text = "Show/Hide Nodes Numbers"
        '
        'PointsNosButton
        '
        Me.PointsNosButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PointsNosButton.Image = CType(resources.GetObject("PointsNosButton.Image"), System.Drawing.Image)
        Me.PointsNosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PointsNosButton.Name = "PointsNosButton"
        Me.PointsNosButton.Size = New System.Drawing.Size(23, 22)
        Me.PointsNosButton.Text = "Show/Hide Points Numbers"
        '
        'ElementsNosButton
        '
        Me.ElementsNosButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ElementsNosButton.Image = CType(resources.GetObject("ElementsNosButton.Image"), System.Drawing.Image)
        Me.ElementsNosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ElementsNosButton.Name = "ElementsNosButton"
        Me.ElementsNosButton.Size = New System.Drawing.Size(23, 22)
        Me.ElementsNosButton.Text = "Show/Hide Elements Numbers"
        '
        'IntPtsNosButton
        '
        Me.IntPtsNosButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.IntPtsNosButton.Image = CType(resources.GetObject("IntPtsNosButton.Image"), System.Drawing.Image)
        Me.IntPtsNosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.IntPtsNosButton.Name = "IntPtsNosButton"
        Me.IntPtsNosButton.Size = New System.Drawing.Size(23, 22)
        Me.IntPtsNosButton.Text = "Show/Hide Internal Points Numbers"
        Me.IntPtsNosButton.Visible = False
        '
        'AddIntPtsNosButton
        '
        Me.AddIntPtsNosButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AddIntPtsNosButton.Image = CType(resources.GetObject("AddIntPtsNosButton.Image"), System.Drawing.Image)
        Me.AddIntPtsNosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AddIntPtsNosButton.Name = "AddIntPtsNosButton"
        Me.AddIntPtsNosButton.Size = New System.Drawing.Size(23, 22)
        Me.AddIntPtsNosButton.Text = "Show/Hide Additional Internal Points Numbers"
        Me.AddIntPtsNosButton.Visible = False
        '
        'ElementsDirButton
        '
        Me.ElementsDirButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ElementsDirButton.Image = CType(resources.GetObject("ElementsDirButton.Image"), System.Drawing.Image)
        Me.ElementsDirButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ElementsDirButton.Name = "ElementsDirButton"
        Me.ElementsDirButton.Size = New System.Drawing.Size(23, 22)
        Me.ElementsDirButton.Text = "Show/Hide Elements Directions"
        Me.ElementsDirButton.Visible = False
        '
        'ElementsNorButton
        '
        Me.ElementsNorButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ElementsNorButton.Image = CType(resources.GetObject("ElementsNorButton.Image"), System.Drawing.Image)
        Me.ElementsNorButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ElementsNorButton.Name = "ElementsNorButton"
        Me.ElementsNorButton.Size = New System.Drawing.Size(23, 22)
        Me.ElementsNorButton.Text = "Show/Hide Elements Normals"
        Me.ElementsNorButton.Visible = False
        '
        'BCButton
        '
        Me.BCButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BCButton.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCButton.Image = CType(resources.GetObject("BCButton.Image"), System.Drawing.Image)
        Me.BCButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCButton.Name = "BCButton"
        Me.BCButton.Size = New System.Drawing.Size(40, 22)
        Me.BCButton.Text = "BCs"
        Me.BCButton.ToolTipText = "Show/Hide Boundary Conditions"
        '
        'CellsInfoButton
        '
        Me.CellsInfoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CellsInfoButton.Image = CType(resources.GetObject("CellsInfoButton.Image"), System.Drawing.Image)
        Me.CellsInfoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CellsInfoButton.Name = "CellsInfoButton"
        Me.CellsInfoButton.Size = New System.Drawing.Size(42, 22)
        Me.CellsInfoButton.Text = "Loads"
        Me.CellsInfoButton.ToolTipText = "Show/Hide Loads Info"
        '
        'BCLegendButton
        '
        Me.BCLegendButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BCLegendButton.Image = CType(resources.GetObject("BCLegendButton.Image"), System.Drawing.Image)
        Me.BCLegendButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCLegendButton.Name = "BCLegendButton"
        Me.BCLegendButton.Size = New System.Drawing.Size(73, 22)
        Me.BCLegendButton.Text = "BCs Legend"
        Me.BCLegendButton.ToolTipText = "Show/Hide Boundary Conditions Legend"
        '
        'ColumnsInfoButton
        '
        Me.ColumnsInfoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ColumnsInfoButton.Image = CType(resources.GetObject("ColumnsInfoButton.Image"), System.Drawing.Image)
        Me.ColumnsInfoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ColumnsInfoButton.Name = "ColumnsInfoButton"
        Me.ColumnsInfoButton.Size = New System.Drawing.Size(58, 22)
        Me.ColumnsInfoButton.Text = "Supports"
        Me.ColumnsInfoButton.ToolTipText = "Show/Hide Supports Info"
        '
        'ReactionButton
        '
        Me.ReactionButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ReactionButton.Image = CType(resources.GetObject("ReactionButton.Image"), System.Drawing.Image)
        Me.ReactionButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReactionButton.Name = "ReactionButton"
        Me.ReactionButton.Size = New System.Drawing.Size(62, 22)
        Me.ReactionButton.Text = "Reactions"
        Me.ReactionButton.ToolTipText = "Show/Hide Reactions"
        '
        'AsmButton
        '
        Me.AsmButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AsmButton.Image = CType(resources.GetObject("AsmButton.Image"), System.Drawing.Image)
        Me.AsmButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AsmButton.Name = "AsmButton"
        Me.AsmButton.Size = New System.Drawing.Size(70, 22)
        Me.AsmButton.Text = "Assemblies"
        '
        'Legend
        '
        Me.Legend.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Legend.Image = CType(resources.GetObject("Legend.Image"), System.Drawing.Image)
        Me.Legend.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Legend.Name = "Legend"
        Me.Legend.Size = New System.Drawing.Size(50, 22)
        Me.Legend.Text = "Legend"
        '
        'SlabsShowButton
        '
        Me.SlabsShowButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SlabsShowButton.Image = CType(resources.GetObject("SlabsShowButton.Image"), System.Drawing.Image)
        Me.SlabsShowButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SlabsShowButton.Name = "SlabsShowButton"
        Me.SlabsShowButton.Size = New System.Drawing.Size(38, 22)
        Me.SlabsShowButton.Text = "Slabs"
        '
        'SlabRFT
        '
        Me.SlabRFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SlabRFT.Image = CType(resources.GetObject("SlabRFT.Image"), System.Drawing.Image)
        Me.SlabRFT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SlabRFT.Name = "SlabRFT"
        Me.SlabRFT.Size = New System.Drawing.Size(55, 22)
        Me.SlabRFT.Text = "Slab RFT"
        Me.SlabRFT.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.SlabRFT.Visible = False
        '
        'BeamsShowButton
        '
        Me.BeamsShowButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BeamsShowButton.Image = CType(resources.GetObject("BeamsShowButton.Image"), System.Drawing.Image)
        Me.BeamsShowButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BeamsShowButton.Name = "BeamsShowButton"
        Me.BeamsShowButton.Size = New System.Drawing.Size(46, 22)
        Me.BeamsShowButton.Text = "Beams"
        '
        'BeamRFT
        '
        Me.BeamRFT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BeamRFT.Image = CType(resources.GetObject("BeamRFT.Image"), System.Drawing.Image)
        Me.BeamRFT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BeamRFT.Name = "BeamRFT"
        Me.BeamRFT.Size = New System.Drawing.Size(73, 22)
        Me.BeamRFT.Text = "Beams Data"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripButton7.Text = "Punching critical sections"
        '
        'PreprocessorTools
        '
        Me.PreprocessorTools.Dock = System.Windows.Forms.DockStyle.None
        Me.PreprocessorTools.GripMargin = New System.Windows.Forms.Padding(0)
        Me.PreprocessorTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InputTablesButton, Me.CheckButton})
        Me.PreprocessorTools.Location = New System.Drawing.Point(525, 167)
        Me.PreprocessorTools.Name = "PreprocessorTools"
        Me.PreprocessorTools.Size = New System.Drawing.Size(76, 25)
        Me.PreprocessorTools.TabIndex = 2
        Me.PreprocessorTools.Visible = False
        '
        'InputTablesButton
        '
        Me.InputTablesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.InputTablesButton.Image = CType(resources.GetObject("InputTablesButton.Image"), System.Drawing.Image)
        Me.InputTablesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.InputTablesButton.Name = "InputTablesButton"
        Me.InputTablesButton.Size = New System.Drawing.Size(23, 22)
        Me.InputTablesButton.Text = "Show Input Tables"
        '
        'CheckButton
        '
        Me.CheckButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CheckButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckButton.Image = CType(resources.GetObject("CheckButton.Image"), System.Drawing.Image)
        Me.CheckButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CheckButton.Name = "CheckButton"
        Me.CheckButton.Size = New System.Drawing.Size(45, 22)
        Me.CheckButton.Text = "Check"
        Me.CheckButton.ToolTipText = "Check the Boundaries"
        '
        'MainTools
        '
        Me.MainTools.Dock = System.Windows.Forms.DockStyle.None
        Me.MainTools.GripMargin = New System.Windows.Forms.Padding(0)
        Me.MainTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportButton, Me.NewToolStripButton, Me.OpenToolStripButton, Me.OpenDes, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.PrintPreviewButton2})
        Me.MainTools.Location = New System.Drawing.Point(0, 60)
        Me.MainTools.Name = "MainTools"
        Me.MainTools.Size = New System.Drawing.Size(231, 25)
        Me.MainTools.TabIndex = 1
        '
        'ImportButton
        '
        Me.ImportButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ImportButton.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImportButton.Name = "ImportButton"
        Me.ImportButton.Size = New System.Drawing.Size(36, 22)
        Me.ImportButton.Text = ".LC"
        Me.ImportButton.ToolTipText = "Import Input File"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "&New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "&Open"
        '
        'OpenDes
        '
        Me.OpenDes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenDes.Name = "OpenDes"
        Me.OpenDes.Size = New System.Drawing.Size(72, 22)
        Me.OpenDes.Text = "Open (.des)"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "&Print"
        '
        'PrintPreviewButton2
        '
        Me.PrintPreviewButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewButton2.Image = CType(resources.GetObject("PrintPreviewButton2.Image"), System.Drawing.Image)
        Me.PrintPreviewButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewButton2.Name = "PrintPreviewButton2"
        Me.PrintPreviewButton2.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewButton2.Text = "Print Preview"
        '
        'ToolStripPanel1
        '
        Me.ToolStripPanel1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ToolStripPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripPanel1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripPanel1.Name = "ToolStripPanel1"
        Me.ToolStripPanel1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.ToolStripPanel1.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.ToolStripPanel1.Size = New System.Drawing.Size(1276, 0)
        '
        'ActionTools
        '
        Me.ActionTools.Dock = System.Windows.Forms.DockStyle.None
        Me.ActionTools.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ActionTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManageButton, Me.CaseButton, Me.BeamsButton, Me.ToolStripButton5})
        Me.ActionTools.Location = New System.Drawing.Point(0, 85)
        Me.ActionTools.Name = "ActionTools"
        Me.ActionTools.Size = New System.Drawing.Size(392, 25)
        Me.ActionTools.TabIndex = 2
        '
        'ManageButton
        '
        Me.ManageButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ManageButton.Image = CType(resources.GetObject("ManageButton.Image"), System.Drawing.Image)
        Me.ManageButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ManageButton.Name = "ManageButton"
        Me.ManageButton.Size = New System.Drawing.Size(98, 22)
        Me.ManageButton.Text = "Results Manager"
        '
        'CaseButton
        '
        Me.CaseButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CaseButton.Image = CType(resources.GetObject("CaseButton.Image"), System.Drawing.Image)
        Me.CaseButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CaseButton.Name = "CaseButton"
        Me.CaseButton.Size = New System.Drawing.Size(70, 22)
        Me.CaseButton.Text = "Select Case"
        '
        'BeamsButton
        '
        Me.BeamsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BeamsButton.Image = CType(resources.GetObject("BeamsButton.Image"), System.Drawing.Image)
        Me.BeamsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BeamsButton.Name = "BeamsButton"
        Me.BeamsButton.Size = New System.Drawing.Size(96, 22)
        Me.BeamsButton.Text = "Beams Manager"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(120, 22)
        Me.ToolStripButton5.Text = "Assemblies Manager"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = ""
        '
        'DesignCodeButton
        '
        Me.DesignCodeButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DesignCodeButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DesignCodeButton.Name = "DesignCodeButton"
        Me.DesignCodeButton.Size = New System.Drawing.Size(119, 22)
        Me.DesignCodeButton.Text = "Define model details"
        '
        'DesignSlabButton
        '
        Me.DesignSlabButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DesignSlabButton.Image = CType(resources.GetObject("DesignSlabButton.Image"), System.Drawing.Image)
        Me.DesignSlabButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DesignSlabButton.Name = "DesignSlabButton"
        Me.DesignSlabButton.Size = New System.Drawing.Size(77, 22)
        Me.DesignSlabButton.Text = "Design Slabs"
        '
        'DesigBeamsButton
        '
        Me.DesigBeamsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DesigBeamsButton.Image = CType(resources.GetObject("DesigBeamsButton.Image"), System.Drawing.Image)
        Me.DesigBeamsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DesigBeamsButton.Name = "DesigBeamsButton"
        Me.DesigBeamsButton.Size = New System.Drawing.Size(85, 22)
        Me.DesigBeamsButton.Text = "Design Beams"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripButton6.Text = "Punching check"
        '
        'DeflectionStripsButton
        '
        Me.DeflectionStripsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.DeflectionStripsButton.Image = CType(resources.GetObject("DeflectionStripsButton.Image"), System.Drawing.Image)
        Me.DeflectionStripsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeflectionStripsButton.Name = "DeflectionStripsButton"
        Me.DeflectionStripsButton.Size = New System.Drawing.Size(97, 22)
        Me.DeflectionStripsButton.Text = "Deflection Strips"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(101, 22)
        Me.ToolStripButton2.Text = "Match properties"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripButton8.Text = "Start detailing"
        '
        'DesignToolbar
        '
        Me.DesignToolbar.Dock = System.Windows.Forms.DockStyle.None
        Me.DesignToolbar.GripMargin = New System.Windows.Forms.Padding(0)
        Me.DesignToolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesignCodeButton, Me.DesignSlabButton, Me.DesigBeamsButton, Me.ToolStripButton6, Me.DeflectionStripsButton, Me.ToolStripButton2, Me.ToolStripButton8})
        Me.DesignToolbar.Location = New System.Drawing.Point(0, 110)
        Me.DesignToolbar.Name = "DesignToolbar"
        Me.DesignToolbar.Size = New System.Drawing.Size(667, 25)
        Me.DesignToolbar.TabIndex = 8
        '
        'Parent
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ClientSize = New System.Drawing.Size(1276, 417)
        Me.Controls.Add(Me.PreprocessorTools)
        Me.Controls.Add(Me.ViewTools)
        Me.Controls.Add(Me.DesignToolbar)
        Me.Controls.Add(Me.ToolStripPanel4)
        Me.Controls.Add(Me.DrawToolsold)
        Me.Controls.Add(Me.MainTools)
        Me.Controls.Add(Me.ToolStripPanel3)
        Me.Controls.Add(Me.ActionTools)
        Me.Controls.Add(Me.ToolStripPanel2)
        Me.Controls.Add(Me.ToolStripPanel1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Parent"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "SYTALIX-PLDesign"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.DrawToolsold.ResumeLayout(False)
        Me.DrawToolsold.PerformLayout()
        Me.ViewTools.ResumeLayout(False)
        Me.ViewTools.PerformLayout()
        Me.PreprocessorTools.ResumeLayout(False)
        Me.PreprocessorTools.PerformLayout()
        Me.MainTools.ResumeLayout(False)
        Me.MainTools.PerformLayout()
        Me.ActionTools.ResumeLayout(False)
        Me.ActionTools.PerformLayout()
        Me.DesignToolbar.ResumeLayout(False)
        Me.DesignToolbar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
