Partial Class frmCattleGroupsMultiTabSpread
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCattleGroupsMultiTabSpread))
        Me.fpsCattleGroups = New FarPoint.Win.Spread.FpSpread()
        Me.fpsvCattleGroups = New FarPoint.Win.Spread.SheetView()
        Me.fpsvFeedUse = New FarPoint.Win.Spread.SheetView()
        Me.fpsvProfitSummary = New FarPoint.Win.Spread.SheetView()
        Me.fpsvProfitProjection = New FarPoint.Win.Spread.SheetView()
        Me.fpsvPeriodCosts = New FarPoint.Win.Spread.SheetView()
        Me.btnOpenEnvironment = New System.Windows.Forms.Button()
        Me.btnOpenEconomics = New System.Windows.Forms.Button()
        Me.btnOpenCattleGroup = New System.Windows.Forms.Button()
        Me.lblEnvironmentCombo = New System.Windows.Forms.Label()
        Me.comboEnvironment = New System.Windows.Forms.ComboBox()
        Me.lblEconomicsCombo = New System.Windows.Forms.Label()
        Me.comboEconomics = New System.Windows.Forms.ComboBox()
        Me.ClsEconomicsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblCattleGroupCombo = New System.Windows.Forms.Label()
        Me.comboCattleGroup = New System.Windows.Forms.ComboBox()
        Me.ClsCattleGroupBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TSPeriods = New System.Windows.Forms.ToolStrip()
        Me.TSBCreatePeriod = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBRenamePeriod = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBCopyPeriod = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBCutPeriod = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBPastePeriod = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBDeletePeriod = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboEnvironment = New System.Windows.Forms.ComboBox()
        Me.btnRunProjections = New System.Windows.Forms.Button()
        Me.CheckBoxCascadeUpdatePeriods = New System.Windows.Forms.CheckBox()
        Me.TSGroups = New System.Windows.Forms.ToolStrip()
        Me.TSBCreateGroup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBRenameGroup = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBCopyGroup = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBCutGroup = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBPasteGroup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBDeleteGroup = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBDaySteps = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBDesiredOutWeight = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSSBPrint = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TLPSelectors = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.fpsCattleGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvCattleGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvFeedUse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvProfitSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvProfitProjection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpsvPeriodCosts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsEconomicsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClsCattleGroupBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSPeriods.SuspendLayout()
        Me.TSGroups.SuspendLayout()
        Me.TLPSelectors.SuspendLayout()
        Me.SuspendLayout()
        '
        'fpsCattleGroups
        '
        Me.fpsCattleGroups.AccessibleDescription = "fpsCattleGroups, Cattle Groups, Row 0, Column 0, "
        Me.fpsCattleGroups.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLPSelectors.SetColumnSpan(Me.fpsCattleGroups, 11)
        Me.fpsCattleGroups.EditModeReplace = True
        Me.fpsCattleGroups.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsCattleGroups.Location = New System.Drawing.Point(23, 48)
        Me.fpsCattleGroups.Name = "fpsCattleGroups"
        Me.fpsCattleGroups.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpsvCattleGroups, Me.fpsvFeedUse, Me.fpsvProfitSummary, Me.fpsvProfitProjection, Me.fpsvPeriodCosts})
        Me.fpsCattleGroups.Size = New System.Drawing.Size(1098, 452)
        Me.fpsCattleGroups.TabIndex = 10
        Me.fpsCattleGroups.TabStripRatio = 0.857142857142857R
        Me.fpsCattleGroups.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpsCattleGroups.ActiveSheetIndex = 4
        Me.fpsCattleGroups.SetViewportLeftColumn(0, 0, 5)
        Me.fpsCattleGroups.SetViewportLeftColumn(3, 0, 4)
        '
        'fpsvCattleGroups
        '
        Me.fpsvCattleGroups.Reset()
        Me.fpsvCattleGroups.SheetName = "Cattle Groups"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpsvCattleGroups.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvCattleGroups.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(GeneralCellType2, FarPoint.Win.Spread.CellType.EditBaseCellType).AllowEditorVerticalAlign = True
        Me.fpsvCattleGroups.Columns.Get(0).CellType = GeneralCellType2
        Me.fpsvCattleGroups.Columns.Get(0).Width = 20.0!
        Me.fpsvCattleGroups.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.fpsvCattleGroups.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.fpsvCattleGroups.RowHeader.Columns.Default.Resizable = False
        Me.fpsvCattleGroups.Rows.Default.Height = 12.0!
        Me.fpsvCattleGroups.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold)
        Me.fpsvCattleGroups.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpsvFeedUse
        '
        Me.fpsvFeedUse.Reset()
        Me.fpsvFeedUse.SheetName = "Feed Use"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpsvFeedUse.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvFeedUse.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fpsvFeedUse.RowHeader.Columns.Default.Resizable = False
        Me.fpsvFeedUse.Rows.Default.Height = 12.0!
        Me.fpsvFeedUse.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpsvProfitSummary
        '
        Me.fpsvProfitSummary.Reset()
        Me.fpsvProfitSummary.SheetName = "Profit Summary"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpsvProfitSummary.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvProfitSummary.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fpsvProfitSummary.RowHeader.Columns.Default.Resizable = False
        Me.fpsvProfitSummary.Rows.Default.Height = 12.0!
        Me.fpsvProfitSummary.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpsvProfitProjection
        '
        Me.fpsvProfitProjection.Reset()
        Me.fpsvProfitProjection.SheetName = "Profit Projection"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpsvProfitProjection.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvProfitProjection.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fpsvProfitProjection.RowHeader.Columns.Default.Resizable = False
        Me.fpsvProfitProjection.Rows.Default.Height = 16.0!
        Me.fpsvProfitProjection.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'fpsvPeriodCosts
        '
        Me.fpsvPeriodCosts.Reset()
        Me.fpsvPeriodCosts.SheetName = "Period Costs"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.fpsvPeriodCosts.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.fpsvPeriodCosts.AlternatingRows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.fpsvPeriodCosts.RowHeader.Columns.Default.Resizable = False
        Me.fpsvPeriodCosts.Rows.Default.Height = 12.0!
        Me.fpsvPeriodCosts.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnOpenEnvironment
        '
        Me.btnOpenEnvironment.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOpenEnvironment.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOpenEnvironment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenEnvironment.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenEnvironment.Location = New System.Drawing.Point(803, 19)
        Me.btnOpenEnvironment.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenEnvironment.Name = "btnOpenEnvironment"
        Me.btnOpenEnvironment.Size = New System.Drawing.Size(20, 21)
        Me.btnOpenEnvironment.TabIndex = 7
        Me.btnOpenEnvironment.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnOpenEnvironment, "Click to show the Environmental Template details.")
        Me.btnOpenEnvironment.UseVisualStyleBackColor = False
        '
        'btnOpenEconomics
        '
        Me.btnOpenEconomics.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOpenEconomics.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOpenEconomics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenEconomics.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenEconomics.Location = New System.Drawing.Point(454, 19)
        Me.btnOpenEconomics.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenEconomics.Name = "btnOpenEconomics"
        Me.btnOpenEconomics.Size = New System.Drawing.Size(20, 21)
        Me.btnOpenEconomics.TabIndex = 4
        Me.btnOpenEconomics.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnOpenEconomics, "Click to show the Economic Template details.")
        Me.btnOpenEconomics.UseVisualStyleBackColor = False
        '
        'btnOpenCattleGroup
        '
        Me.btnOpenCattleGroup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOpenCattleGroup.Enabled = False
        Me.btnOpenCattleGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenCattleGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenCattleGroup.Location = New System.Drawing.Point(146, 15)
        Me.btnOpenCattleGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenCattleGroup.Name = "btnOpenCattleGroup"
        Me.btnOpenCattleGroup.Size = New System.Drawing.Size(2, 23)
        Me.btnOpenCattleGroup.TabIndex = 1
        Me.btnOpenCattleGroup.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btnOpenCattleGroup, "Click to show the Cattle Group details.")
        Me.btnOpenCattleGroup.UseVisualStyleBackColor = False
        Me.btnOpenCattleGroup.Visible = False
        '
        'lblEnvironmentCombo
        '
        Me.lblEnvironmentCombo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEnvironmentCombo.Location = New System.Drawing.Point(658, 15)
        Me.lblEnvironmentCombo.Name = "lblEnvironmentCombo"
        Me.lblEnvironmentCombo.Size = New System.Drawing.Size(142, 30)
        Me.lblEnvironmentCombo.TabIndex = 6
        Me.lblEnvironmentCombo.Text = "Environmental Template"
        Me.lblEnvironmentCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblEnvironmentCombo, "Select an Environmental Template to apply to all the Periods in the Cattle Group.")
        '
        'comboEnvironment
        '
        Me.comboEnvironment.DisplayMember = "EnvName"
        Me.comboEnvironment.FormattingEnabled = True
        Me.comboEnvironment.Location = New System.Drawing.Point(1128, 151)
        Me.comboEnvironment.Name = "comboEnvironment"
        Me.comboEnvironment.Size = New System.Drawing.Size(15, 21)
        Me.comboEnvironment.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.comboEnvironment, "Select an Environmental Template to apply to all the Periods in the Cattle Group.")
        Me.comboEnvironment.ValueMember = "EnvName"
        Me.comboEnvironment.Visible = False
        '
        'lblEconomicsCombo
        '
        Me.lblEconomicsCombo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEconomicsCombo.Location = New System.Drawing.Point(341, 15)
        Me.lblEconomicsCombo.Name = "lblEconomicsCombo"
        Me.lblEconomicsCombo.Size = New System.Drawing.Size(110, 30)
        Me.lblEconomicsCombo.TabIndex = 3
        Me.lblEconomicsCombo.Text = "Economic Template"
        Me.lblEconomicsCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblEconomicsCombo, "Select an Economic Template to apply to the Cattle Group.")
        '
        'comboEconomics
        '
        Me.comboEconomics.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboEconomics.DataSource = Me.ClsEconomicsBindingSource
        Me.comboEconomics.DisplayMember = "EconName"
        Me.comboEconomics.FormattingEnabled = True
        Me.comboEconomics.Location = New System.Drawing.Point(474, 19)
        Me.comboEconomics.Margin = New System.Windows.Forms.Padding(0)
        Me.comboEconomics.Name = "comboEconomics"
        Me.comboEconomics.Size = New System.Drawing.Size(172, 21)
        Me.comboEconomics.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.comboEconomics, "Select an Economic Template to apply to the Cattle Group.")
        Me.comboEconomics.ValueMember = "EconID"
        '
        'ClsEconomicsBindingSource
        '
        Me.ClsEconomicsBindingSource.DataSource = GetType(clsEconomics)
        '
        'lblCattleGroupCombo
        '
        Me.lblCattleGroupCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCattleGroupCombo.Location = New System.Drawing.Point(23, 15)
        Me.lblCattleGroupCombo.Name = "lblCattleGroupCombo"
        Me.lblCattleGroupCombo.Size = New System.Drawing.Size(120, 30)
        Me.lblCattleGroupCombo.TabIndex = 0
        Me.lblCattleGroupCombo.Text = "Cattle Group Selector"
        Me.lblCattleGroupCombo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblCattleGroupCombo, "Selects a Cattle Group to work with.")
        '
        'comboCattleGroup
        '
        Me.comboCattleGroup.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.comboCattleGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.comboCattleGroup.DataSource = Me.ClsCattleGroupBindingSource
        Me.comboCattleGroup.DisplayMember = "GroupName"
        Me.comboCattleGroup.FormattingEnabled = True
        Me.comboCattleGroup.Location = New System.Drawing.Point(148, 19)
        Me.comboCattleGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.comboCattleGroup.Name = "comboCattleGroup"
        Me.comboCattleGroup.Size = New System.Drawing.Size(190, 21)
        Me.comboCattleGroup.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.comboCattleGroup, "Selects a Cattle Group to work with.")
        Me.comboCattleGroup.ValueMember = "GroupID"
        '
        'ClsCattleGroupBindingSource
        '
        Me.ClsCattleGroupBindingSource.DataSource = GetType(clsCattleGroup)
        '
        'TSPeriods
        '
        Me.TSPeriods.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TSPeriods.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBCreatePeriod, Me.ToolStripSeparator1, Me.TSSBRenamePeriod, Me.ToolStripSeparator2, Me.TSSBCopyPeriod, Me.ToolStripSeparator3, Me.TSSBCutPeriod, Me.ToolStripSeparator5, Me.TSBPastePeriod, Me.ToolStripSeparator4, Me.TSSBDeletePeriod, Me.ToolStripSeparator6})
        Me.TSPeriods.Location = New System.Drawing.Point(0, 541)
        Me.TSPeriods.Name = "TSPeriods"
        Me.TSPeriods.Size = New System.Drawing.Size(1147, 38)
        Me.TSPeriods.TabIndex = 4
        Me.TSPeriods.Text = "Periods Tool Strip"
        '
        'TSBCreatePeriod
        '
        Me.TSBCreatePeriod.Image = CType(resources.GetObject("TSBCreatePeriod.Image"), System.Drawing.Image)
        Me.TSBCreatePeriod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBCreatePeriod.Name = "TSBCreatePeriod"
        Me.TSBCreatePeriod.Size = New System.Drawing.Size(82, 35)
        Me.TSBCreatePeriod.Text = "Create Period"
        Me.TSBCreatePeriod.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBRenamePeriod
        '
        Me.TSSBRenamePeriod.Image = CType(resources.GetObject("TSSBRenamePeriod.Image"), System.Drawing.Image)
        Me.TSSBRenamePeriod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBRenamePeriod.Name = "TSSBRenamePeriod"
        Me.TSSBRenamePeriod.Size = New System.Drawing.Size(103, 35)
        Me.TSSBRenamePeriod.Text = "Rename Period"
        Me.TSSBRenamePeriod.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBCopyPeriod
        '
        Me.TSSBCopyPeriod.Image = CType(resources.GetObject("TSSBCopyPeriod.Image"), System.Drawing.Image)
        Me.TSSBCopyPeriod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBCopyPeriod.Name = "TSSBCopyPeriod"
        Me.TSSBCopyPeriod.Size = New System.Drawing.Size(88, 35)
        Me.TSSBCopyPeriod.Text = "Copy Period"
        Me.TSSBCopyPeriod.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBCutPeriod
        '
        Me.TSSBCutPeriod.Image = My.Resources.Resources.Cut
        Me.TSSBCutPeriod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBCutPeriod.Name = "TSSBCutPeriod"
        Me.TSSBCutPeriod.Size = New System.Drawing.Size(79, 35)
        Me.TSSBCutPeriod.Text = "Cut Period"
        Me.TSSBCutPeriod.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 38)
        '
        'TSBPastePeriod
        '
        Me.TSBPastePeriod.Image = My.Resources.Resources.Paste
        Me.TSBPastePeriod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBPastePeriod.Name = "TSBPastePeriod"
        Me.TSBPastePeriod.Size = New System.Drawing.Size(76, 35)
        Me.TSBPastePeriod.Text = "Paste Period"
        Me.TSBPastePeriod.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBDeletePeriod
        '
        Me.TSSBDeletePeriod.Image = CType(resources.GetObject("TSSBDeletePeriod.Image"), System.Drawing.Image)
        Me.TSSBDeletePeriod.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBDeletePeriod.Name = "TSSBDeletePeriod"
        Me.TSSBDeletePeriod.Size = New System.Drawing.Size(93, 35)
        Me.TSSBDeletePeriod.Text = "Delete Period"
        Me.TSSBDeletePeriod.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 38)
        '
        'cboEnvironment
        '
        Me.cboEnvironment.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboEnvironment.DisplayMember = "EnvName"
        Me.cboEnvironment.FormattingEnabled = True
        Me.cboEnvironment.Location = New System.Drawing.Point(823, 19)
        Me.cboEnvironment.Margin = New System.Windows.Forms.Padding(0)
        Me.cboEnvironment.Name = "cboEnvironment"
        Me.cboEnvironment.Size = New System.Drawing.Size(158, 21)
        Me.cboEnvironment.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cboEnvironment, "Select an Environmental Template to apply to all the Periods in the Cattle Group.")
        Me.cboEnvironment.ValueMember = "EnvName"
        '
        'btnRunProjections
        '
        Me.btnRunProjections.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRunProjections.Location = New System.Drawing.Point(999, 18)
        Me.btnRunProjections.Name = "btnRunProjections"
        Me.btnRunProjections.Size = New System.Drawing.Size(122, 24)
        Me.btnRunProjections.TabIndex = 9
        Me.btnRunProjections.Text = "Refresh Calculations"
        Me.ToolTip1.SetToolTip(Me.btnRunProjections, "Click to refresh screen calculations.")
        Me.btnRunProjections.UseVisualStyleBackColor = True
        '
        'CheckBoxCascadeUpdatePeriods
        '
        Me.CheckBoxCascadeUpdatePeriods.Checked = My.MySettings.Default.CascadeUpdatePeriods
        Me.CheckBoxCascadeUpdatePeriods.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CascadeUpdatePeriods", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxCascadeUpdatePeriods.Location = New System.Drawing.Point(1128, 178)
        Me.CheckBoxCascadeUpdatePeriods.Name = "CheckBoxCascadeUpdatePeriods"
        Me.CheckBoxCascadeUpdatePeriods.Size = New System.Drawing.Size(15, 18)
        Me.CheckBoxCascadeUpdatePeriods.TabIndex = 3
        Me.CheckBoxCascadeUpdatePeriods.Text = "Cascade Update Periods?"
        Me.CheckBoxCascadeUpdatePeriods.UseVisualStyleBackColor = True
        Me.CheckBoxCascadeUpdatePeriods.Visible = False
        '
        'TSGroups
        '
        Me.TSGroups.AutoSize = False
        Me.TSGroups.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBCreateGroup, Me.ToolStripSeparator7, Me.TSSBRenameGroup, Me.ToolStripSeparator8, Me.TSSBCopyGroup, Me.ToolStripSeparator9, Me.TSSBCutGroup, Me.ToolStripSeparator10, Me.TSBPasteGroup, Me.ToolStripSeparator11, Me.TSSBDeleteGroup, Me.ToolStripSeparator13, Me.ToolStripSeparator14, Me.TSBDaySteps, Me.ToolStripSeparator17, Me.ToolStripSeparator19, Me.TSSBDesiredOutWeight, Me.ToolStripSeparator12, Me.ToolStripSeparator15, Me.TSSBPrint, Me.ToolStripSeparator16, Me.ToolStripSeparator18})
        Me.TSGroups.Location = New System.Drawing.Point(0, 0)
        Me.TSGroups.Name = "TSGroups"
        Me.TSGroups.Size = New System.Drawing.Size(1147, 38)
        Me.TSGroups.TabIndex = 0
        Me.TSGroups.Text = "Cattle Groups Tool Strip"
        '
        'TSBCreateGroup
        '
        Me.TSBCreateGroup.Image = CType(resources.GetObject("TSBCreateGroup.Image"), System.Drawing.Image)
        Me.TSBCreateGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBCreateGroup.Name = "TSBCreateGroup"
        Me.TSBCreateGroup.Size = New System.Drawing.Size(81, 35)
        Me.TSBCreateGroup.Text = "Create Group"
        Me.TSBCreateGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBRenameGroup
        '
        Me.TSSBRenameGroup.Image = CType(resources.GetObject("TSSBRenameGroup.Image"), System.Drawing.Image)
        Me.TSSBRenameGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBRenameGroup.Name = "TSSBRenameGroup"
        Me.TSSBRenameGroup.Size = New System.Drawing.Size(102, 35)
        Me.TSSBRenameGroup.Text = "Rename Group"
        Me.TSSBRenameGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBCopyGroup
        '
        Me.TSSBCopyGroup.Image = CType(resources.GetObject("TSSBCopyGroup.Image"), System.Drawing.Image)
        Me.TSSBCopyGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBCopyGroup.Name = "TSSBCopyGroup"
        Me.TSSBCopyGroup.Size = New System.Drawing.Size(87, 35)
        Me.TSSBCopyGroup.Text = "Copy Group"
        Me.TSSBCopyGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBCutGroup
        '
        Me.TSSBCutGroup.Image = My.Resources.Resources.Cut
        Me.TSSBCutGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBCutGroup.Name = "TSSBCutGroup"
        Me.TSSBCutGroup.Size = New System.Drawing.Size(78, 35)
        Me.TSSBCutGroup.Text = "Cut Group"
        Me.TSSBCutGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 38)
        '
        'TSBPasteGroup
        '
        Me.TSBPasteGroup.Image = My.Resources.Resources.Paste
        Me.TSBPasteGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBPasteGroup.Name = "TSBPasteGroup"
        Me.TSBPasteGroup.Size = New System.Drawing.Size(75, 35)
        Me.TSBPasteGroup.Text = "Paste Group"
        Me.TSBPasteGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBDeleteGroup
        '
        Me.TSSBDeleteGroup.Image = CType(resources.GetObject("TSSBDeleteGroup.Image"), System.Drawing.Image)
        Me.TSSBDeleteGroup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBDeleteGroup.Name = "TSSBDeleteGroup"
        Me.TSSBDeleteGroup.Size = New System.Drawing.Size(92, 35)
        Me.TSSBDeleteGroup.Text = "Delete Group"
        Me.TSSBDeleteGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 38)
        '
        'TSBDaySteps
        '
        Me.TSBDaySteps.Image = My.Resources.Resources.table_16xLG
        Me.TSBDaySteps.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBDaySteps.Name = "TSBDaySteps"
        Me.TSBDaySteps.Size = New System.Drawing.Size(62, 35)
        Me.TSBDaySteps.Text = "Day Steps"
        Me.TSBDaySteps.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBDesiredOutWeight
        '
        Me.TSSBDesiredOutWeight.Image = My.Resources.Resources.SpaceAcross_5583_32
        Me.TSSBDesiredOutWeight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBDesiredOutWeight.Name = "TSSBDesiredOutWeight"
        Me.TSSBDesiredOutWeight.Size = New System.Drawing.Size(97, 35)
        Me.TSSBDesiredOutWeight.Text = "Target Weight"
        Me.TSSBDesiredOutWeight.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 38)
        '
        'TSSBPrint
        '
        Me.TSSBPrint.Image = My.Resources.Resources.printer_16xLG
        Me.TSSBPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSSBPrint.Name = "TSSBPrint"
        Me.TSSBPrint.Size = New System.Drawing.Size(80, 35)
        Me.TSSBPrint.Text = "Print Sheet"
        Me.TSSBPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 38)
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 38)
        '
        'TLPSelectors
        '
        Me.TLPSelectors.AutoSize = True
        Me.TLPSelectors.ColumnCount = 13
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.06464!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 2.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.09696!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.05926!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.31494!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.11677!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.12511!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.22231!))
        Me.TLPSelectors.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLPSelectors.Controls.Add(Me.lblCattleGroupCombo, 1, 1)
        Me.TLPSelectors.Controls.Add(Me.btnRunProjections, 11, 1)
        Me.TLPSelectors.Controls.Add(Me.btnOpenCattleGroup, 2, 1)
        Me.TLPSelectors.Controls.Add(Me.cboEnvironment, 9, 1)
        Me.TLPSelectors.Controls.Add(Me.comboCattleGroup, 3, 1)
        Me.TLPSelectors.Controls.Add(Me.fpsCattleGroups, 1, 2)
        Me.TLPSelectors.Controls.Add(Me.lblEconomicsCombo, 4, 1)
        Me.TLPSelectors.Controls.Add(Me.btnOpenEconomics, 5, 1)
        Me.TLPSelectors.Controls.Add(Me.comboEconomics, 6, 1)
        Me.TLPSelectors.Controls.Add(Me.btnOpenEnvironment, 8, 1)
        Me.TLPSelectors.Controls.Add(Me.lblEnvironmentCombo, 7, 1)
        Me.TLPSelectors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLPSelectors.Location = New System.Drawing.Point(0, 38)
        Me.TLPSelectors.Name = "TLPSelectors"
        Me.TLPSelectors.RowCount = 3
        Me.TLPSelectors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
        Me.TLPSelectors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TLPSelectors.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPSelectors.Size = New System.Drawing.Size(1147, 503)
        Me.TLPSelectors.TabIndex = 1
        '
        'frmCattleGroupsMultiTabSpread
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1147, 579)
        Me.Controls.Add(Me.TLPSelectors)
        Me.Controls.Add(Me.TSGroups)
        Me.Controls.Add(Me.CheckBoxCascadeUpdatePeriods)
        Me.Controls.Add(Me.TSPeriods)
        Me.Controls.Add(Me.comboEnvironment)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "frmCattleGroupsLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.frmCattleGroupsLocation
        Me.Name = "frmCattleGroupsMultiTabSpread"
        Me.Text = "Cattle Groups"
        CType(Me.fpsCattleGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvCattleGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvFeedUse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvProfitSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvProfitProjection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpsvPeriodCosts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsEconomicsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClsCattleGroupBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSPeriods.ResumeLayout(False)
        Me.TSPeriods.PerformLayout()
        Me.TSGroups.ResumeLayout(False)
        Me.TSGroups.PerformLayout()
        Me.TLPSelectors.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
