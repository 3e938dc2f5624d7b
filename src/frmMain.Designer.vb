Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeedlotToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemplatesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EconomicsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvironmentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeedsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecipesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CattleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulationsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssUnderSettingsMenuSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.FeedPricingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportRecipeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssUnderFeedPricingMenuSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.ResetUserIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssDBPasswordMenuSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckDBPWStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveDatabasePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddDatabasePasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBtnViewQuickStartGuide = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtnViewUsersManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBtnGoToJALNENEX = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtnGoToBlog = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBtnJALNENEXRemoteSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBtnCheckForUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtnViewUpdatesList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBtnViewJALNENEXMessages = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBtnAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.TSSLabelDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLabelMain = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSLabelVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStripScreens = New System.Windows.Forms.MenuStrip()
        Me.CreateFeedlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFeedlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeedlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EconomicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvironmentalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeedsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecipesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CattleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetricToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProjectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NRCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CNCPSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeveloperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeriodsTLPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CattleGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EconomicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DayStepsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecipesByGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestReportFeedsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestReportGroupFeedsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TestReportGroupAndPeriodsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EconomicsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulationDGVToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerMain = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.MenuStripScreens.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.PowderBlue
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ViewMenu, Me.ToolsMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1152, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.AutoSize = False
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripSeparator4, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintSetupToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(75, 20)
        Me.FileMenu.Text = "&File"
        Me.FileMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Image = CType(resources.GetObject("NewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.NewToolStripMenuItem.Text = "&Create Feedlot"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.OpenToolStripMenuItem.Text = "&Open Feedlot"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(190, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = CType(resources.GetObject("SaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SaveToolStripMenuItem.Text = "&Save Feedlot"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save Feedlot &As"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(190, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        Me.PrintToolStripMenuItem.ToolTipText = "Print the currently active screen"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'PrintSetupToolStripMenuItem
        '
        Me.PrintSetupToolStripMenuItem.Name = "PrintSetupToolStripMenuItem"
        Me.PrintSetupToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.PrintSetupToolStripMenuItem.Text = "Print Setup"
        Me.PrintSetupToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(190, 6)
        Me.ToolStripSeparator5.Visible = False
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.AutoSize = False
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.ToolStripSeparator6, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator7, Me.SelectAllToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(75, 20)
        Me.EditMenu.Text = "&Edit"
        Me.EditMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EditMenu.Visible = False
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Image = CType(resources.GetObject("UndoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Image = CType(resources.GetObject("RedoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(161, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PasteToolStripMenuItem.Text = "&Paste"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(161, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select &All"
        '
        'ViewMenu
        '
        Me.ViewMenu.AutoSize = False
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FeedlotToolStripMenuItem1, Me.TemplatesToolStripMenuItem1, Me.FeedsToolStripMenuItem2, Me.RecipesToolStripMenuItem1, Me.CattleToolStripMenuItem1, Me.SimulationsToolStripMenuItem1, Me.SettingsToolStripMenuItem1, Me.ToolStripSeparator9, Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(75, 20)
        Me.ViewMenu.Text = "&View"
        Me.ViewMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FeedlotToolStripMenuItem1
        '
        Me.FeedlotToolStripMenuItem1.Name = "FeedlotToolStripMenuItem1"
        Me.FeedlotToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.FeedlotToolStripMenuItem1.Text = "Feedlot"
        '
        'TemplatesToolStripMenuItem1
        '
        Me.TemplatesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EconomicsToolStripMenuItem2, Me.EnvironmentToolStripMenuItem})
        Me.TemplatesToolStripMenuItem1.Name = "TemplatesToolStripMenuItem1"
        Me.TemplatesToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.TemplatesToolStripMenuItem1.Text = "Templates"
        '
        'EconomicsToolStripMenuItem2
        '
        Me.EconomicsToolStripMenuItem2.Name = "EconomicsToolStripMenuItem2"
        Me.EconomicsToolStripMenuItem2.Size = New System.Drawing.Size(142, 22)
        Me.EconomicsToolStripMenuItem2.Text = "Economic"
        '
        'EnvironmentToolStripMenuItem
        '
        Me.EnvironmentToolStripMenuItem.Name = "EnvironmentToolStripMenuItem"
        Me.EnvironmentToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.EnvironmentToolStripMenuItem.Text = "Environment"
        '
        'FeedsToolStripMenuItem2
        '
        Me.FeedsToolStripMenuItem2.Name = "FeedsToolStripMenuItem2"
        Me.FeedsToolStripMenuItem2.Size = New System.Drawing.Size(136, 22)
        Me.FeedsToolStripMenuItem2.Text = "Feeds"
        '
        'RecipesToolStripMenuItem1
        '
        Me.RecipesToolStripMenuItem1.Name = "RecipesToolStripMenuItem1"
        Me.RecipesToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.RecipesToolStripMenuItem1.Text = "Recipes"
        '
        'CattleToolStripMenuItem1
        '
        Me.CattleToolStripMenuItem1.Name = "CattleToolStripMenuItem1"
        Me.CattleToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.CattleToolStripMenuItem1.Text = "Cattle"
        '
        'SimulationsToolStripMenuItem1
        '
        Me.SimulationsToolStripMenuItem1.Name = "SimulationsToolStripMenuItem1"
        Me.SimulationsToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.SimulationsToolStripMenuItem1.Text = "Simulations"
        '
        'SettingsToolStripMenuItem1
        '
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.SettingsToolStripMenuItem1.Text = "Settings"
        Me.SettingsToolStripMenuItem1.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(133, 6)
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Toolbar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.AutoSize = False
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem2, Me.tssUnderSettingsMenuSeperator, Me.FeedPricingToolStripMenuItem, Me.ImportRecipeToolStripMenuItem, Me.tssUnderFeedPricingMenuSeperator, Me.ResetUserIDToolStripMenuItem, Me.tssDBPasswordMenuSeperator, Me.CheckDBPWStatusToolStripMenuItem, Me.RemoveDatabasePasswordToolStripMenuItem, Me.AddDatabasePasswordToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(94, 20)
        Me.ToolsMenu.Text = "&Tools"
        Me.ToolsMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SettingsToolStripMenuItem2
        '
        Me.SettingsToolStripMenuItem2.Name = "SettingsToolStripMenuItem2"
        Me.SettingsToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.SettingsToolStripMenuItem2.Size = New System.Drawing.Size(246, 22)
        Me.SettingsToolStripMenuItem2.Text = "&Settings"
        Me.SettingsToolStripMenuItem2.ToolTipText = "Open the Settings and Preferences screen"
        '
        'tssUnderSettingsMenuSeperator
        '
        Me.tssUnderSettingsMenuSeperator.Name = "tssUnderSettingsMenuSeperator"
        Me.tssUnderSettingsMenuSeperator.Size = New System.Drawing.Size(243, 6)
        '
        'FeedPricingToolStripMenuItem
        '
        Me.FeedPricingToolStripMenuItem.Name = "FeedPricingToolStripMenuItem"
        Me.FeedPricingToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.FeedPricingToolStripMenuItem.Text = "Feed Pricing Analysis"
        '
        'ImportRecipeToolStripMenuItem
        '
        Me.ImportRecipeToolStripMenuItem.Name = "ImportRecipeToolStripMenuItem"
        Me.ImportRecipeToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ImportRecipeToolStripMenuItem.Text = "Import Recipe From Cattle.Pro"
        '
        'tssUnderFeedPricingMenuSeperator
        '
        Me.tssUnderFeedPricingMenuSeperator.Name = "tssUnderFeedPricingMenuSeperator"
        Me.tssUnderFeedPricingMenuSeperator.Size = New System.Drawing.Size(243, 6)
        '
        'ResetUserIDToolStripMenuItem
        '
        Me.ResetUserIDToolStripMenuItem.Name = "ResetUserIDToolStripMenuItem"
        Me.ResetUserIDToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ResetUserIDToolStripMenuItem.Text = "&Reset User ID"
        Me.ResetUserIDToolStripMenuItem.ToolTipText = "Reset UserID"
        '
        'tssDBPasswordMenuSeperator
        '
        Me.tssDBPasswordMenuSeperator.Name = "tssDBPasswordMenuSeperator"
        Me.tssDBPasswordMenuSeperator.Size = New System.Drawing.Size(243, 6)
        '
        'CheckDBPWStatusToolStripMenuItem
        '
        Me.CheckDBPWStatusToolStripMenuItem.Name = "CheckDBPWStatusToolStripMenuItem"
        Me.CheckDBPWStatusToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.CheckDBPWStatusToolStripMenuItem.Text = "Check Database Password Status"
        Me.CheckDBPWStatusToolStripMenuItem.ToolTipText = "Check the password status of the current  Feedlot database file"
        '
        'RemoveDatabasePasswordToolStripMenuItem
        '
        Me.RemoveDatabasePasswordToolStripMenuItem.Name = "RemoveDatabasePasswordToolStripMenuItem"
        Me.RemoveDatabasePasswordToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.RemoveDatabasePasswordToolStripMenuItem.Text = "Remove Database Password"
        Me.RemoveDatabasePasswordToolStripMenuItem.ToolTipText = "Remove password protection and encryption from the current  Feedlot database file"
        '
        'AddDatabasePasswordToolStripMenuItem
        '
        Me.AddDatabasePasswordToolStripMenuItem.Name = "AddDatabasePasswordToolStripMenuItem"
        Me.AddDatabasePasswordToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.AddDatabasePasswordToolStripMenuItem.Text = "Add Database Password"
        Me.AddDatabasePasswordToolStripMenuItem.ToolTipText = "Add  password protection and encryption to the current  Feedlot database file"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.AutoSize = False
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(94, 20)
        Me.WindowsMenu.Text = "&Windows"
        Me.WindowsMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'HelpMenu
        '
        Me.HelpMenu.AutoSize = False
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.mnuBtnViewQuickStartGuide, Me.mnuBtnViewUsersManual, Me.ToolStripSeparator10, Me.mnuBtnGoToJALNENEX, Me.mnuBtnGoToBlog, Me.ToolStripSeparator11, Me.mnuBtnJALNENEXRemoteSupport, Me.ToolStripSeparator12, Me.mnuBtnCheckForUpdates, Me.mnuBtnViewUpdatesList, Me.ToolStripSeparator13, Me.mnuBtnViewJALNENEXMessages, Me.ToolStripSeparator14, Me.mnuBtnAbout})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(94, 20)
        Me.HelpMenu.Text = "&Help"
        Me.HelpMenu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        Me.ContentsToolStripMenuItem.Visible = False
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        Me.IndexToolStripMenuItem.Visible = False
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        Me.SearchToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(247, 6)
        Me.ToolStripSeparator8.Visible = False
        '
        'mnuBtnViewQuickStartGuide
        '
        Me.mnuBtnViewQuickStartGuide.Name = "mnuBtnViewQuickStartGuide"
        Me.mnuBtnViewQuickStartGuide.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnViewQuickStartGuide.Text = "View Quick Start Guide"
        '
        'mnuBtnViewUsersManual
        '
        Me.mnuBtnViewUsersManual.Name = "mnuBtnViewUsersManual"
        Me.mnuBtnViewUsersManual.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnViewUsersManual.Text = "View Full User's Manual"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(247, 6)
        '
        'mnuBtnGoToJALNENEX
        '
        Me.mnuBtnGoToJALNENEX.Name = "mnuBtnGoToJALNENEX"
        Me.mnuBtnGoToJALNENEX.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnGoToJALNENEX.Text = "Link to vendor-site.example"
        '
        'mnuBtnGoToBlog
        '
        Me.mnuBtnGoToBlog.Name = "mnuBtnGoToBlog"
        Me.mnuBtnGoToBlog.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnGoToBlog.Text = "Link to JALNENEX Ruminations (Blog)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(247, 6)
        '
        'mnuBtnJALNENEXRemoteSupport
        '
        Me.mnuBtnJALNENEXRemoteSupport.Name = "mnuBtnJALNENEXRemoteSupport"
        Me.mnuBtnJALNENEXRemoteSupport.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnJALNENEXRemoteSupport.Text = "Run JALNENEX Remote Support"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(247, 6)
        Me.ToolStripSeparator12.Visible = False
        '
        'mnuBtnCheckForUpdates
        '
        Me.mnuBtnCheckForUpdates.Name = "mnuBtnCheckForUpdates"
        Me.mnuBtnCheckForUpdates.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnCheckForUpdates.Text = "Check for Updates"
        Me.mnuBtnCheckForUpdates.Visible = False
        '
        'mnuBtnViewUpdatesList
        '
        Me.mnuBtnViewUpdatesList.Name = "mnuBtnViewUpdatesList"
        Me.mnuBtnViewUpdatesList.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnViewUpdatesList.Text = "View Updates List"
        Me.mnuBtnViewUpdatesList.Visible = False
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(247, 6)
        Me.ToolStripSeparator13.Visible = False
        '
        'mnuBtnViewJALNENEXMessages
        '
        Me.mnuBtnViewJALNENEXMessages.Name = "mnuBtnViewJALNENEXMessages"
        Me.mnuBtnViewJALNENEXMessages.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnViewJALNENEXMessages.Text = "View JALNENEX Messages"
        Me.mnuBtnViewJALNENEXMessages.Visible = False
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(247, 6)
        '
        'mnuBtnAbout
        '
        Me.mnuBtnAbout.Name = "mnuBtnAbout"
        Me.mnuBtnAbout.Size = New System.Drawing.Size(250, 22)
        Me.mnuBtnAbout.Text = "&About "
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.PrintToolStripButton, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator2, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 48)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(632, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        Me.ToolStrip.Visible = False
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "New"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = "Print"
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewToolStripButton.Text = "Print Preview"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        '
        'StatusStrip
        '
        Me.StatusStrip.AutoSize = False
        Me.StatusStrip.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSLabelDate, Me.TSSLabelMain, Me.TSSLabelVersion})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 429)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1152, 24)
        Me.StatusStrip.TabIndex = 2
        Me.StatusStrip.Text = "StatusStrip"
        '
        'TSSLabelDate
        '
        Me.TSSLabelDate.AutoSize = False
        Me.TSSLabelDate.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TSSLabelDate.Name = "TSSLabelDate"
        Me.TSSLabelDate.Size = New System.Drawing.Size(250, 19)
        Me.TSSLabelDate.Text = "Time"
        '
        'TSSLabelMain
        '
        Me.TSSLabelMain.AutoSize = False
        Me.TSSLabelMain.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TSSLabelMain.Name = "TSSLabelMain"
        Me.TSSLabelMain.Size = New System.Drawing.Size(887, 19)
        Me.TSSLabelMain.Spring = True
        '
        'TSSLabelVersion
        '
        Me.TSSLabelVersion.AutoSize = False
        Me.TSSLabelVersion.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.TSSLabelVersion.Name = "TSSLabelVersion"
        Me.TSSLabelVersion.Size = New System.Drawing.Size(125, 19)
        Me.TSSLabelVersion.Text = "Version 0.0.0.75"
        '
        'MenuStripScreens
        '
        Me.MenuStripScreens.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.MenuStripScreens.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStripScreens.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreateFeedlotToolStripMenuItem, Me.OpenFeedlotToolStripMenuItem, Me.FeedlotToolStripMenuItem, Me.TemplatesToolStripMenuItem, Me.FeedsToolStripMenuItem, Me.RecipesToolStripMenuItem, Me.CattleToolStripMenuItem, Me.SimulationsToolStripMenuItem, Me.UnitsToolStripMenuItem, Me.ModeToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ModelToolStripMenuItem, Me.DeveloperToolStripMenuItem})
        Me.MenuStripScreens.Location = New System.Drawing.Point(0, 24)
        Me.MenuStripScreens.Name = "MenuStripScreens"
        Me.MenuStripScreens.Size = New System.Drawing.Size(1152, 24)
        Me.MenuStripScreens.TabIndex = 1
        Me.MenuStripScreens.Text = "MenuStrip1"
        '
        'CreateFeedlotToolStripMenuItem
        '
        Me.CreateFeedlotToolStripMenuItem.Name = "CreateFeedlotToolStripMenuItem"
        Me.CreateFeedlotToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.CreateFeedlotToolStripMenuItem.Text = "Create Feedlot"
        '
        'OpenFeedlotToolStripMenuItem
        '
        Me.OpenFeedlotToolStripMenuItem.Name = "OpenFeedlotToolStripMenuItem"
        Me.OpenFeedlotToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.OpenFeedlotToolStripMenuItem.Text = "Open Feedlot"
        '
        'FeedlotToolStripMenuItem
        '
        Me.FeedlotToolStripMenuItem.Name = "FeedlotToolStripMenuItem"
        Me.FeedlotToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.FeedlotToolStripMenuItem.Text = "Feedlot"
        '
        'TemplatesToolStripMenuItem
        '
        Me.TemplatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EconomicToolStripMenuItem, Me.EnvironmentalToolStripMenuItem})
        Me.TemplatesToolStripMenuItem.Name = "TemplatesToolStripMenuItem"
        Me.TemplatesToolStripMenuItem.Size = New System.Drawing.Size(73, 20)
        Me.TemplatesToolStripMenuItem.Text = "Templates"
        '
        'EconomicToolStripMenuItem
        '
        Me.EconomicToolStripMenuItem.Name = "EconomicToolStripMenuItem"
        Me.EconomicToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.EconomicToolStripMenuItem.Text = "Economic"
        '
        'EnvironmentalToolStripMenuItem
        '
        Me.EnvironmentalToolStripMenuItem.Name = "EnvironmentalToolStripMenuItem"
        Me.EnvironmentalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.EnvironmentalToolStripMenuItem.Text = "Environmental"
        '
        'FeedsToolStripMenuItem
        '
        Me.FeedsToolStripMenuItem.Name = "FeedsToolStripMenuItem"
        Me.FeedsToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.FeedsToolStripMenuItem.Text = "Feeds"
        '
        'RecipesToolStripMenuItem
        '
        Me.RecipesToolStripMenuItem.Name = "RecipesToolStripMenuItem"
        Me.RecipesToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.RecipesToolStripMenuItem.Text = "Recipes"
        '
        'CattleToolStripMenuItem
        '
        Me.CattleToolStripMenuItem.Name = "CattleToolStripMenuItem"
        Me.CattleToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.CattleToolStripMenuItem.Text = "Cattle"
        '
        'SimulationsToolStripMenuItem
        '
        Me.SimulationsToolStripMenuItem.Name = "SimulationsToolStripMenuItem"
        Me.SimulationsToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.SimulationsToolStripMenuItem.Text = "Simulations"
        '
        'UnitsToolStripMenuItem
        '
        Me.UnitsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.MetricToolStripMenuItem})
        Me.UnitsToolStripMenuItem.Name = "UnitsToolStripMenuItem"
        Me.UnitsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.UnitsToolStripMenuItem.Text = "Units"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.BackColor = System.Drawing.Color.LightGreen
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'MetricToolStripMenuItem
        '
        Me.MetricToolStripMenuItem.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.MetricToolStripMenuItem.Name = "MetricToolStripMenuItem"
        Me.MetricToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.MetricToolStripMenuItem.Text = "Metric"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountingToolStripMenuItem, Me.ProjectionToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ModeToolStripMenuItem.Text = "Mode"
        '
        'AccountingToolStripMenuItem
        '
        Me.AccountingToolStripMenuItem.BackColor = System.Drawing.Color.Gold
        Me.AccountingToolStripMenuItem.Name = "AccountingToolStripMenuItem"
        Me.AccountingToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.AccountingToolStripMenuItem.Text = "Accounting"
        '
        'ProjectionToolStripMenuItem
        '
        Me.ProjectionToolStripMenuItem.BackColor = System.Drawing.Color.Thistle
        Me.ProjectionToolStripMenuItem.Name = "ProjectionToolStripMenuItem"
        Me.ProjectionToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ProjectionToolStripMenuItem.Text = "Projection"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'ModelToolStripMenuItem
        '
        Me.ModelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NRCToolStripMenuItem, Me.CNCPSToolStripMenuItem})
        Me.ModelToolStripMenuItem.Name = "ModelToolStripMenuItem"
        Me.ModelToolStripMenuItem.Size = New System.Drawing.Size(12, 20)
        Me.ModelToolStripMenuItem.Visible = False
        '
        'NRCToolStripMenuItem
        '
        Me.NRCToolStripMenuItem.Name = "NRCToolStripMenuItem"
        Me.NRCToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.NRCToolStripMenuItem.Text = "NRC"
        '
        'CNCPSToolStripMenuItem
        '
        Me.CNCPSToolStripMenuItem.Name = "CNCPSToolStripMenuItem"
        Me.CNCPSToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.CNCPSToolStripMenuItem.Text = "CNCPS"
        '
        'DeveloperToolStripMenuItem
        '
        Me.DeveloperToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PeriodsTLPToolStripMenuItem1, Me.CattleGroupsToolStripMenuItem, Me.EconomicsToolStripMenuItem, Me.AboutToolStripMenuItem1, Me.DayStepsToolStripMenuItem, Me.RecipesByGroupToolStripMenuItem, Me.UserIDToolStripMenuItem, Me.TestSettingsToolStripMenuItem, Me.TestReportFeedsToolStripMenuItem, Me.TestReportGroupFeedsToolStripMenuItem, Me.TestReportGroupAndPeriodsToolStripMenuItem})
        Me.DeveloperToolStripMenuItem.Name = "DeveloperToolStripMenuItem"
        Me.DeveloperToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.DeveloperToolStripMenuItem.Text = "DEVELOPER"
        Me.DeveloperToolStripMenuItem.Visible = False
        '
        'PeriodsTLPToolStripMenuItem1
        '
        Me.PeriodsTLPToolStripMenuItem1.Name = "PeriodsTLPToolStripMenuItem1"
        Me.PeriodsTLPToolStripMenuItem1.Size = New System.Drawing.Size(236, 22)
        Me.PeriodsTLPToolStripMenuItem1.Text = "Periods TLP"
        '
        'CattleGroupsToolStripMenuItem
        '
        Me.CattleGroupsToolStripMenuItem.Name = "CattleGroupsToolStripMenuItem"
        Me.CattleGroupsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.CattleGroupsToolStripMenuItem.Text = "Cattle Groups"
        '
        'EconomicsToolStripMenuItem
        '
        Me.EconomicsToolStripMenuItem.Name = "EconomicsToolStripMenuItem"
        Me.EconomicsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.EconomicsToolStripMenuItem.Text = "Economics"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(236, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'DayStepsToolStripMenuItem
        '
        Me.DayStepsToolStripMenuItem.Name = "DayStepsToolStripMenuItem"
        Me.DayStepsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.DayStepsToolStripMenuItem.Text = "Day Steps"
        '
        'RecipesByGroupToolStripMenuItem
        '
        Me.RecipesByGroupToolStripMenuItem.Name = "RecipesByGroupToolStripMenuItem"
        Me.RecipesByGroupToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.RecipesByGroupToolStripMenuItem.Text = "Simulation with Recipes"
        '
        'UserIDToolStripMenuItem
        '
        Me.UserIDToolStripMenuItem.Name = "UserIDToolStripMenuItem"
        Me.UserIDToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.UserIDToolStripMenuItem.Text = "Set UserID"
        '
        'TestSettingsToolStripMenuItem
        '
        Me.TestSettingsToolStripMenuItem.Name = "TestSettingsToolStripMenuItem"
        Me.TestSettingsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TestSettingsToolStripMenuItem.Text = "Test Settings"
        '
        'TestReportFeedsToolStripMenuItem
        '
        Me.TestReportFeedsToolStripMenuItem.Name = "TestReportFeedsToolStripMenuItem"
        Me.TestReportFeedsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TestReportFeedsToolStripMenuItem.Text = "Test Report Feeds"
        '
        'TestReportGroupFeedsToolStripMenuItem
        '
        Me.TestReportGroupFeedsToolStripMenuItem.Name = "TestReportGroupFeedsToolStripMenuItem"
        Me.TestReportGroupFeedsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TestReportGroupFeedsToolStripMenuItem.Text = "Test Report Group Feeds"
        '
        'TestReportGroupAndPeriodsToolStripMenuItem
        '
        Me.TestReportGroupAndPeriodsToolStripMenuItem.Name = "TestReportGroupAndPeriodsToolStripMenuItem"
        Me.TestReportGroupAndPeriodsToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TestReportGroupAndPeriodsToolStripMenuItem.Text = "Test Report Group And Periods"
        '
        'EconomicsToolStripMenuItem1
        '
        Me.EconomicsToolStripMenuItem1.Name = "EconomicsToolStripMenuItem1"
        Me.EconomicsToolStripMenuItem1.Size = New System.Drawing.Size(236, 22)
        Me.EconomicsToolStripMenuItem1.Text = "Economics"
        '
        'SimulationDGVToolStripMenuItem1
        '
        Me.SimulationDGVToolStripMenuItem1.Name = "SimulationDGVToolStripMenuItem1"
        Me.SimulationDGVToolStripMenuItem1.Size = New System.Drawing.Size(236, 22)
        Me.SimulationDGVToolStripMenuItem1.Text = "Simulation DGV"
        '
        'TimerMain
        '
        Me.TimerMain.Enabled = True
        Me.TimerMain.Interval = 60000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1152, 453)
        Me.Controls.Add(Me.MenuStripScreens)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MenuStripScreens.ResumeLayout(False)
        Me.MenuStripScreens.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
